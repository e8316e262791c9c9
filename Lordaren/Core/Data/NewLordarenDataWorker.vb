Imports System.Configuration
Imports System.Globalization
Imports Npgsql

Namespace Lordaren.Core.Data

    ''' <summary>
    ''' A worker on the database named in the configuration (connection string "Lordaren"). While its
    ''' transaction is open, every load and save of the objects runs on it.
    ''' </summary>
    Public Class NewLordarenDataWorker
        Implements IDisposable

        ''' <summary>The worker whose open transaction the objects' loads and saves join.</summary>
        Private Shared _Current As NewLordarenDataWorker
        ''' <summary>The connection kept open by MgtLecture between Start and Close.</summary>
        Friend Shared ReadConnection As NpgsqlConnection

        Private _Connection As NpgsqlConnection
        Private _Transaction As NpgsqlTransaction
        Private _TransactionId As Guid
        Private _Previous As NewLordarenDataWorker

        ''' <summary>The environment variable LORDAREN_CONNECTION, when set, points the program at another database.</summary>
        Public Shared ReadOnly Property ConnectionString As String
            Get
                Dim fromEnv = Environment.GetEnvironmentVariable("LORDAREN_CONNECTION")
                If Not String.IsNullOrEmpty(fromEnv) Then Return fromEnv
                Return ConfigurationManager.ConnectionStrings("Lordaren").ConnectionString
            End Get
        End Property

        Public Function BeginTransaction() As Guid
            _Connection = New NpgsqlConnection(ConnectionString)
            _Connection.Open()
            _Transaction = _Connection.BeginTransaction()
            _TransactionId = Guid.NewGuid()
            _Previous = _Current
            _Current = Me
            Return _TransactionId
        End Function

        Public Sub CommitTransaction(id As Guid)
            If _Transaction Is Nothing OrElse id <> _TransactionId Then Throw New InvalidOperationException("Transaction inconnue.")
            _Transaction.Commit()
            EndTransaction()
        End Sub

        Public Sub RollbackTransaction(id As Guid)
            If _Transaction Is Nothing OrElse id <> _TransactionId Then Return
            _Transaction.Rollback()
            EndTransaction()
        End Sub

        Private Sub EndTransaction()
            _Transaction.Dispose()
            _Transaction = Nothing
            _Connection.Dispose()
            _Connection = Nothing
            _Current = _Previous
        End Sub

        ''' <summary>A transaction still open is rolled back.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            If _Transaction IsNot Nothing Then RollbackTransaction(_TransactionId)
        End Sub

#Region "Commands (values are passed as parameters @p0, @p1, ...)"
        Public Shared Function Query(sql As String, ParamArray values() As Object) As DataTable
            Return Run(sql, values, Function(cmd)
                                        Dim table As New DataTable
                                        Using reader = cmd.ExecuteReader()
                                            table.Load(reader)
                                        End Using
                                        Return table
                                    End Function)
        End Function

        Public Shared Function Execute(sql As String, ParamArray values() As Object) As Integer
            Return Run(sql, values, Function(cmd) cmd.ExecuteNonQuery())
        End Function

        Public Shared Function Scalar(sql As String, ParamArray values() As Object) As Object
            Return Run(sql, values, Function(cmd) cmd.ExecuteScalar())
        End Function

        Private Shared Function Run(Of T)(sql As String, values() As Object, action As Func(Of NpgsqlCommand, T)) As T
            Dim conn As NpgsqlConnection = If(_Current?._Connection, ReadConnection)
            Dim own = conn Is Nothing
            If own Then
                conn = New NpgsqlConnection(ConnectionString)
                conn.Open()
            End If
            Try
                Dim tx = _Current?._Transaction
                Using cmd As New NpgsqlCommand(sql, conn, tx)
                    For i = 0 To values.Length - 1
                        cmd.Parameters.AddWithValue("p" & i.ToString(CultureInfo.InvariantCulture), If(values(i), DBNull.Value))
                    Next
                    If tx Is Nothing Then Return action(cmd)
                    ' Inside a transaction a failed command is undone alone (savepoint), so the transaction stays usable
                    ' until its owner rolls it back: the forms still read after a failed save.
                    tx.Save("cmd")
                    Try
                        Dim result = action(cmd)
                        tx.Release("cmd")
                        Return result
                    Catch
                        tx.Rollback("cmd")
                        Throw
                    End Try
                End Using
            Finally
                If own Then conn.Dispose()
            End Try
        End Function

        ''' <summary>A column's value as T; Nothing for a database null.</summary>
        Public Shared Function Field(Of T)(row As DataRow, column As String) As T
            Dim value = row(column)
            If value Is DBNull.Value Then Return Nothing
            Dim target = If(Nullable.GetUnderlyingType(GetType(T)), GetType(T))
            Return DirectCast(Convert.ChangeType(value, target, CultureInfo.InvariantCulture), T)
        End Function
#End Region

    End Class

End Namespace

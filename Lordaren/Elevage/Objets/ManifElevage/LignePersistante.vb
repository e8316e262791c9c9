Imports System.Globalization
Imports System.Runtime.CompilerServices

Namespace Lordaren.Elevage.Objets.ManifElevage

    ''' <summary>
    ''' A row of a table with a serial key whose values are held by column name: FromRow fills it from any query
    ''' (Load and ReadRow share it); InsertRow/UpdateRow write the listed columns and the creation/update stamps.
    ''' </summary>
    Public MustInherit Class LignePersistante
        Inherits ObjetPersistant

        Private _Valeurs As New Dictionary(Of String, Object)
        Private ReadOnly _Table As String
        Private ReadOnly _Cle As String
        Private ReadOnly _Colonnes As String()

        Protected Sub New(table As String, cle As String, colonnes As String())
            _Table = table
            _Cle = cle
            _Colonnes = colonnes
        End Sub

        Public ReadOnly Property DateCreation As Date?
            Get
                Return Valeur(Of Date?)("date_creation")
            End Get
        End Property

        Public ReadOnly Property UserCreation As String
            Get
                Return Valeur(Of String)("user_creation")
            End Get
        End Property

        Public ReadOnly Property DateMaj As Date?
            Get
                Return Valeur(Of Date?)("date_maj")
            End Get
        End Property

        Public ReadOnly Property UserMaj As String
            Get
                Return Valeur(Of String)("user_maj")
            End Get
        End Property

        ''' <summary>The key, 0 while the row is not stored.</summary>
        Protected ReadOnly Property Cle As Integer
            Get
                Return Valeur(Of Integer)(_Cle)
            End Get
        End Property

        ''' <summary>A column's value as T (Nothing when empty).</summary>
        Protected Function Valeur(Of T)(colonne As String) As T
            Dim v As Object = Nothing
            If Not _Valeurs.TryGetValue(colonne, v) OrElse v Is Nothing Then Return Nothing
            If TypeOf v Is T Then Return DirectCast(v, T)
            Return DirectCast(Convert.ChangeType(v, If(Nullable.GetUnderlyingType(GetType(T)), GetType(T)), CultureInfo.InvariantCulture), T)
        End Function

        ''' <summary>Sets a column's value (an empty text is Nothing); a change marks a clean object modified and returns True.</summary>
        Protected Function Affecte(colonne As String, value As Object, <CallerMemberName> Optional name As String = Nothing) As Boolean
            If TypeOf value Is String AndAlso CStr(value) = "" Then value = Nothing
            If Object.Equals(Valeur(Of Object)(colonne), value) Then Return False
            _Valeurs(colonne) = value
            MarqueModifie()
            OnPropertyChanged(name)
            Return True
        End Function

        ''' <summary>The value InsertRow/UpdateRow write for a listed column: its own value unless overridden.</summary>
        Protected Overridable Function ValeurEcrite(colonne As String) As Object
            Return Valeur(Of Object)(colonne)
        End Function

        Protected Sub MarqueModifie()
            If DataState = DataState.None Then SetDataState(DataState.Modified)
        End Sub

        ''' <summary>Takes every column of the row; the object is then clean.</summary>
        Friend Sub FromRow(r As DataRow)
            _Valeurs = New Dictionary(Of String, Object)
            For Each c As DataColumn In r.Table.Columns
                _Valeurs(c.ColumnName) = If(r(c) Is DBNull.Value, Nothing, r(c))
            Next
            MarkLoaded()
        End Sub

        ''' <summary>An object filled from each row of the query.</summary>
        Friend Shared Function Charge(Of T As {LignePersistante, New})(sql As String, ParamArray values As Object()) As List(Of T)
            Dim list As New List(Of T)
            For Each r As DataRow In NewLordarenDataWorker.Query(sql, values).Rows
                Dim o As New T
                o.FromRow(r)
                list.Add(o)
            Next
            Return list
        End Function

        Protected Overrides Sub InsertRow()
            Dim cols = _Colonnes.Concat({"user_creation", "date_creation", "user_maj", "date_maj"}).ToArray()
            Dim maintenant = Now
            Dim values = _Colonnes.Select(AddressOf ValeurEcrite).Concat(New Object() {Environment.UserName, maintenant, Environment.UserName, maintenant}).ToArray()
            Dim id = NewLordarenDataWorker.Scalar("INSERT INTO " & _Table & " (" & String.Join(", ", cols) & ") VALUES (" &
                String.Join(", ", cols.Select(Function(c, i) "@p" & i)) & ") RETURNING " & _Cle, values)
            For i = _Colonnes.Length To cols.Length - 1
                _Valeurs(cols(i)) = values(i)
            Next
            _Valeurs(_Cle) = id
        End Sub

        Protected Overrides Sub UpdateRow()
            Dim n = _Colonnes.Length
            Dim maintenant = Now
            Dim values = _Colonnes.Select(AddressOf ValeurEcrite).Concat(New Object() {Environment.UserName, maintenant, Cle}).ToArray()
            NewLordarenDataWorker.Execute("UPDATE " & _Table & " SET " & String.Join(", ", _Colonnes.Select(Function(c, i) c & " = @p" & i)) &
                ", user_maj = @p" & n & ", date_maj = @p" & (n + 1) & " WHERE " & _Cle & " = @p" & (n + 2), values)
            _Valeurs("user_maj") = Environment.UserName
            _Valeurs("date_maj") = maintenant
        End Sub

        Protected Overrides Sub DeleteRow()
            NewLordarenDataWorker.Execute("DELETE FROM " & _Table & " WHERE " & _Cle & " = @p0", Cle)
        End Sub

        ''' <summary>A copy with its own values.</summary>
        Public Overrides Function Copy() As Object
            Dim c = DirectCast(MyBase.Copy(), LignePersistante)
            c._Valeurs = New Dictionary(Of String, Object)(_Valeurs)
            Return c
        End Function

    End Class

End Namespace

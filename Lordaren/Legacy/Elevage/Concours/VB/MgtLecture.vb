Imports Npgsql

Namespace Lordaren.Legacy.Elevage.Concours.VB

    ''' <summary>Brackets a batch of reads on one open connection.</summary>
    Public NotInheritable Class MgtLecture

        Private Sub New()
        End Sub

        Public Shared Sub Start()
            ' An existing read connection is kept, so a second Start before Close opens nothing
            ' new and the batch reuses the one already open.
            If NewLordarenDataWorker.ReadConnection IsNot Nothing Then Return
            NewLordarenDataWorker.ReadConnection = New NpgsqlConnection(NewLordarenDataWorker.ConnectionString)
            NewLordarenDataWorker.ReadConnection.Open()
        End Sub

        Public Shared Sub Close()
            ' Close disposes and clears the shared connection, so the next Start opens a fresh
            ' one; with none open it does nothing.
            NewLordarenDataWorker.ReadConnection?.Dispose()
            NewLordarenDataWorker.ReadConnection = Nothing
        End Sub

    End Class

End Namespace

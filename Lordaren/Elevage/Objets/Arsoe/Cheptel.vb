Imports Lordaren.InterServices.Objets

Namespace Lordaren.Elevage.Objets.Arsoe

    ''' <summary>Holders of the main herd book (arsoe.adr).</summary>
    Public NotInheritable Class Cheptel

        ''' <summary>
        ''' The private constructor leaves the class with shared members only.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>The holder of the herd, Nothing when unknown.</summary>
        Public Shared Function Load(id As IdentifiantCheptel) As Tiers
            Return LoadTiers("arsoe.adr", id)
        End Function

        ''' <summary>Reads a holder from one of the holder tables.</summary>
        Friend Shared Function LoadTiers(table As String, id As IdentifiantCheptel) As Tiers
            ' A missing id or a blank number returns Nothing without querying the database.
            If id Is Nothing OrElse String.IsNullOrWhiteSpace(id.Numero) Then Return Nothing
            ' The table name is put into the SQL text rather than passed as a parameter, so
            ' callers pass a fixed name, as both shown callers do. The trimmed herd number goes in
            ' as @p0.
            Dim rows = NewLordarenDataWorker.Query("SELECT * FROM " & table & " WHERE numero_cheptel = @p0", id.Numero.Trim()).Rows
            If rows.Count = 0 Then Return Nothing
            ' When several rows share the number, only the first row returned is used.
            Dim r = rows(0)
            ' Field turns a database null into Nothing, so an empty column leaves that Tiers
            ' property Nothing.
            Return New Tiers With {
                .Destinataire1 = NewLordarenDataWorker.Field(Of String)(r, "destinataire1"),
                .AdresseVoie = NewLordarenDataWorker.Field(Of String)(r, "adresse_voie"),
                .DistributionSpeciale = NewLordarenDataWorker.Field(Of String)(r, "distribution_speciale"),
                .CodePostal = NewLordarenDataWorker.Field(Of String)(r, "code_postal"),
                .Commune = NewLordarenDataWorker.Field(Of String)(r, "commune")}
        End Function

    End Class

    ''' <summary>Holders of the Vosgienne herd book (arsoe.rvg_chepco).</summary>
    Public NotInheritable Class CheptelVosgienne

        Private Sub New()
        End Sub

        Public Shared Function Load(id As IdentifiantCheptel) As Tiers
            ' Reads the same columns from the Vosgienne holders' table through the shared reader.
            Return Cheptel.LoadTiers("arsoe.rvg_chepco", id)
        End Function

    End Class

End Namespace

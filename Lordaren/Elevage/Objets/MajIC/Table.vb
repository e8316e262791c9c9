Namespace Lordaren.Elevage.Objets.MajIC

    ''' <summary>One good load of a local copy of the data centre's tables (arsoe.majic_table).</summary>
    Public Class Table

        Public Property NomTableLocale As String
        Public Property DateMajOk As Date

    End Class

    ''' <summary>The load log.</summary>
    Public Class TableCollection
        Inherits List(Of Table)

        Public Shared Function Load() As TableCollection
            Dim col As New TableCollection
            For Each r As DataRow In NewLordarenDataWorker.Query("SELECT nom_table_locale, date_maj_ok FROM arsoe.majic_table ORDER BY id").Rows
                col.Add(New Table With {.NomTableLocale = CStr(r("nom_table_locale")), .DateMajOk = CDate(r("date_maj_ok"))})
            Next
            Return col
        End Function

    End Class

End Namespace

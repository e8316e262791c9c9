Namespace Lordaren.Elevage.Objets.ManifElevage

    ''' <summary>Grid labels of rule and section bounds.</summary>
    Friend Module Libelles
        ''' <summary>The value, or vide when it is empty (no bound).</summary>
        Friend Function LibelleBorne(value As Decimal?, Optional vide As String = "") As String
            Return If(value.HasValue, value.Value.ToString("0.##"), vide)
        End Function
    End Module

End Namespace

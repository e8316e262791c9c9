Imports GallaTor.UI.Specialized
Imports Lordaren.Elevage.Objets.References

Namespace Lordaren.Elevage.UI

    ''' <summary>Combo items of a miscellaneous reference list: key Code, label Libelle.</summary>
    Public Class RefDiversComboItemCollection
        Inherits ComboItemCollection(Of String)

        Public Overloads Sub Add(ref As RefEdeDivers)
            Add(ref.Code, ref.Libelle, ref)
        End Sub

    End Class

End Namespace

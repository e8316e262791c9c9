Imports GallaTor.UI.Specialized

Namespace Lordaren.Elevage.UI

    ''' <summary>Combo items keyed by sex: New SexeComboItemCollection From {{Sexe.Male, "Mâle"}}.</summary>
    Public Class SexeComboItemCollection
        Inherits ComboItemCollection(Of Sexe)
    End Class

End Namespace

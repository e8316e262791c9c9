Namespace Lordaren.Elevage.UI

    ''' <summary>Sex of an animal, or of the animals a section accepts (Tous).</summary>
    Public Enum Sexe
        Tous = 0
        Male = 1
        Femelle = 2
    End Enum

End Namespace

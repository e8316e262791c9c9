Namespace Lordaren.InterServices.Objets

    ''' <summary>Which holders a tiers selector accepts.</summary>
    Public Enum TiersFilterMode
        Elevage
    End Enum

    ''' <summary>The number of a herd (its holder's number).</summary>
    Public NotInheritable Class IdentifiantCheptel

        Public Sub New(numero As String)
            Me.Numero = numero
        End Sub

        Public ReadOnly Property Numero As String

    End Class

    ''' <summary>A holder and its mailing address.</summary>
    Public Class Tiers

        Public Property Destinataire1 As String
        Public Property AdresseVoie As String
        Public Property DistributionSpeciale As String
        Public Property CodePostal As String
        Public Property Commune As String

        ''' <summary>The address lines joined, Nothing when the holder has no address.</summary>
        Public ReadOnly Property AdresseCourrier As String
            Get
                Dim lignes = {AdresseVoie, DistributionSpeciale, Trim(CodePostal & " " & Commune)}.Where(Function(l) Not String.IsNullOrWhiteSpace(l)).ToArray()
                Return If(lignes.Length = 0, Nothing, String.Join(Environment.NewLine, lignes))
            End Get
        End Property

    End Class

End Namespace

' A plain A4 landscape sign: catalogue number, name, number, breed and category, section, holder and commune.
Imports Lordaren.Elevage.Objets.ManifElevage

Namespace Lordaren.Elevage.Editions.Publipostages
    Public Class PanneauBovinA4Paysage
        Inherits PanneauBovinBasePublipostage

        Public Overrides ReadOnly Property Titre As String
            Get
                Return "Panneau A4 paysage"
            End Get
        End Property

        Public Overrides ReadOnly Property CodeModele As Integer
            Get
                Return 1
            End Get
        End Property

        ''' <summary>
        ''' Landscape makes the base class print and write Word pages in landscape and size its
        ''' sample picture 160 x 113.
        ''' </summary>
        Protected Overrides ReadOnly Property Paysage As Boolean
            Get
                Return True
            End Get
        End Property

        ''' <summary>
        ''' Sizes are in points, and the base class centres the lines top to bottom on the page.
        ''' </summary>
        Protected Overrides Function Lignes(bov As BovinPresente) As IEnumerable(Of (Texte As String, Taille As Integer, Gras As Boolean))
            ' Breed code and category are joined with " - ": code "X" and category "Y" give "X -
            ' Y". A Nothing part is treated as empty by &.
            Return {
                (bov.NumeroOrdre, 110, True),
                (bov.NomBovin, 48, True),
                (bov.NumeroBovinComplet, 24, False),
                (bov.CodeRaceSujet & " - " & bov.LibelleCategorie, 24, False),
                (bov.LibelleSection, 20, False),
                (bov.NomCheptelDetenteur, 24, True),
                (bov.Commune, 20, False)}
        End Function
    End Class
End Namespace

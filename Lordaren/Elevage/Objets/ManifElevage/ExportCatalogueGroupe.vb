' The catalogue export: a group's animals (the whole show for the all-groups entry) by section and catalogue number.
Imports GallaTor.Extensions

Namespace Lordaren.Elevage.Objets.ManifElevage
    Public Class ExportCatalogueGroupe
        Inherits BaseExportManifElevage

        Public Overrides ReadOnly Property Titre As String
            Get
                Return "Catalogue"
            End Get
        End Property

        Public Overrides ReadOnly Property Description As String
            Get
                Return "Catalogue du groupe : ses bovins par section et numéro de catalogue, avec détenteur et commune"
            End Get
        End Property

        Protected Overrides Function TitreDocument(groupe As Groupe) As String
            Return "Catalogue {0} - {1}".ToFormat(groupe.Manifestation?.Titre, groupe.Titre)
        End Function

        ''' <summary>The rows of the catalogue, shared by the three formats: sections in group then section order,
        ''' catalogue number inside a section; animals without a section last.</summary>
        Protected Overrides Function Lignes(groupe As Groupe) As List(Of String())
            Dim groupes As IEnumerable(Of Groupe) = If(groupe.IsAllGroup, GroupeCollection.Load(groupe.Manifestation), {groupe})
            Dim rang As New Dictionary(Of Integer, Integer)
            For Each g In groupes
                For Each s In SectionCollection.Load(g, False)
                    rang(s.IdSection) = rang.Count
                Next
            Next
            Dim bovins = If(groupe.IsAllGroup, BovinPresenteCollection.Load(groupe.Manifestation), BovinPresenteCollection.Load(groupe))
            Dim l As New List(Of String()) From {New String() {"Section", "N°", "Numéro", "Nom", "Race", "Catégorie", "Détenteur", "Commune"}}
            For Each b In bovins.OrderBy(Function(x) If(x.CodeSection.HasValue AndAlso rang.ContainsKey(x.CodeSection.Value), rang(x.CodeSection.Value), Integer.MaxValue)) _
                                .ThenBy(Function(x) x.NumeroOrdre).ThenBy(Function(x) x.NumeroBovinComplet)
                l.Add({b.LibelleSection, b.NumeroOrdre, b.NumeroBovinComplet, b.NomBovin, b.CodeRaceSujet, b.LibelleCategorie, b.NomCheptelDetenteur, b.Commune})
            Next
            Return l
        End Function
    End Class
End Namespace

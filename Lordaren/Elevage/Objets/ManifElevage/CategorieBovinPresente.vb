Namespace Lordaren.Elevage.Objets.ManifElevage

    ''' <summary>A category of registered animal (ref.categorie_bovin_presente).</summary>
    Public Class CategorieBovinPresente
        Inherits ObjetBase

        ''' <summary>The "all categories" entry.</summary>
        Public Shared ReadOnly ToutesCategories As New CategorieBovinPresente("TT", "[Toutes]")

        ''' <summary>
        ''' Friend: categories come only from Load or from the fixed ToutesCategories entry.
        ''' </summary>
        Friend Sub New(code As String, libelle As String)
            Me.Code = code
            Me.Libelle = libelle
            SetDataState(DataState.None)
        End Sub

        ''' <summary>
        ''' Code and Libelle are set only by the constructor.
        ''' </summary>
        Public ReadOnly Property Code As String
        Public ReadOnly Property Libelle As String

    End Class

    Public Class CategorieBovinPresenteCollection
        Inherits ObjetCollection(Of CategorieBovinPresente)

        Friend Sub New(items As IEnumerable(Of CategorieBovinPresente))
            MyBase.New(items)
        End Sub

        ''' <summary>The categories in their order; withAll puts ToutesCategories first.</summary>
        Public Shared Function Load(Optional withAll As Boolean = False) As CategorieBovinPresenteCollection
            ' Code TT is excluded here, so withAll never lists the all-categories entry twice, and
            ' it is absent when withAll is False.
            Dim rows = NewLordarenDataWorker.Query("SELECT code, libelle FROM ref.categorie_bovin_presente WHERE code <> @p0 ORDER BY ordre", CategorieBovinPresente.ToutesCategories.Code).Rows
            ' cats is a deferred Select over rows already fetched; each row becomes a category as
            ' it is enumerated.
            Dim cats = rows.Cast(Of DataRow).Select(Function(r) New CategorieBovinPresente(CStr(r("code")), CStr(r("libelle"))))
            Return New CategorieBovinPresenteCollection(If(withAll, {CategorieBovinPresente.ToutesCategories}.Concat(cats), cats))
        End Function

    End Class

End Namespace

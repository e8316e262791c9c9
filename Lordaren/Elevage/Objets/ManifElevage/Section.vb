Imports Lordaren.Elevage.UI

Namespace Lordaren.Elevage.Objets.ManifElevage

    ''' <summary>
    ''' A class inside a breed group (manif.section): the animals of a category (or all), a sex (or all), a lactation
    ''' number range and an age range in months; an empty bound accepts everything. In use when animals are assigned.
    ''' </summary>
    Public Class Section
        Inherits LignePersistante

        ''' <summary>
        ''' Label shown for sex Tous and for any empty bound.
        ''' </summary>
        Private Const Tous As String = "[Tous]"

        ''' <summary>
        ''' The count of animals assigned to the section is taken when the row is read. The inner
        ''' join means a section whose code_categorie has no row in ref.categorie_bovin_presente is
        ''' not returned. The text ends with a space for the WHERE clause appended by callers.
        ''' </summary>
        Friend Const SelectSql As String = "SELECT s.id_section, s.code_groupe, s.description, s.num_ordre, s.code_categorie, s.sexe, " &
            "s.numero_lactation_minimum, s.numero_lactation_maximum, s.age_minimum, s.age_maximum, k.libelle, " &
            "(SELECT count(*) FROM manif.bovin_presente b WHERE b.code_section = s.id_section) AS nb_bovins_affectes " &
            "FROM manif.section s JOIN ref.categorie_bovin_presente k ON k.code = s.code_categorie "

        ''' <summary>
        ''' Cached group. The CodeGroupe setter clears it, and GroupeRace reloads it.
        ''' </summary>
        Private _GroupeRace As Groupe
        ''' <summary>
        ''' Not a column. It is set only by AllSection.
        ''' </summary>
        Private _IsAllSection As Boolean

        Public Sub New()
            ' Only these columns are written. libelle and nb_bovins_affectes come from the query
            ' alone.
            MyBase.New("manif.section", "id_section", {"code_groupe", "description", "num_ordre", "code_categorie", "sexe",
                "numero_lactation_minimum", "numero_lactation_maximum", "age_minimum", "age_maximum"})
            ' The defaults give no group yet, NumOrdre 0, all categories and sex Tous stored as 0.
            ' The four bounds stay unset, meaning no limit.
            Affecte("code_groupe", 0)
            Affecte("num_ordre", 0)
            Affecte("code_categorie", CategorieBovinPresente.ToutesCategories.Code)
            Affecte("sexe", CInt(Sexe.Tous))
        End Sub

        Public ReadOnly Property IdSection As Integer
            Get
                ' 0 until the section is inserted.
                Return Cle
            End Get
        End Property

        Public Property CodeGroupe As Integer
            Get
                Return Valeur(Of Integer)("code_groupe")
            End Get
            Set(value As Integer)
                ' Only a real change drops the cached group.
                If Affecte("code_groupe", value) Then _GroupeRace = Nothing
            End Set
        End Property

        ''' <summary>The group of the section, loaded on first use.</summary>
        Public ReadOnly Property GroupeRace As Groupe
            Get
                ' If Groupe.Load finds no row it returns Nothing, and every later read queries
                ' again.
                If _GroupeRace Is Nothing Then _GroupeRace = Groupe.Load(CodeGroupe)
                Return _GroupeRace
            End Get
        End Property

        Public Property Description As String
            Get
                Return Valeur(Of String)("description")
            End Get
            Set(value As String)
                Affecte("description", value)
            End Set
        End Property

        Public Property NumOrdre As Integer
            Get
                Return Valeur(Of Integer)("num_ordre")
            End Get
            Set(value As Integer)
                ' Sort key of SectionCollection.Load, with id_section breaking ties.
                Affecte("num_ordre", value)
            End Set
        End Property

        ''' <summary>The category code; CategorieBovinPresente.ToutesCategories for all.</summary>
        Public Property CodeCategorie As String
            Get
                Return Valeur(Of String)("code_categorie")
            End Get
            Set(value As String)
                ' LibelleCategorie keeps the label of the last read until ReadRow runs.
                Affecte("code_categorie", value)
            End Set
        End Property

        Public ReadOnly Property LibelleCategorie As String
            Get
                Return Valeur(Of String)("libelle")
            End Get
        End Property

        Public Property Sexe As Sexe
            Get
                ' Stored as an integer. A missing value reads 0, which is Sexe.Tous.
                Return CType(Valeur(Of Integer)("sexe"), Sexe)
            End Get
            Set(value As Sexe)
                Affecte("sexe", CInt(value))
            End Set
        End Property

        Public ReadOnly Property SexeLibelle As String
            Get
                ' Any value other than Male or Femelle, including numbers outside the enum, is
                ' labelled "[Tous]".
                Select Case Sexe
                    Case Sexe.Male : Return "Mâle"
                    Case Sexe.Femelle : Return "Femelle"
                    Case Else : Return Tous
                End Select
            End Get
        End Property

        Public Property NumeroLactationMinimum As Decimal?
            Get
                ' Nothing means no lower lactation bound. Decimal? matches the numeric column
                ' type.
                Return Valeur(Of Decimal?)("numero_lactation_minimum")
            End Get
            Set(value As Decimal?)
                Affecte("numero_lactation_minimum", value)
            End Set
        End Property

        Public Property NumeroLactationMaximum As Decimal?
            Get
                Return Valeur(Of Decimal?)("numero_lactation_maximum")
            End Get
            Set(value As Decimal?)
                Affecte("numero_lactation_maximum", value)
            End Set
        End Property

        ''' <summary>Minimum age in months at the show's date.</summary>
        Public Property AgeMinimum As Decimal?
            Get
                Return Valeur(Of Decimal?)("age_minimum")
            End Get
            Set(value As Decimal?)
                Affecte("age_minimum", value)
            End Set
        End Property

        Public Property AgeMaximum As Decimal?
            Get
                ' Nothing means no upper age limit.
                Return Valeur(Of Decimal?)("age_maximum")
            End Get
            Set(value As Decimal?)
                Affecte("age_maximum", value)
            End Set
        End Property

        Public ReadOnly Property LibelleNumeroLactationMinimum As String
            Get
                ' LibelleBorne formats with "0.##": 3 gives "3", 2.50 gives "2.5" (using the
                ' current culture's separator), and an empty bound gives "[Tous]".
                Return LibelleBorne(NumeroLactationMinimum, Tous)
            End Get
        End Property

        Public ReadOnly Property LibelleNumeroLactationMaximum As String
            Get
                Return LibelleBorne(NumeroLactationMaximum, Tous)
            End Get
        End Property

        Public ReadOnly Property LibelleAgeMinimum As String
            Get
                Return LibelleBorne(AgeMinimum, Tous)
            End Get
        End Property

        Public ReadOnly Property LibelleAgeMaximum As String
            Get
                Return LibelleBorne(AgeMaximum, Tous)
            End Get
        End Property

        Public ReadOnly Property NbBovinsAffectes As Integer
            Get
                ' A count taken at read time. A new section has no such key and reads 0.
                Return Valeur(Of Integer)("nb_bovins_affectes")
            End Get
        End Property

        ''' <summary>Animals are assigned to it: it can't be deleted.</summary>
        Public ReadOnly Property EstUtilise As Boolean
            Get
                ' Stale after assignments made since the last read.
                Return NbBovinsAffectes > 0
            End Get
        End Property

        ''' <summary>The "all sections" entry of a group (Section.AllSection).</summary>
        Public ReadOnly Property IsAllSection As Boolean
            Get
                Return _IsAllSection
            End Get
        End Property

        ''' <summary>All the sections of a group: accepts every animal of the group.</summary>
        Public Shared Function AllSection(groupe As Groupe) As Section
            ' CodeGroupe is set before _GroupeRace because its setter clears the cache. IdSection
            ' stays 0.
            Dim sec As New Section With {.CodeGroupe = groupe.IdGroupe, ._GroupeRace = groupe, ._IsAllSection = True, .Description = "[Toutes]"}
            ' There is no query row, so the category label is set by hand.
            sec.Affecte("libelle", CategorieBovinPresente.ToutesCategories.Libelle)
            ' Marked loaded after all values are set, as FromRow does.
            sec.MarkLoaded()
            Return sec
        End Function

        Public Overrides Function Validate() As Boolean
            ' The description is the only required field. Category and sex already have defaults
            ' from the constructor.
            If String.IsNullOrWhiteSpace(Description) Then Return Refuse("La description de la section est obligatoire.")
            Return True
        End Function

        ''' <summary>A section with animals assigned is not deleted: the state stays as it is.</summary>
        Public Overrides Sub Delete()
            ' Uses nb_bovins_affectes as of the last read.
            If EstUtilise Then
                Refuse("Des bovins sont affectés à cette section : elle ne peut pas être supprimée.")
                Return
            End If
            MyBase.Delete()
        End Sub

        Protected Overrides Sub ReadRow()
            ' Re-reads with the same query, which also refreshes the assigned count and category
            ' label.
            FromRow(NewLordarenDataWorker.Query(SelectSql & "WHERE s.id_section = @p0", IdSection).Rows(0))
        End Sub

    End Class

    Public Class SectionCollection
        Inherits ObjetCollection(Of Section)

        Private Sub New(Optional items As IEnumerable(Of Section) = Nothing)
            ' A missing sequence becomes an empty collection.
            MyBase.New(If(items, Enumerable.Empty(Of Section)()))
        End Sub

        Public Shared Function NewInstance(Optional items As IEnumerable(Of Section) = Nothing) As SectionCollection
            Return New SectionCollection(items)
        End Function

        ''' <summary>The sections of a group by NumOrdre; withAll puts Section.AllSection(groupe) first.</summary>
        Public Shared Function Load(groupe As Groupe, withAll As Boolean) As SectionCollection
            Dim col As New SectionCollection
            ' The all-sections entry, when requested, is at index 0.
            If withAll Then col.Add(Section.AllSection(groupe))
            For Each sec In LignePersistante.Charge(Of Section)(Section.SelectSql & "WHERE s.code_groupe = @p0 ORDER BY s.num_ordre, s.id_section", groupe.IdGroupe)
                col.Add(sec)
            Next
            Return col
        End Function

        ''' <summary>Swaps the section's NumOrdre and place with its neighbour's and saves both.</summary>
        Public Sub MoveItem(item As Section, direction As CollectionItemMovingDirection)
            ' Does nothing when the section is absent or already at the first or last place.
            Deplacer(Me, item, direction, Function(s) s.NumOrdre, Sub(s, o) s.NumOrdre = o)
        End Sub

        ''' <summary>NumOrdre 1..n in list order, saved.</summary>
        Public Sub Renumeroter()
            ' For example, sections with NumOrdre 2, 2, 7 become 1, 2, 3, and each one is saved.
            Ordonnancement.Renumeroter(Me, Sub(s, o) s.NumOrdre = o)
        End Sub

    End Class

End Namespace

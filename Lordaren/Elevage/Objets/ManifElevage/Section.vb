Imports Lordaren.Elevage.UI

Namespace Lordaren.Elevage.Objets.ManifElevage

    ''' <summary>
    ''' A class inside a breed group (manif.section): the animals of a category (or all), a sex (or all), a lactation
    ''' number range and an age range in months; an empty bound accepts everything. In use when animals are assigned.
    ''' </summary>
    Public Class Section
        Inherits ObjetPersistant

        Private Const Tous As String = "[Tous]"

        Friend Const SelectSql As String = "SELECT s.id_section, s.code_groupe, s.description, s.num_ordre, s.code_categorie, s.sexe, " &
            "s.numero_lactation_minimum, s.numero_lactation_maximum, s.age_minimum, s.age_maximum, k.libelle, " &
            "(SELECT count(*) FROM manif.bovin_presente b WHERE b.code_section = s.id_section) AS nb_bovins_affectes " &
            "FROM manif.section s JOIN ref.categorie_bovin_presente k ON k.code = s.code_categorie "

        Private _IdSection As Integer
        Private _CodeGroupe As Integer
        Private _GroupeRace As Groupe
        Private _Description As String
        Private _NumOrdre As Integer
        Private _CodeCategorie As String = CategorieBovinPresente.ToutesCategories.Code
        Private _LibelleCategorie As String
        Private _Sexe As Sexe = Sexe.Tous
        Private _NumeroLactationMinimum As Decimal?
        Private _NumeroLactationMaximum As Decimal?
        Private _AgeMinimum As Decimal?
        Private _AgeMaximum As Decimal?
        Private _NbBovinsAffectes As Integer
        Private _IsAllSection As Boolean

        Public ReadOnly Property IdSection As Integer
            Get
                Return _IdSection
            End Get
        End Property

        Public Property CodeGroupe As Integer
            Get
                Return _CodeGroupe
            End Get
            Set(value As Integer)
                If SetProperty(_CodeGroupe, value) Then _GroupeRace = Nothing
            End Set
        End Property

        ''' <summary>The group of the section, loaded on first use.</summary>
        Public ReadOnly Property GroupeRace As Groupe
            Get
                If _GroupeRace Is Nothing Then _GroupeRace = Groupe.Load(CodeGroupe)
                Return _GroupeRace
            End Get
        End Property

        Public Property Description As String
            Get
                Return _Description
            End Get
            Set(value As String)
                SetProperty(_Description, value)
            End Set
        End Property

        Public Property NumOrdre As Integer
            Get
                Return _NumOrdre
            End Get
            Set(value As Integer)
                SetProperty(_NumOrdre, value)
            End Set
        End Property

        ''' <summary>The category code; CategorieBovinPresente.ToutesCategories for all.</summary>
        Public Property CodeCategorie As String
            Get
                Return _CodeCategorie
            End Get
            Set(value As String)
                SetProperty(_CodeCategorie, value)
            End Set
        End Property

        Public ReadOnly Property LibelleCategorie As String
            Get
                Return _LibelleCategorie
            End Get
        End Property

        Public Property Sexe As Sexe
            Get
                Return _Sexe
            End Get
            Set(value As Sexe)
                SetProperty(_Sexe, value)
            End Set
        End Property

        Public ReadOnly Property SexeLibelle As String
            Get
                Select Case _Sexe
                    Case Sexe.Male : Return "Mâle"
                    Case Sexe.Femelle : Return "Femelle"
                    Case Else : Return Tous
                End Select
            End Get
        End Property

        Public Property NumeroLactationMinimum As Decimal?
            Get
                Return _NumeroLactationMinimum
            End Get
            Set(value As Decimal?)
                SetProperty(_NumeroLactationMinimum, value)
            End Set
        End Property

        Public Property NumeroLactationMaximum As Decimal?
            Get
                Return _NumeroLactationMaximum
            End Get
            Set(value As Decimal?)
                SetProperty(_NumeroLactationMaximum, value)
            End Set
        End Property

        ''' <summary>Minimum age in months at the show's date.</summary>
        Public Property AgeMinimum As Decimal?
            Get
                Return _AgeMinimum
            End Get
            Set(value As Decimal?)
                SetProperty(_AgeMinimum, value)
            End Set
        End Property

        Public Property AgeMaximum As Decimal?
            Get
                Return _AgeMaximum
            End Get
            Set(value As Decimal?)
                SetProperty(_AgeMaximum, value)
            End Set
        End Property

        Public ReadOnly Property LibelleNumeroLactationMinimum As String
            Get
                Return LibelleBorne(_NumeroLactationMinimum, Tous)
            End Get
        End Property

        Public ReadOnly Property LibelleNumeroLactationMaximum As String
            Get
                Return LibelleBorne(_NumeroLactationMaximum, Tous)
            End Get
        End Property

        Public ReadOnly Property LibelleAgeMinimum As String
            Get
                Return LibelleBorne(_AgeMinimum, Tous)
            End Get
        End Property

        Public ReadOnly Property LibelleAgeMaximum As String
            Get
                Return LibelleBorne(_AgeMaximum, Tous)
            End Get
        End Property

        Public ReadOnly Property NbBovinsAffectes As Integer
            Get
                Return _NbBovinsAffectes
            End Get
        End Property

        ''' <summary>Animals are assigned to it: it can't be deleted.</summary>
        Public ReadOnly Property EstUtilise As Boolean
            Get
                Return _NbBovinsAffectes > 0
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
            Dim sec As New Section With {._IsAllSection = True, ._CodeGroupe = groupe.IdGroupe, ._GroupeRace = groupe, ._Description = "[Toutes]",
                ._LibelleCategorie = CategorieBovinPresente.ToutesCategories.Libelle}
            sec.MarkLoaded()
            Return sec
        End Function

        Friend Sub FromRow(r As DataRow)
            _IdSection = CInt(r("id_section"))
            _CodeGroupe = CInt(r("code_groupe"))
            _Description = CStr(r("description"))
            _NumOrdre = CInt(r("num_ordre"))
            _CodeCategorie = CStr(r("code_categorie"))
            _LibelleCategorie = CStr(r("libelle"))
            _Sexe = CType(CInt(r("sexe")), Sexe)
            _NumeroLactationMinimum = NewLordarenDataWorker.Field(Of Decimal?)(r, "numero_lactation_minimum")
            _NumeroLactationMaximum = NewLordarenDataWorker.Field(Of Decimal?)(r, "numero_lactation_maximum")
            _AgeMinimum = NewLordarenDataWorker.Field(Of Decimal?)(r, "age_minimum")
            _AgeMaximum = NewLordarenDataWorker.Field(Of Decimal?)(r, "age_maximum")
            _NbBovinsAffectes = CInt(r("nb_bovins_affectes"))
            MarkLoaded()
        End Sub

        Public Overrides Function Validate() As Boolean
            If String.IsNullOrWhiteSpace(Description) Then Return Refuse("La description de la section est obligatoire.")
            If NumeroLactationMinimum > NumeroLactationMaximum Then Return Refuse("Le numéro de lactation minimum dépasse le maximum.")
            If AgeMinimum > AgeMaximum Then Return Refuse("L'âge minimum dépasse l'âge maximum.")
            Return True
        End Function

        ''' <summary>A section with animals assigned is not deleted: the state stays as it is.</summary>
        Public Overrides Sub Delete()
            If EstUtilise Then
                Refuse("Des bovins sont affectés à cette section : elle ne peut pas être supprimée.")
                Return
            End If
            MyBase.Delete()
        End Sub

        Private Function Values() As Object()
            Return {CodeGroupe, Description, NumOrdre, CodeCategorie, CInt(Sexe), NumeroLactationMinimum, NumeroLactationMaximum,
                AgeMinimum, AgeMaximum, Environment.UserName, Now}
        End Function

        Protected Overrides Sub InsertRow()
            _IdSection = CInt(NewLordarenDataWorker.Scalar("INSERT INTO manif.section (code_groupe, description, num_ordre, code_categorie, sexe, " &
                "numero_lactation_minimum, numero_lactation_maximum, age_minimum, age_maximum, user_creation, date_creation, user_maj, date_maj) " &
                "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p9, @p10) RETURNING id_section", Values()))
        End Sub

        Protected Overrides Sub UpdateRow()
            NewLordarenDataWorker.Execute("UPDATE manif.section SET code_groupe = @p0, description = @p1, num_ordre = @p2, code_categorie = @p3, " &
                "sexe = @p4, numero_lactation_minimum = @p5, numero_lactation_maximum = @p6, age_minimum = @p7, age_maximum = @p8, " &
                "user_maj = @p9, date_maj = @p10 WHERE id_section = @p11", Values().Concat({IdSection}).ToArray())
        End Sub

        Protected Overrides Sub DeleteRow()
            NewLordarenDataWorker.Execute("DELETE FROM manif.section WHERE id_section = @p0", IdSection)
        End Sub

        Protected Overrides Sub ReadRow()
            FromRow(NewLordarenDataWorker.Query(SelectSql & "WHERE s.id_section = @p0", IdSection).Rows(0))
        End Sub

    End Class

    Public Class SectionCollection
        Inherits ObjetCollection(Of Section)

        Private Sub New(Optional items As IEnumerable(Of Section) = Nothing)
            MyBase.New(If(items, Enumerable.Empty(Of Section)()))
        End Sub

        Public Shared Function NewInstance(Optional items As IEnumerable(Of Section) = Nothing) As SectionCollection
            Return New SectionCollection(items)
        End Function

        ''' <summary>The sections of a group by NumOrdre; withAll puts Section.AllSection(groupe) first.</summary>
        Public Shared Function Load(groupe As Groupe, withAll As Boolean) As SectionCollection
            Dim col As New SectionCollection
            If withAll Then col.Add(Section.AllSection(groupe))
            For Each r As DataRow In NewLordarenDataWorker.Query(Section.SelectSql & "WHERE s.code_groupe = @p0 ORDER BY s.num_ordre, s.id_section", groupe.IdGroupe).Rows
                Dim sec As New Section
                sec.FromRow(r)
                col.Add(sec)
            Next
            Return col
        End Function

        ''' <summary>Swaps the section's NumOrdre and place with its neighbour's and saves both.</summary>
        Public Sub MoveItem(item As Section, direction As CollectionItemMovingDirection)
            Deplacer(Me, item, direction, Function(s) s.NumOrdre, Sub(s, o) s.NumOrdre = o)
        End Sub

        ''' <summary>NumOrdre 1..n in list order, saved.</summary>
        Public Sub Renumeroter()
            Ordonnancement.Renumeroter(Me, Sub(s, o) s.NumOrdre = o)
        End Sub

    End Class

End Namespace

Imports Lordaren.Elevage.Objets.Belterex

Namespace Lordaren.Elevage.Objets.ManifElevage

    ''' <summary>
    ''' A breed group of a show (manif.groupe): the show's registered animals of its breed (CodeRace), or of all breeds
    ''' (Race.ToutesRaces), split into sections. In use (EstUtilise) when animals are assigned to one of its sections.
    ''' </summary>
    Public Class Groupe
        Inherits ObjetPersistant

        Friend Const SelectSql As String = "SELECT g.id_groupe, g.code_evenement, g.code_race, g.titre, g.ordre, g.catalogue_envoye, " &
            "g.date_envoi_catalogue, r.libelle_detaille, EXISTS (SELECT 1 FROM manif.bovin_presente b JOIN manif.section s " &
            "ON s.id_section = b.code_section WHERE s.code_groupe = g.id_groupe) AS est_utilise " &
            "FROM manif.groupe g JOIN ref.race r ON r.code_race = g.code_race "

        Private _IdGroupe As Integer
        Private _CodeEvenement As Integer
        Private _CodeRace As String = Race.ToutesRaces.CodeRace
        Private _RaceLibelleDetaille As String
        Private _Titre As String
        Private _Ordre As Integer
        Private _CatalogueEnvoye As Boolean
        Private _DateEnvoiCatalogue As Date?
        Private _EstUtilise As Boolean
        Private _IsAllGroup As Boolean
        Private _Manifestation As Evenement

        Public ReadOnly Property IdGroupe As Integer
            Get
                Return _IdGroupe
            End Get
        End Property

        Public Property CodeEvenement As Integer
            Get
                Return _CodeEvenement
            End Get
            Set(value As Integer)
                If SetProperty(_CodeEvenement, value) Then _Manifestation = Nothing
            End Set
        End Property

        ''' <summary>The show of the group, loaded on first use.</summary>
        Public ReadOnly Property Manifestation As Evenement
            Get
                If _Manifestation Is Nothing Then _Manifestation = Evenement.Load(CodeEvenement)
                Return _Manifestation
            End Get
        End Property

        Public Property CodeRace As String
            Get
                Return _CodeRace
            End Get
            Set(value As String)
                SetProperty(_CodeRace, value)
            End Set
        End Property

        Public ReadOnly Property RaceLibelleDetaille As String
            Get
                Return _RaceLibelleDetaille
            End Get
        End Property

        Public Property Titre As String
            Get
                Return _Titre
            End Get
            Set(value As String)
                SetProperty(_Titre, value)
            End Set
        End Property

        Public Property Ordre As Integer
            Get
                Return _Ordre
            End Get
            Set(value As Integer)
                SetProperty(_Ordre, value)
            End Set
        End Property

        Public ReadOnly Property CatalogueEnvoye As Boolean
            Get
                Return _CatalogueEnvoye
            End Get
        End Property

        Public ReadOnly Property DateEnvoiCatalogue As Date?
            Get
                Return _DateEnvoiCatalogue
            End Get
        End Property

        ''' <summary>Animals are assigned to one of its sections: it can't be deleted.</summary>
        Public ReadOnly Property EstUtilise As Boolean
            Get
                Return _EstUtilise
            End Get
        End Property

        ''' <summary>The "all groups" entry of GroupeCollection.Load(evt, True): the whole show.</summary>
        Public ReadOnly Property IsAllGroup As Boolean
            Get
                Return _IsAllGroup
            End Get
        End Property

        ''' <summary>The show's registered animals of the group's breed (of all breeds for Race.ToutesRaces).</summary>
        Public ReadOnly Property NombreBovins As Integer
            Get
                Return CInt(NewLordarenDataWorker.Scalar("SELECT count(*) FROM manif.bovin_presente WHERE code_evenement = @p0 " &
                    "AND (@p1 = @p2 OR code_race_sujet = @p1)", CodeEvenement, CodeRace, Race.ToutesRaces.CodeRace))
            End Get
        End Property

        ''' <summary>Marks the catalogue sent today (saved by SaveToDatabase).</summary>
        Public Sub EnvoyerCatalogue()
            SetProperty(_CatalogueEnvoye, True, NameOf(CatalogueEnvoye))
            SetProperty(_DateEnvoiCatalogue, Date.Today, NameOf(DateEnvoiCatalogue))
        End Sub

        Public Sub AnnulerEnvoiCatalogue()
            SetProperty(_CatalogueEnvoye, False, NameOf(CatalogueEnvoye))
            SetProperty(_DateEnvoiCatalogue, Nothing, NameOf(DateEnvoiCatalogue))
        End Sub

        Friend Sub FromRow(r As DataRow)
            _IdGroupe = CInt(r("id_groupe"))
            _CodeEvenement = CInt(r("code_evenement"))
            _CodeRace = CStr(r("code_race"))
            _RaceLibelleDetaille = CStr(r("libelle_detaille"))
            _Titre = CStr(r("titre"))
            _Ordre = CInt(r("ordre"))
            _CatalogueEnvoye = CBool(r("catalogue_envoye"))
            _DateEnvoiCatalogue = NewLordarenDataWorker.Field(Of Date?)(r, "date_envoi_catalogue")
            _EstUtilise = CBool(r("est_utilise"))
            MarkLoaded()
        End Sub

        Friend Shared Function Load(id As Integer) As Groupe
            Dim rows = NewLordarenDataWorker.Query(SelectSql & "WHERE g.id_groupe = @p0", id).Rows
            If rows.Count = 0 Then Return Nothing
            Dim grp As New Groupe
            grp.FromRow(rows(0))
            Return grp
        End Function

        Friend Shared Function AllGroup(evt As Evenement) As Groupe
            Dim grp As New Groupe With {._IsAllGroup = True, ._CodeEvenement = evt.IdEvenement, ._Manifestation = evt,
                ._RaceLibelleDetaille = Race.ToutesRaces.LibelleDetaille, ._Titre = "[Tous]"}
            grp.MarkLoaded()
            Return grp
        End Function

        Public Overrides Function Validate() As Boolean
            If String.IsNullOrWhiteSpace(CodeRace) Then Return Refuse("La race du groupe est obligatoire.")
            If String.IsNullOrWhiteSpace(Titre) Then Return Refuse("Le titre du groupe est obligatoire.")
            Return True
        End Function

        ''' <summary>A group in use is not deleted: the state stays as it is.</summary>
        Public Overrides Sub Delete()
            If EstUtilise Then
                Refuse("Des bovins sont affectés aux sections de ce groupe : il ne peut pas être supprimé.")
                Return
            End If
            MyBase.Delete()
        End Sub

        Private Function Values() As Object()
            Return {CodeEvenement, CodeRace, Titre, Ordre, CatalogueEnvoye, DateEnvoiCatalogue, Environment.UserName, Now}
        End Function

        Protected Overrides Sub InsertRow()
            _IdGroupe = CInt(NewLordarenDataWorker.Scalar("INSERT INTO manif.groupe (code_evenement, code_race, titre, ordre, catalogue_envoye, " &
                "date_envoi_catalogue, user_creation, date_creation, user_maj, date_maj) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p6, @p7) " &
                "RETURNING id_groupe", Values()))
        End Sub

        Protected Overrides Sub UpdateRow()
            NewLordarenDataWorker.Execute("UPDATE manif.groupe SET code_evenement = @p0, code_race = @p1, titre = @p2, ordre = @p3, catalogue_envoye = @p4, " &
                "date_envoi_catalogue = @p5, user_maj = @p6, date_maj = @p7 WHERE id_groupe = @p8", Values().Concat({IdGroupe}).ToArray())
        End Sub

        Protected Overrides Sub DeleteRow()
            NewLordarenDataWorker.Execute("DELETE FROM manif.groupe WHERE id_groupe = @p0", IdGroupe)
        End Sub

        Protected Overrides Sub ReadRow()
            FromRow(NewLordarenDataWorker.Query(SelectSql & "WHERE g.id_groupe = @p0", IdGroupe).Rows(0))
        End Sub

    End Class

    Public Class GroupeCollection
        Inherits ObjetCollection(Of Groupe)

        Private Sub New(Optional items As IEnumerable(Of Groupe) = Nothing)
            MyBase.New(If(items, Enumerable.Empty(Of Groupe)()))
        End Sub

        Public Shared Function NewInstance(Optional items As IEnumerable(Of Groupe) = Nothing) As GroupeCollection
            Return New GroupeCollection(items)
        End Function

        ''' <summary>The groups of a show by Ordre; withAll puts an "all groups" entry (IsAllGroup) first.</summary>
        Public Shared Function Load(evt As Evenement, Optional withAll As Boolean = False) As GroupeCollection
            Dim col As New GroupeCollection
            If withAll Then col.Add(Groupe.AllGroup(evt))
            For Each r As DataRow In NewLordarenDataWorker.Query(Groupe.SelectSql & "WHERE g.code_evenement = @p0 ORDER BY g.ordre, g.id_groupe", evt.IdEvenement).Rows
                Dim grp As New Groupe
                grp.FromRow(r)
                col.Add(grp)
            Next
            Return col
        End Function

        ''' <summary>Swaps the group's Ordre and place with its neighbour's and saves both.</summary>
        Public Sub MoveItem(item As Groupe, direction As CollectionItemMovingDirection)
            Deplacer(Me, item, direction, Function(g) g.Ordre, Sub(g, o) g.Ordre = o)
        End Sub

        ''' <summary>Ordre 1..n in list order, saved.</summary>
        Public Sub Renumeroter()
            Ordonnancement.Renumeroter(Me, Sub(g, o) g.Ordre = o)
        End Sub

    End Class

End Namespace

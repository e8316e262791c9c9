Imports Lordaren.Elevage.Objets.Belterex

Namespace Lordaren.Elevage.Objets.ManifElevage

    ''' <summary>
    ''' A breed group of a show (manif.groupe): the show's registered animals of its breed (CodeRace), or of all breeds
    ''' (Race.ToutesRaces), split into sections. In use (EstUtilise) when animals are assigned to one of its sections.
    ''' </summary>
    Public Class Groupe
        Inherits LignePersistante

        ''' <summary>
        ''' Selects the group columns plus two read-only values: the breed's detailed label from
        ''' ref.race, and est_utilise, which is true when any presented animal sits in a section
        ''' whose code_groupe is this group. The inner join to ref.race means a group whose
        ''' code_race has no reference row is not returned. The text ends with a space so callers
        ''' can append a WHERE clause directly.
        ''' </summary>
        Friend Const SelectSql As String = "SELECT g.id_groupe, g.code_evenement, g.code_race, g.titre, g.ordre, g.catalogue_envoye, " &
            "g.date_envoi_catalogue, r.libelle_detaille, EXISTS (SELECT 1 FROM manif.bovin_presente b JOIN manif.section s " &
            "ON s.id_section = b.code_section WHERE s.code_groupe = g.id_groupe) AS est_utilise " &
            "FROM manif.groupe g JOIN ref.race r ON r.code_race = g.code_race "

        ''' <summary>
        ''' Not a column, so it is never written to manif.groupe. It is set only by AllGroup.
        ''' </summary>
        Private _IsAllGroup As Boolean
        ''' <summary>
        ''' Cached show. The CodeEvenement setter clears it, and the Manifestation getter reloads
        ''' it.
        ''' </summary>
        Private _Manifestation As Evenement

        Public Sub New()
            ' Only these columns are written by InsertRow/UpdateRow. libelle_detaille and
            ' est_utilise come from the query and are never saved.
            MyBase.New("manif.groupe", "id_groupe", {"code_evenement", "code_race", "titre", "ordre", "catalogue_envoye", "date_envoi_catalogue"})
            ' The defaults make a new group belong to no show yet, cover all breeds, have Ordre 0
            ' and have its catalogue not sent. date_envoi_catalogue stays unset.
            Affecte("code_evenement", 0)
            Affecte("code_race", Race.ToutesRaces.CodeRace)
            Affecte("ordre", 0)
            Affecte("catalogue_envoye", False)
        End Sub

        Public ReadOnly Property IdGroupe As Integer
            Get
                ' 0 until InsertRow stores the id returned by the INSERT.
                Return Cle
            End Get
        End Property

        Public Property CodeEvenement As Integer
            Get
                Return Valeur(Of Integer)("code_evenement")
            End Get
            Set(value As Integer)
                ' Affecte returns True only on a real change, so setting the same code keeps the
                ' cached show.
                If Affecte("code_evenement", value) Then _Manifestation = Nothing
            End Set
        End Property

        ''' <summary>The show of the group, loaded on first use.</summary>
        Public ReadOnly Property Manifestation As Evenement
            Get
                ' If Evenement.Load yields Nothing, every later read calls it again.
                If _Manifestation Is Nothing Then _Manifestation = Evenement.Load(CodeEvenement)
                Return _Manifestation
            End Get
        End Property

        Public Property CodeRace As String
            Get
                Return Valeur(Of String)("code_race")
            End Get
            Set(value As String)
                Affecte("code_race", value)
            End Set
        End Property

        Public ReadOnly Property RaceLibelleDetaille As String
            Get
                ' Filled only from a SelectSql row or by AllGroup. Changing CodeRace does not
                ' update it until ReadRow runs again.
                Return Valeur(Of String)("libelle_detaille")
            End Get
        End Property

        Public Property Titre As String
            Get
                Return Valeur(Of String)("titre")
            End Get
            Set(value As String)
                Affecte("titre", value)
            End Set
        End Property

        Public Property Ordre As Integer
            Get
                Return Valeur(Of Integer)("ordre")
            End Get
            Set(value As Integer)
                Affecte("ordre", value)
            End Set
        End Property

        Public ReadOnly Property CatalogueEnvoye As Boolean
            Get
                ' Read-only. Only EnvoyerCatalogue and AnnulerEnvoiCatalogue change it.
                Return Valeur(Of Boolean)("catalogue_envoye")
            End Get
        End Property

        Public ReadOnly Property DateEnvoiCatalogue As Date?
            Get
                Return Valeur(Of Date?)("date_envoi_catalogue")
            End Get
        End Property

        ''' <summary>Animals are assigned to one of its sections: it can't be deleted.</summary>
        Public ReadOnly Property EstUtilise As Boolean
            Get
                ' Computed when the row was read, so later assignments are not seen until a
                ' reload. A new group has no such key and reads False.
                Return Valeur(Of Boolean)("est_utilise")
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
                ' Queries the database on every read. When the group's code equals the all-breeds
                ' code, @p1 = @p2 holds and every animal of the show is counted. Otherwise only
                ' animals whose code_race_sujet matches are counted. The count does not depend on
                ' section assignment.
                Return CInt(NewLordarenDataWorker.Scalar("SELECT count(*) FROM manif.bovin_presente WHERE code_evenement = @p0 " &
                    "AND (@p1 = @p2 OR code_race_sujet = @p1)", CodeEvenement, CodeRace, Race.ToutesRaces.CodeRace))
            End Get
        End Property

        ''' <summary>Marks the catalogue sent today (saved by SaveToDatabase).</summary>
        Public Sub EnvoyerCatalogue()
            ' The property names are passed so PropertyChanged reports CatalogueEnvoye and
            ' DateEnvoiCatalogue instead of this method's name, which CallerMemberName would
            ' supply.
            Affecte("catalogue_envoye", True, NameOf(CatalogueEnvoye))
            Affecte("date_envoi_catalogue", Date.Today, NameOf(DateEnvoiCatalogue))
        End Sub

        Public Sub AnnulerEnvoiCatalogue()
            Affecte("catalogue_envoye", False, NameOf(CatalogueEnvoye))
            ' Clears the date. If the flag and date are already unset, Affecte reports no change.
            Affecte("date_envoi_catalogue", Nothing, NameOf(DateEnvoiCatalogue))
        End Sub

        Friend Shared Function Load(id As Integer) As Groupe
            ' Nothing when no group has this id.
            Return Charge(Of Groupe)(SelectSql & "WHERE g.id_groupe = @p0", id).FirstOrDefault()
        End Function

        Friend Shared Function AllGroup(evt As Evenement) As Groupe
            ' Initializer order matters: CodeEvenement is set before _Manifestation, because its
            ' setter clears the cache. IdGroupe stays 0, since the entry is never inserted.
            Dim grp As New Groupe With {.CodeEvenement = evt.IdEvenement, ._Manifestation = evt, ._IsAllGroup = True, .Titre = "[Tous]"}
            ' There is no query row here, so the label is set by hand.
            grp.Affecte("libelle_detaille", Race.ToutesRaces.LibelleDetaille)
            ' Called after all values are set, as FromRow does, so the entry counts as loaded.
            grp.MarkLoaded()
            Return grp
        End Function

        Public Overrides Function Validate() As Boolean
            ' Refuse's result is returned as the validation result. Empty text was already turned
            ' into Nothing by Affecte.
            If String.IsNullOrWhiteSpace(CodeRace) Then Return Refuse("La race du groupe est obligatoire.")
            If String.IsNullOrWhiteSpace(Titre) Then Return Refuse("Le titre du groupe est obligatoire.")
            Return True
        End Function

        ''' <summary>A group in use is not deleted: the state stays as it is.</summary>
        Public Overrides Sub Delete()
            ' Relies on est_utilise as of the last read.
            If EstUtilise Then
                Refuse("Des bovins sont affectés aux sections de ce groupe : il ne peut pas être supprimé.")
                Return
            End If
            MyBase.Delete()
        End Sub

        Protected Overrides Sub ReadRow()
            ' Re-reads with the same query, which also refreshes est_utilise and libelle_detaille.
            FromRow(NewLordarenDataWorker.Query(SelectSql & "WHERE g.id_groupe = @p0", IdGroupe).Rows(0))
        End Sub

    End Class

    Public Class GroupeCollection
        Inherits ObjetCollection(Of Groupe)

        Private Sub New(Optional items As IEnumerable(Of Groupe) = Nothing)
            ' A missing sequence becomes an empty collection.
            MyBase.New(If(items, Enumerable.Empty(Of Groupe)()))
        End Sub

        Public Shared Function NewInstance(Optional items As IEnumerable(Of Groupe) = Nothing) As GroupeCollection
            Return New GroupeCollection(items)
        End Function

        ''' <summary>The groups of a show by Ordre; withAll puts an "all groups" entry (IsAllGroup) first.</summary>
        Public Shared Function Load(evt As Evenement, Optional withAll As Boolean = False) As GroupeCollection
            Dim col As New GroupeCollection
            ' The all-groups entry, when requested, is at index 0 ahead of the stored groups.
            If withAll Then col.Add(Groupe.AllGroup(evt))
            ' id_groupe breaks ties of equal Ordre, such as several groups still at the default 0,
            ' so the order is repeatable.
            For Each grp In LignePersistante.Charge(Of Groupe)(Groupe.SelectSql & "WHERE g.code_evenement = @p0 ORDER BY g.ordre, g.id_groupe", evt.IdEvenement)
                col.Add(grp)
            Next
            Return col
        End Function

        ''' <summary>Swaps the group's Ordre and place with its neighbour's and saves both.</summary>
        Public Sub MoveItem(item As Groupe, direction As CollectionItemMovingDirection)
            ' Does nothing when the group is not in the list or is already at the top or bottom
            ' edge.
            Deplacer(Me, item, direction, Function(g) g.Ordre, Sub(g, o) g.Ordre = o)
        End Sub

        ''' <summary>Ordre 1..n in list order, saved.</summary>
        Public Sub Renumeroter()
            ' For example, groups with Ordre 0, 0, 5 become 1, 2, 3, and each one is saved.
            Ordonnancement.Renumeroter(Me, Sub(g, o) g.Ordre = o)
        End Sub

    End Class

End Namespace

Imports GallaTor.Objets.References

Namespace Lordaren.Elevage.Objets.ManifElevage

    ''' <summary>A show (manif.evenement). In use (EstUtilise) when it has groups or registered animals.</summary>
    Public Class Evenement
        Inherits LignePersistante

        ''' <summary>
        ''' est_utilise is computed on each read and is not stored.
        ''' </summary>
        Friend Const SelectSql As String = "SELECT e.id_evenement, e.titre, e.date_manifestation, e.annee, " &
            "(EXISTS (SELECT 1 FROM manif.groupe g WHERE g.code_evenement = e.id_evenement) OR " &
            "EXISTS (SELECT 1 FROM manif.bovin_presente b WHERE b.code_evenement = e.id_evenement)) AS est_utilise " &
            "FROM manif.evenement e "

        ''' <summary>
        ''' Cache for Criteres: filled on the first read and not reloaded afterwards, so rules added
        ''' elsewhere stay unseen on this instance.
        ''' </summary>
        Private _Criteres As CritereParticipationCollection

        Public Sub New()
            ' est_utilise is not among the written columns; it only changes when the row is read
            ' again.
            MyBase.New("manif.evenement", "id_evenement", {"titre", "date_manifestation", "annee"})
            ' A new show defaults to today's date.
            Affecte("date_manifestation", Date.Today)
        End Sub

        Public ReadOnly Property IdEvenement As Integer
            Get
                Return Cle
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

        Public Property DateManifestation As Date
            Get
                Return Valeur(Of Date)("date_manifestation")
            End Get
            Set(value As Date)
                Affecte("date_manifestation", value)
            End Set
        End Property

        Public Property Annee As Annee
            Get
                Dim an = Valeur(Of Integer?)("annee")
                ' A null year gives Nothing.
                Return If(an.HasValue, New Annee(an.Value), Nothing)
            End Get
            Set(value As Annee)
                ' Setting Nothing writes a null year, which ValeurEcrite then replaces with the
                ' date's year.
                Affecte("annee", value?.Value)
            End Set
        End Property

        ''' <summary>It has groups or registered animals: its date stays and it can't be deleted.</summary>
        Public ReadOnly Property EstUtilise As Boolean
            Get
                Return Valeur(Of Boolean)("est_utilise")
            End Get
        End Property

        ''' <summary>The show's participation rules, loaded on first use.</summary>
        Public ReadOnly Property Criteres As CritereParticipationCollection
            Get
                ' Accessing NombreCriteres also triggers this load.
                If _Criteres Is Nothing Then _Criteres = CritereParticipationCollection.Load(Me)
                Return _Criteres
            End Get
        End Property

        Public ReadOnly Property NombreCriteres As Integer
            Get
                Return Criteres.Count
            End Get
        End Property

        Friend Shared Function Load(id As Integer) As Evenement
            ' An unknown id gives Nothing rather than an error.
            Return Charge(Of Evenement)(SelectSql & "WHERE e.id_evenement = @p0", id).FirstOrDefault()
        End Function

        Public Overrides Function Validate() As Boolean
            If String.IsNullOrWhiteSpace(Titre) Then Return Refuse("Le titre de la manifestation est obligatoire.")
            Return True
        End Function

        ''' <summary>A show in use is not deleted: the state stays as it is.</summary>
        Public Overrides Sub Delete()
            ' Refuse's result is ignored: the method returns without calling the base Delete, so
            ' the show stays as it is.
            If EstUtilise Then
                Refuse("Cette manifestation est utilisée (groupes ou bovins inscrits) : elle ne peut pas être supprimée.")
                Return
            End If
            MyBase.Delete()
        End Sub

        ''' <summary>A show without a year is stored with its date's year, and its date without the time.</summary>
        Protected Overrides Function ValeurEcrite(colonne As String) As Object
            ' The year is filled from the date only in the stored value; the in-memory Annee stays
            ' Nothing until the row is read again.
            If colonne = "annee" AndAlso Annee Is Nothing Then Return DateManifestation.Year
            ' The time part is dropped: a date carrying 14:30 is stored as midnight of the same
            ' day.
            If colonne = "date_manifestation" Then Return DateManifestation.Date
            Return MyBase.ValeurEcrite(colonne)
        End Function

        Protected Overrides Sub ReadRow()
            ' Rows(0) requires the show to still exist; this also refreshes est_utilise.
            FromRow(NewLordarenDataWorker.Query(SelectSql & "WHERE e.id_evenement = @p0", IdEvenement).Rows(0))
        End Sub

    End Class

    Public Class EvenementCollection
        Inherits ObjetCollection(Of Evenement)

        ''' <summary>The shows of a year, by date.</summary>
        Public Shared Function Load(annee As Annee) As EvenementCollection
            Dim col As New EvenementCollection
            ' annee must not be Nothing, since its Value is read directly.
            For Each evt In LignePersistante.Charge(Of Evenement)(Evenement.SelectSql & "WHERE e.annee = @p0 ORDER BY e.date_manifestation, e.titre", annee.Value)
                col.Add(evt)
            Next
            Return col
        End Function

    End Class

End Namespace

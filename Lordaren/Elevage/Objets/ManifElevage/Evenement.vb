Imports GallaTor.Objets.References

Namespace Lordaren.Elevage.Objets.ManifElevage

    ''' <summary>A show (manif.evenement). In use (EstUtilise) when it has groups or registered animals.</summary>
    Public Class Evenement
        Inherits ObjetPersistant

        Friend Const SelectSql As String = "SELECT e.id_evenement, e.titre, e.date_manifestation, e.annee, " &
            "(EXISTS (SELECT 1 FROM manif.groupe g WHERE g.code_evenement = e.id_evenement) OR " &
            "EXISTS (SELECT 1 FROM manif.bovin_presente b WHERE b.code_evenement = e.id_evenement)) AS est_utilise " &
            "FROM manif.evenement e "

        Private _IdEvenement As Integer
        Private _Titre As String
        Private _DateManifestation As Date = Date.Today
        Private _Annee As Annee
        Private _EstUtilise As Boolean
        Private _Criteres As CritereParticipationCollection

        Public ReadOnly Property IdEvenement As Integer
            Get
                Return _IdEvenement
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

        Public Property DateManifestation As Date
            Get
                Return _DateManifestation
            End Get
            Set(value As Date)
                SetProperty(_DateManifestation, value)
            End Set
        End Property

        Public Property Annee As Annee
            Get
                Return _Annee
            End Get
            Set(value As Annee)
                SetProperty(_Annee, value)
            End Set
        End Property

        ''' <summary>It has groups or registered animals: its date stays and it can't be deleted.</summary>
        Public ReadOnly Property EstUtilise As Boolean
            Get
                Return _EstUtilise
            End Get
        End Property

        ''' <summary>The show's participation rules, loaded on first use.</summary>
        Public ReadOnly Property Criteres As CritereParticipationCollection
            Get
                If _Criteres Is Nothing Then _Criteres = CritereParticipationCollection.Load(Me)
                Return _Criteres
            End Get
        End Property

        Public ReadOnly Property NombreCriteres As Integer
            Get
                Return Criteres.Count
            End Get
        End Property

        Friend Sub FromRow(r As DataRow)
            _IdEvenement = CInt(r("id_evenement"))
            _Titre = CStr(r("titre"))
            _DateManifestation = CDate(r("date_manifestation"))
            _Annee = New Annee(CInt(r("annee")))
            _EstUtilise = CBool(r("est_utilise"))
            MarkLoaded()
        End Sub

        Friend Shared Function Load(id As Integer) As Evenement
            Dim rows = NewLordarenDataWorker.Query(SelectSql & "WHERE e.id_evenement = @p0", id).Rows
            If rows.Count = 0 Then Return Nothing
            Dim evt As New Evenement
            evt.FromRow(rows(0))
            Return evt
        End Function

        Public Overrides Function Validate() As Boolean
            If String.IsNullOrWhiteSpace(Titre) Then Return Refuse("Le titre de la manifestation est obligatoire.")
            Return True
        End Function

        ''' <summary>A show in use is not deleted: the state stays as it is.</summary>
        Public Overrides Sub Delete()
            If EstUtilise Then
                Refuse("Cette manifestation est utilisée (groupes ou bovins inscrits) : elle ne peut pas être supprimée.")
                Return
            End If
            MyBase.Delete()
        End Sub

        Private Function AnneeValue() As Integer
            Return If(_Annee Is Nothing, _DateManifestation.Year, _Annee.Value)
        End Function

        Protected Overrides Sub InsertRow()
            _IdEvenement = CInt(NewLordarenDataWorker.Scalar("INSERT INTO manif.evenement (titre, date_manifestation, annee, user_creation, date_creation, user_maj, date_maj) " &
                "VALUES (@p0, @p1, @p2, @p3, @p4, @p3, @p4) RETURNING id_evenement", Titre, DateManifestation.Date, AnneeValue(), Environment.UserName, Now))
        End Sub

        Protected Overrides Sub UpdateRow()
            NewLordarenDataWorker.Execute("UPDATE manif.evenement SET titre = @p0, date_manifestation = @p1, annee = @p2, user_maj = @p3, date_maj = @p4 WHERE id_evenement = @p5",
                Titre, DateManifestation.Date, AnneeValue(), Environment.UserName, Now, IdEvenement)
        End Sub

        Protected Overrides Sub DeleteRow()
            NewLordarenDataWorker.Execute("DELETE FROM manif.evenement WHERE id_evenement = @p0", IdEvenement)
        End Sub

        Protected Overrides Sub ReadRow()
            FromRow(NewLordarenDataWorker.Query(SelectSql & "WHERE e.id_evenement = @p0", IdEvenement).Rows(0))
        End Sub

    End Class

    Public Class EvenementCollection
        Inherits ObjetCollection(Of Evenement)

        ''' <summary>The shows of a year, by date.</summary>
        Public Shared Function Load(annee As Annee) As EvenementCollection
            Dim col As New EvenementCollection
            For Each r As DataRow In NewLordarenDataWorker.Query(Evenement.SelectSql & "WHERE e.annee = @p0 ORDER BY e.date_manifestation, e.titre", annee.Value).Rows
                Dim evt As New Evenement
                evt.FromRow(r)
                col.Add(evt)
            Next
            Return col
        End Function

    End Class

End Namespace

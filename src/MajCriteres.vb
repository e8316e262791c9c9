' Edits the participation criteria of one event, which must be assigned through Evenement before
' the form loads. The load handler binds the event and its Criteres collection to the grid and
' fills the race and category combos. An edit area bound to dBindMajCritere holds either a new
' criterion or a copy of a double-clicked grid row. _ModeMajCritere decides which edit controls
' are shown and which buttons are enabled. Add, modify and delete first save the edited object to
' the database, then change the shared collection only if the save succeeds, and finally reset the
' edit area.
Imports GallaTor.Winforms.KryptonToolkit.Forms
Imports GallaTor.Objets.Core
Imports GallaTor.Extensions

Public NotInheritable Class MajCriteres : Inherits BaseForm
    ' formulaire de maj des critères selon la manifestation donnée
    Private _Evt As Objets.ManifElevage.Evenement
    ''' <summary>
    ''' The same collection object as _Evt.Criteres, so adds, replacements and removals made here
    ''' change the event's own list and the grid bound to it.
    ''' </summary>
    Private _ColCriteres As Objets.ManifElevage.CritereParticipationCollection
    ''' <summary>
    ''' Read by MajAfficheCritere: AucuneMaj hides the edit fields, Ajout enables only the add
    ''' button, and any other value enables modify and delete.
    ''' </summary>
    Private _ModeMajCritere As ModeMajObjet

    Public Sub New(services As IServiceProvider)
        MyBase.New(services)
        InitializeComponent()
    End Sub

    Public Property Evenement As Objets.ManifElevage.Evenement
        Get
            Return _Evt
        End Get
        Set(value As Objets.ManifElevage.Evenement)
            _Evt = value
        End Set
    End Property

    Private Sub For_Load(sender As Object, e As EventArgs) Handles Me.Load
        MajAffiche()
        ' Fails early when the caller showed the form without assigning Evenement.
        If _Evt Is Nothing Then Throw New ArgumentNullException(NameOf(_Evt))
        _ColCriteres = _Evt.Criteres

        _ModeMajCritere = ModeMajObjet.AucuneMaj
        dBindManifestation.DataSource = _Evt
        ' Mono's BindingSource drops the designer's DataMember "Criteres", so the list is bound to the rules here.
        dBindListeCriteres.DataSource = _ColCriteres

        'Init cmbCategorie
        Dim dListeCorres As New GallaTor.UI.Specialized.StringComboItemCollection
        ' Each category is keyed by its code and displayed by its label, with the object itself
        ' attached to the combo item.
        For Each categ In Objets.ManifElevage.CategorieBovinPresenteCollection.Load(True)
            dListeCorres.Add(categ.Code, categ.Libelle, categ)
        Next
        cmbCategorie.Initialize(dListeCorres)

        'Init cmbRace
        Dim dListeRace As New GallaTor.UI.Specialized.StringComboItemCollection
        ' Races are keyed by CodeRace and displayed with the detailed label.
        For Each race In Objets.Belterex.RaceCollection.NewInstance(Objets.Belterex.RaceCollection.Load(True))
            dListeRace.Add(race.CodeRace, race.LibelleDetaille, race)
        Next
        cmbRace.Initialize(dListeRace)

    End Sub

    Private Sub ResetMajCritere()
        ' Binding to the type rather than to an instance leaves the binding source empty, so
        ' Current is Nothing. The label then reads "ID : N/A", and the add, modify and delete
        ' handlers find no criterion.
        dBindMajCritere.DataSource = GetType(Objets.ManifElevage.CritereParticipation)
        _ModeMajCritere = ModeMajObjet.AucuneMaj
        MajAffiche()
    End Sub

    Private Sub MajAfficheCritere()
        ' Pushes the current data source values into the bound edit controls before Current is
        ' read.
        dBindMajCritere.ResetBindings(False)
        Dim critPart As Objets.ManifElevage.CritereParticipation = dBindMajCritere.Current
        lblIdCrit.Text = If(critPart Is Nothing, "ID : N/A", "ID : {0}".ToFormatInvariant(critPart.IdCritParticipation))

        ' Every edit field follows one rule: it is visible in Ajout or Modif mode and hidden in
        ' AucuneMaj.
        lblIdCrit.Visible = _ModeMajCritere <> ModeMajObjet.AucuneMaj
        lblInfo1.Visible = _ModeMajCritere <> ModeMajObjet.AucuneMaj
        cmbRace.Visible = _ModeMajCritere <> ModeMajObjet.AucuneMaj
        cmbCategorie.Visible = _ModeMajCritere <> ModeMajObjet.AucuneMaj
        txtNumLactation.Visible = _ModeMajCritere <> ModeMajObjet.AucuneMaj
        lblInfo2.Visible = _ModeMajCritere <> ModeMajObjet.AucuneMaj
        txtAgeMinimum.Visible = _ModeMajCritere <> ModeMajObjet.AucuneMaj
        txtAgeMaximum.Visible = _ModeMajCritere <> ModeMajObjet.AucuneMaj
        txtLaitMinimum.Visible = _ModeMajCritere <> ModeMajObjet.AucuneMaj
        txtLaitMcMinimum.Visible = _ModeMajCritere <> ModeMajObjet.AucuneMaj
        txtTbMinimum.Visible = _ModeMajCritere <> ModeMajObjet.AucuneMaj
        txtTpMinimum.Visible = _ModeMajCritere <> ModeMajObjet.AucuneMaj
        txtAgePremierVelageMinimum.Visible = _ModeMajCritere <> ModeMajObjet.AucuneMaj
        txtAgePremierVelageMaximum.Visible = _ModeMajCritere <> ModeMajObjet.AucuneMaj
        txtCommentaire.Visible = _ModeMajCritere <> ModeMajObjet.AucuneMaj

        ' With no edit in progress, only "new" is allowed. Once editing, "new" is locked until the
        ' entry is cleared or saved.
        If _ModeMajCritere = ModeMajObjet.AucuneMaj Then
            btnAddCritere.Enabled = False
            btnModifCritere.Enabled = False
            btnSupprCritere.Enabled = False
            btnEffacerCritere.Enabled = False
            btnNewCritere.Enabled = True
            btnNewCritere.Focus()
        Else
            btnNewCritere.Enabled = False
            btnEffacerCritere.Enabled = True
            If _ModeMajCritere = ModeMajObjet.Ajout Then
                btnAddCritere.Enabled = True
                btnModifCritere.Enabled = False
                btnSupprCritere.Enabled = False
            Else
                btnAddCritere.Enabled = False
                btnModifCritere.Enabled = True
                btnSupprCritere.Enabled = True
            End If
            txtAgeMinimum.Focus()
        End If
    End Sub

    Private Sub MajAffiche()
        MajAfficheCritere()
    End Sub


    Private Sub Btn_Fermer_Click(sender As Object, e As EventArgs) Handles Btn_Fermer.Click
        Me.Close()
    End Sub

    Private Sub btnNewCritere_Click(sender As Object, e As EventArgs) Handles btnNewCritere.Click
        ' Linking the new criterion to the event's IdEvenement ties it to the manifestation being
        ' edited.
        Dim critPart As Objets.ManifElevage.CritereParticipation = New Objets.ManifElevage.CritereParticipation With {
            .CodeEvenement = _Evt.IdEvenement
        }
        dBindMajCritere.DataSource = critPart
        _ModeMajCritere = ModeMajObjet.Ajout
        MajAfficheCritere()
        ' Starts both combos on their first item, so a new criterion does not begin with an empty
        ' race or category.
        cmbRace.SelectFirstItem()
        cmbCategorie.SelectFirstItem()

    End Sub

    Private Sub btnEffacerCritere_Click(sender As Object, e As EventArgs) Handles btnEffacerCritere.Click
        ResetMajCritere()
    End Sub

    Private Sub btnAddCritere_Click(sender As Object, e As EventArgs) Handles btnAddCritere.Click
        ' Current is whatever the edit area holds: the new instance from btnNewCritere_Click.
        Dim critPart As Objets.ManifElevage.CritereParticipation = TryCast(dBindMajCritere.Current, Objets.ManifElevage.CritereParticipation)
        ' If validation fails, the edit area stays open so the user can correct the entry.
        If critPart IsNot Nothing AndAlso critPart.Validate Then
            ' The criterion joins the collection only after a successful save and reload. The
            ' reset below runs even when the save fails, which discards the entry.
            If critPart.SaveToDatabase Then
                critPart.Reload()
                _ColCriteres.Add(critPart)
            End If
            ResetMajCritere()
        End If
    End Sub

    Private Sub btnModifManif_Click(sender As Object, e As EventArgs) Handles btnModifCritere.Click

        Dim critPart As Objets.ManifElevage.CritereParticipation = TryCast(dBindMajCritere.Current, Objets.ManifElevage.CritereParticipation)
        If critPart IsNot Nothing AndAlso critPart.Validate Then
            ' The edit area holds a copy, so the original is found by ObjectId. This relies on the
            ' copy carrying the same ObjectId as the grid row. On -1, nothing is saved and the
            ' edit stays open.
            Dim idx As Integer = _ColCriteres.FindObjectIndexByGuid(critPart.ObjectId)

            If idx <> -1 Then ' critere trouvé dans le dataset original, on le met à jour
                If critPart.SaveToDatabase Then
                    critPart.Reload()
                    ' Replaces the grid's original object with the saved copy, so the list shows
                    ' the new values.
                    _ColCriteres(idx) = critPart
                End If
                ResetMajCritere()
            End If
        End If

    End Sub

    Private Sub Btn_Supprimer_Race_Click(sender As Object, e As EventArgs) Handles btnSupprCritere.Click

        Dim critPart As Objets.ManifElevage.CritereParticipation = TryCast(dBindMajCritere.Current, Objets.ManifElevage.CritereParticipation)
        If critPart IsNot Nothing Then
            Dim idx As Integer = _ColCriteres.FindObjectIndexByGuid(critPart.ObjectId)

            If idx <> -1 Then ' critere trouvé dans le dataset original, on le met à jour
                ' Delete marks the object. The save is attempted only if its DataState became
                ' Deleted, and the row leaves the collection only after that save succeeds.
                critPart.Delete()
                If critPart.DataState = DataState.Deleted Then
                    If critPart.SaveToDatabase Then
                        _ColCriteres.RemoveAt(idx)
                    End If
                    ResetMajCritere()
                End If
            End If
        End If

    End Sub

    Private Sub dGridCriteres_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dGridCriteres.CellDoubleClick
        ' Any pending new or modified entry is dropped before the clicked row is loaded.
        If _ModeMajCritere <> ModeMajObjet.AucuneMaj Then ResetMajCritere()

        Dim critere As Objets.ManifElevage.CritereParticipation = TryCast(dBindListeCriteres.Current, Objets.ManifElevage.CritereParticipation)
        If critere IsNot Nothing Then
            _ModeMajCritere = ModeMajObjet.Modif
            ' Editing a copy keeps the grid row unchanged until the modify button saves it.
            dBindMajCritere.DataSource = critere.Copy
            MajAfficheCritere()
        End If
    End Sub

    Private Sub Txt_Enter(sender As Object, e As EventArgs) Handles txtAgeMaximum.Enter, txtAgeMinimum.Enter, txtLaitMinimum.Enter, txtLaitMcMinimum.Enter, txtTbMinimum.Enter, txtTpMinimum.Enter, txtAgePremierVelageMinimum.Enter, txtAgePremierVelageMaximum.Enter, txtNumLactation.Enter, txtCommentaire.Enter
        Dim txt As Krypton.Toolkit.KryptonTextBox = TryCast(sender, Krypton.Toolkit.KryptonTextBox)
        ' Selecting all text on entry lets typing replace the whole value.
        If txt IsNot Nothing Then txt.SelectAll()
    End Sub

    Private Sub Txt_TextChanged(sender As Object, e As EventArgs) Handles txtAgeMaximum.TextChanged, txtAgeMinimum.TextChanged, txtLaitMinimum.TextChanged, txtLaitMcMinimum.TextChanged, txtTbMinimum.TextChanged, txtTpMinimum.TextChanged, txtAgePremierVelageMinimum.TextChanged, txtAgePremierVelageMaximum.TextChanged, txtNumLactation.TextChanged, txtCommentaire.TextChanged

        Dim txt As Krypton.Toolkit.KryptonTextBox = TryCast(sender, Krypton.Toolkit.KryptonTextBox)
        ' Moves to the next control once the text reaches MaxLength. For example, with MaxLength
        ' 3, typing the third digit sends TAB. The Focused check stops text set by data binding
        ' from moving focus.
        If txt IsNot Nothing AndAlso (txt.Text.Length >= txt.MaxLength And txt.Focused) Then
            SendKeys.Send("{TAB}")
        End If

    End Sub


End Class

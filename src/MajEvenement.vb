' Form for maintaining the events of a selected year, from year 2006 onward. Changing the year
' loads an EvenementCollection into the list binding. New puts a fresh event into the edit binding
' in Insert mode, and a double-click puts a copy of a listed event there in Update mode. Add,
' Modify and Delete save to the database, update the collection, then call ResetMajManif. That
' method clears the edit binding and the mode, and MajAfficheManifestation redraws the buttons
' from that state.
Option Strict On : Option Explicit On

Imports Lordaren.Elevage.Objets.ManifElevage
Imports GallaTor.Objets.Core
Imports GallaTor.Objets.References
Imports Microsoft.Extensions.DependencyInjection

Public NotInheritable Class MajEvenement

    Inherits GallaTor.Winforms.KryptonToolkit.Forms.BaseForm
    ''' <summary>
    ''' Events of the selected year, shown by the list binding; Nothing when no year is selected,
    ''' and kept in step with the database by Add, Modify and Delete.
    ''' </summary>
    Private _ColEvents As EvenementCollection
    ''' <summary>
    ''' None means nothing is being edited, Insert means a new event, and any other value means a
    ''' copy of a listed event is being edited.
    ''' </summary>
    Private _ModeMajEvent As ModeMajObjet

    Public Sub New(services As IServiceProvider)
        MyBase.New(services)
        InitializeComponent()
    End Sub

    Private Sub For_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.ctlAnnee.FillAnnees(2006)
        MajAffiche()
    End Sub
    ''' <summary>
    ''' Giving the edit binding only the type detaches it from any event. This runs after saves,
    ''' Clear and each list selection change.
    ''' </summary>
    Private Sub ResetMajManif()
        dBindMajManifestation.DataSource = GetType(Evenement)
        _ModeMajEvent = ModeMajObjet.None
        MajAffiche()
    End Sub

    ''' <summary>
    ''' Sets visibility, enabled state and focus from the mode, the year and the edited event. With
    ''' mode None and a year, the fields are hidden and only New is enabled. Insert allows the date
    ''' and Add. In Update with EstUtilise true, Delete and the date are locked, so only the name
    ''' and Modify are usable.
    ''' </summary>
    Private Sub MajAfficheManifestation()

        Dim Annee = Me.ctlAnnee.Annee.ToOldAnnee

        ' Refreshed before Current is read below, so the checks see the event just bound.
        Me.dBindMajManifestation.ResetBindings(False)
        ' Si Mode pas défini ou pas d'année
        If _ModeMajEvent = ModeMajObjet.None Or Annee Is Nothing Then
            ' Si annee trouvée on affiche en lecture seule les manifestations existantes et
            ' Si annee pas trouvée on cache tout
            Me.txtDtManifestation.Visible = False
            Me.txtNomManifestation.Visible = False
            Me.btnAddManif.Enabled = False
            Me.btnModifManif.Enabled = False
            Me.btnSupprManif.Enabled = False
            Me.btnEffacerManif.Enabled = False
            If Annee Is Nothing Then
                Me.btnNewManif.Enabled = False
            Else
                Me.btnNewManif.Enabled = True
                Me.btnNewManif.Focus()
            End If
            Exit Sub
        Else
            Me.btnNewManif.Enabled = False
            Me.btnEffacerManif.Enabled = True
        End If
        If _ModeMajEvent = ModeMajObjet.Insert Then

            Me.txtDtManifestation.Enabled = True
            Me.btnAddManif.Enabled = True
            Me.btnModifManif.Enabled = False
            Me.btnSupprManif.Enabled = False
        Else
            ' ModeMaj Objet = 2 ou 3
            Dim mj As Evenement = TryCast(Me.dBindMajManifestation.Current, Evenement)
            Me.btnAddManif.Enabled = False
            Me.btnModifManif.Enabled = True

            If mj Is Nothing OrElse mj.EstUtilise Then
                Me.btnSupprManif.Enabled = False
                Me.txtDtManifestation.Enabled = False
            Else
                Me.btnSupprManif.Enabled = True
                Me.txtDtManifestation.Enabled = True
            End If

        End If
        Me.txtDtManifestation.Visible = True
        Me.txtNomManifestation.Visible = True
        If _ModeMajEvent = ModeMajObjet.Insert Then
            Me.txtDtManifestation.Focus()
        Else
            Me.txtNomManifestation.Focus()
        End If

    End Sub
    Private Sub MajAffiche()
        MajAfficheManifestation()
    End Sub
    Private Sub Btn_Fermer_Click(sender As Object, e As EventArgs) Handles Btn_Fermer.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The date defaults to today when the chosen year is the current one, otherwise to that year's
    ''' PremierJour. This keeps the date inside the picker's Min/Max range set on year change.
    ''' </summary>
    Private Sub btnNewManif_Click(sender As Object, e As EventArgs) Handles btnNewManif.Click
        Dim Evt As New Evenement With {
             .Annee = Me.ctlAnnee.Annee.ToOldAnnee,
             .DateManifestation = DateOnly.FromDateTime(If(New GallaTor.TimeDateHelpers.Annee(Date.Now) = Me.ctlAnnee.Annee,
                                     Date.Now, Me.ctlAnnee.Annee.PremierJour))
         }
        dBindMajManifestation.DataSource = Evt
        _ModeMajEvent = ModeMajObjet.Insert
        MajAfficheManifestation()


    End Sub

    Private Sub btnEffacerManif_Click(sender As Object, e As EventArgs) Handles btnEffacerManif.Click
        ResetMajManif()
    End Sub

    Private Sub btnAddManif_Click(sender As Object, e As EventArgs) Handles btnAddManif.Click
        Dim mj As Evenement = TryCast(dBindMajManifestation.Current, Evenement)
        If mj Is Nothing Then Return
        ' A failed validation returns without a reset, leaving the form in Insert so the entry can
        ' be corrected. A failed save still resets and drops the entry.
        If Not mj.Validate() Then Return
        If mj.SaveToDatabase() Then
            mj.Reload()
            _ColEvents.Add(mj)
        End If

        ResetMajManif()


    End Sub

    Private Sub btnModifManif_Click(sender As Object, e As EventArgs) Handles btnModifManif.Click
        Dim mj As Evenement = TryCast(dBindMajManifestation.Current, Evenement)
        If mj Is Nothing Then Return
        If Not mj.Validate() Then Return

        ' The edited object is a copy, so the original is found by ObjectId and replaced at that
        ' index. If it is not found, the edit stays open.
        Dim Pos As Integer = _ColEvents.FindObjectIndexByGuid(mj.ObjectId)
        If Pos = -1 Then Return
        If mj.SaveToDatabase() Then
            mj.Reload()
            _ColEvents.Item(Pos) = mj
        End If

        ResetMajManif()
    End Sub

    Private Sub Btn_Supprimer_Race_Click(sender As Object, e As EventArgs) Handles btnSupprManif.Click
        Dim mj As Evenement = TryCast(dBindMajManifestation.Current, Evenement)
        If mj Is Nothing Then Return

        Dim Pos As Integer = _ColEvents.FindObjectIndexByGuid(mj.ObjectId)
        If Pos = -1 Then Return
        ' Delete only marks the object. The save runs only if it is now Deleted, and the list row
        ' is then removed by index.
        mj.Delete()
        If mj.DataState <> DataState.Deleted Then Return
        If mj.SaveToDatabase() Then
            _ColEvents.RemoveAt(Pos)
        End If
        ResetMajManif()
    End Sub

    ''' <summary>
    ''' Any selection change in the list cancels the edit in progress.
    ''' </summary>
    Private Sub dBindListeManifestations_CurrentChanged(sender As Object, e As EventArgs) Handles dBindListeManifestations.CurrentChanged
        ResetMajManif()
    End Sub

    ''' <summary>
    ''' Column 3 is the button column made visible in CellFormatting. The bindings are reset after
    ''' the dialog so the row shows changes made there.
    ''' </summary>
    Private Sub dGridManifestations_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dGridManifestations.CellClick
        If e.ColumnIndex <> 3 Then Exit Sub
        Dim manif As Evenement = CType(Me.dBindListeManifestations.Current, Evenement)
        If manif Is Nothing Then Exit Sub
        Using frmCriteres As MajCriteres = Services.GetRequiredService(Of MajCriteres)
            frmCriteres.Evenement = manif
            frmCriteres.ShowDialog(GallaTor.Winforms.Core.InitialFormPosition.CenterParent)
        End Using
        Me.dBindListeManifestations.ResetBindings(True)

    End Sub

    Private Sub dGridManifestations_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dGridManifestations.CellDoubleClick
        ' Clearing first drops any unsaved Insert or Update before the new edit starts.
        If _ModeMajEvent <> ModeMajObjet.None Then ResetMajManif()
        Dim Mj As Evenement = TryCast(Me.dBindListeManifestations.Current, Evenement)
        If Mj Is Nothing Then Exit Sub

        _ModeMajEvent = ModeMajObjet.Update
        ' A copy is edited so the list row stays unchanged until Modify saves it.
        Me.dBindMajManifestation.DataSource = Mj.Copy
        Me.MajAfficheManifestation()
    End Sub



    Private Sub dGridManifestations_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dGridManifestations.CellFormatting
        ' Negative indices are header cells, which have no button.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        ' Gestion bouton édition
        If e.ColumnIndex <> 3 Then Exit Sub
        CType(Me.dGridManifestations.Rows(e.RowIndex).Cells(e.ColumnIndex), GallaTor.Winforms.KryptonToolkit.Controls.DataGridViewEnhancedButtonCell).ButtonVisible = True
    End Sub
    Private Sub Txt_Enter(sender As Object, e As EventArgs) Handles txtNomManifestation.Enter
        Dim lTxt As Krypton.Toolkit.KryptonTextBox = TryCast(sender, Krypton.Toolkit.KryptonTextBox)
        lTxt?.SelectAll()
    End Sub

    Private Sub Txt_TextChanged(sender As Object, e As EventArgs) Handles txtNomManifestation.TextChanged
        Dim lTxt As Krypton.Toolkit.KryptonTextBox = TryCast(sender, Krypton.Toolkit.KryptonTextBox)
        If lTxt IsNot Nothing Then
            ' Moves to the next control once the text reaches MaxLength while being typed.
            If lTxt.Text.Length >= lTxt.MaxLength And lTxt.Focused Then SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub ctlAnnee_AnneeChanged(sender As Object, e As EventArgs) Handles ctlAnnee.AnneeChanged
        If Me.ctlAnnee.Annee Is Nothing Then
            Me._ColEvents = Nothing
            dBindListeManifestations.DataSource = GetType(Evenement)
        Else
            Me._ColEvents = EvenementCollection.Load(Me.ctlAnnee.Annee.ToOldAnnee)
            dBindListeManifestations.DataSource = _ColEvents
            ' MinDate is lowered first because a picker's MaxDate cannot go below its MinDate.
            ' Moving from 2020 to 2010 would otherwise set MaxDate to a day in 2010 while MinDate
            ' is still in 2020.
            Me.txtDtManifestation.MinDate = New DateTime(1900, 1, 1)
            Me.txtDtManifestation.MaxDate = Me.ctlAnnee.Annee.DernierJour
            Me.txtDtManifestation.MinDate = Me.ctlAnnee.Annee.PremierJour

        End If
        MajAffiche()
    End Sub
End Class

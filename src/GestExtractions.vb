' Lets the user pick a year, then an event of that year, then a group of that event, and an export
' entry from a bound list, and run that export as Word, Excel or another format. Changing the year
' reloads the event combo, and changing the event reloads the group combo. MajAffiche then marks
' the current export as selected and enables each button from that export's own flags. Export
' hooks the form to the export's save-dialog and base-form events for one call only, then unhooks
' them.
Imports Lordaren.Elevage.Objets.ManifElevage
Imports GallaTor.Objets
Imports GallaTor.Objets.Core
Imports GallaTor.UI.Core
Imports GallaTor.UI.Specialized
Imports GallaTor.Objets.References
Imports System.Windows.Forms

Partial Public NotInheritable Class GestExtractions
    Inherits GallaTor.Winforms.KryptonToolkit.Forms.BaseForm

#Region "Membres privés"

    ''' <summary>
    ''' Bound through dBindExports; when NewInstance returns Nothing the binding source gets the
    ''' type instead, so it knows the columns but holds no rows.
    ''' </summary>
    Private _ColExports As ExportManifElevageCollection
    ''' <summary>
    ''' Stays False until Form_Load ends, so MajAffiche does nothing when Activated or
    ''' CurrentChanged fire before the binding is set up, including when the DataSource is assigned.
    ''' </summary>
    Private _FormLoaded As Boolean

#End Region

#Region "Construction / Destruction"

    Public Sub New(services As System.IServiceProvider)
        MyBase.New(services)
        InitializeComponent()
        _FormLoaded = False
    End Sub

#End Region

    ''' <summary>
    ''' Refreshes the selection and button states each time the form is activated.
    ''' </summary>
    Private Sub Form_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        MajAffiche()
    End Sub


    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.ctlAnnee.FillAnnees(2006)

        _ColExports = ExportManifElevageCollection.NewInstance()

        If _ColExports Is Nothing Then
            Me.dBindExports.DataSource = GetType(BaseExportManifElevage)
        Else
            ' Clears any selection before binding, so only the item MajAffiche later marks is
            ' selected.
            _ColExports.SelectNone()
            Me.dBindExports.DataSource = _ColExports
        End If

        _FormLoaded = True
    End Sub

    Private Sub btnExportOther_Click(sender As Object, e As EventArgs) Handles btnExportOther.Click
        Export(TypeExport.OtherFormat)
    End Sub

    Private Sub btnExportExcel_Click(sender As Object, e As EventArgs) Handles btnExportExcel.Click
        Export(TypeExport.Excel)
    End Sub

    Private Sub btnExportWord_Click(sender As Object, e As EventArgs) Handles btnExportWord.Click
        Export(TypeExport.Word)
    End Sub

    Private Sub Btn_Fermer_Click(sender As Object, e As EventArgs) Handles Btn_Fermer.Click
        Me.Close()
    End Sub

#Region "Méthodes privées"

    Private Sub MajAffiche()
        If Not _FormLoaded Then
            Exit Sub
        End If

        ' Clears every selection first, so after the Else branch only the current export has
        ' Selected set to True.
        If Not (_ColExports Is Nothing) AndAlso _ColExports.Count > 0 Then
            _ColExports.SelectNone()
        End If

        Dim ex As BaseExportManifElevage = DirectCast(Me.dBindExports.Current, BaseExportManifElevage)
        Dim grp As Groupe = CType(Me.cmbRace.SelectedModel, Groupe)

        ' All three buttons stay disabled until both an export and a group are chosen; after that
        ' each button follows its own capability flag on the export.
        If ex Is Nothing Or grp Is Nothing Then
            Me.btnExportOther.Enabled = False
            Me.btnExportExcel.Enabled = False
            Me.btnExportWord.Enabled = False
        Else
            ex.Selected = True

            Me.btnExportOther.Enabled = ex.CanExportOther
            Me.btnExportExcel.Enabled = ex.CanExportExcel
            Me.btnExportWord.Enabled = ex.CanExportWord
        End If
    End Sub

    Private Sub Export(ByVal tyEx As TypeExport)
        Dim ex As BaseExportManifElevage = DirectCast(Me.dBindExports.Current, BaseExportManifElevage)
        Dim grp As Groupe = CType(Me.cmbRace.SelectedModel, Groupe)

        If ex Is Nothing Or grp Is Nothing Then
            Exit Sub
        End If

        ' The handlers are attached just for this call and removed afterwards, so clicking again
        ' does not stack duplicate handlers on the same export.
        AddHandler ex.ShowSaveFileDialog, AddressOf Handle_ShowSaveFileDialog
        Me.ConnectBaseFormEvents(ex)

        ' Each TypeExport value maps to one export method, and the chosen group is passed through.
        Select Case tyEx
            Case TypeExport.Word
                ex.ExportWord(grp)
            Case TypeExport.Excel
                ex.ExportExcel(grp)
            Case TypeExport.OtherFormat
                ex.ExportOtherFormat(grp)
        End Select

        RemoveHandler ex.ShowSaveFileDialog, AddressOf Handle_ShowSaveFileDialog
        Me.DisconnectBaseFormEvents(ex)
    End Sub

    ''' <summary>
    ''' Raised by the export when it needs a target file; e.NomFichier brings in the suggested name
    ''' and returns the chosen path, and Cancel tells the export whether to go on.
    ''' </summary>
    Private Sub Handle_ShowSaveFileDialog(sender As Object, e As ExportManifestationSaveDialogEventArgs)

        Dim export As BaseExportManifElevage = DirectCast(sender, BaseExportManifElevage)

        If export Is Nothing Then
            e.Cancel = True
        Else
            ' Using disposes the dialog; it opens on the Desktop with the extension, filter and
            ' title the export supplies.
            Using UserDialog As New SaveFileDialog
                UserDialog.AddExtension = True
                UserDialog.DefaultExt = export.FileExtension
                UserDialog.Filter = export.Filter
                UserDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                UserDialog.FileName = e.NomFichier
                UserDialog.Title = export.DialogTitle

                ' Any result other than OK, such as closing the dialog, sets Cancel.
                If UserDialog.ShowDialog = DialogResult.OK Then
                    e.NomFichier = UserDialog.FileName
                    e.Cancel = False
                Else
                    e.Cancel = True
                End If
            End Using
        End If
    End Sub

    Private Sub dBindExports_CurrentChanged(sender As Object, e As EventArgs) Handles dBindExports.CurrentChanged
        MajAffiche()
    End Sub

    ''' <summary>
    ''' A new event rebuilds the group list, so any group chosen before no longer applies;
    ''' MajAffiche then re-checks the buttons.
    ''' </summary>
    Private Sub cmbManifestation_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbManifestation.ValueChanged
        Dim evt As Evenement = TryCast(Me.cmbManifestation.SelectedModel, Evenement)

        If evt Is Nothing Then
            dBindManifestation.DataSource = GetType(Evenement)
            Me.cmbRace.Clear()
        Else
            dBindManifestation.DataSource = evt

            Dim col As New IntegerComboItemCollection

            For Each grp As Groupe In GroupeCollection.Load(evt, True)
                ' Each group is keyed by IdGroupe and shown by Titre, with the object itself as
                ' the model that SelectedModel hands back to MajAffiche and Export.
                col.Add(grp.IdGroupe, grp.Titre, grp)
            Next

            Me.cmbRace.Initialize(col)
        End If

        MajAffiche()
    End Sub

    Private Sub ctlAnnee_AnneeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctlAnnee.AnneeChanged

        ' With no year, the event combo is emptied; otherwise it is rebuilt from the events loaded
        ' for that year.
        If Me.ctlAnnee.Annee Is Nothing Then
            Me.cmbManifestation.Clear()
        Else
            Dim col As New IntegerComboItemCollection

            For Each evt As Evenement In EvenementCollection.Load(Me.ctlAnnee.Annee.ToOldAnnee)
                col.Add(evt.IdEvenement, evt.Titre, evt)
            Next

            Me.cmbManifestation.Initialize(col)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Chooses which export method the Select Case in Export calls.
    ''' </summary>
    Private Enum TypeExport
        OtherFormat
        Excel
        Word
    End Enum

End Class

' A dialog lets the user choose a sign template and, depending on Mode, either a printer or a
' storage folder. Load adapts the captions and visible controls to the mode, then fills the
' printer list (preselecting the default printer) and the template list (sorted by title). OK
' records the chosen template's type and printer. In save mode it keeps the form open until the
' folder exists. Cancel clears the type and raises CancelPrint. Callers set Mode before showing
' the form and read CancelPrint, ModelSelected, NewPrinter and FolderSelected after it closes.
Imports System.Drawing.Printing
Imports GallaTor.UI.Core
Imports GallaTor.UI.Specialized
Imports Lordaren.Elevage.Objets.ManifElevage
Imports Lordaren.Elevage.Editions.Publipostages

Public NotInheritable Class ChoosePanneauDialog
  Inherits GallaTor.Winforms.KryptonToolkit.Forms.BaseForm
  Implements IUserChoosePrinter

  Public Sub New(services As IServiceProvider)
    MyBase.new(Services)

    InitializeComponent()
  End Sub

  ''' <summary>
  ''' Must be set before the form loads. Any value other than Impression or Enregistrement makes
  ''' Load throw.
  ''' </summary>
  Public Property Mode As PanneauMode


#Region "Méthodes de chargement du formulaire"
  Private Sub For_Load(sender As Object, e As EventArgs) Handles Me.Load

    Select Case _Mode
      Case PanneauMode.Impression
        Text = "Choix du type de pancarte et de l'impression"
        BanniereTexte = "Choisissez le modèle de pancarte que vous souhaitez utiliser ainsi que l'imprimante adaptée à l'impression de ce type de pancarte."
        LblTitre1.Text = "Choix de l'imprimante"
        cmbPrinter.Visible = True
        txtFolder.Visible = False
        btnSelFolder.Visible = False
        PictureBox1.Image = My.Resources.Resources.Printer
      Case PanneauMode.Enregistrement
        Text = "Choix du type de pancarte et du dossier de stockage"
        BanniereTexte = "Choisissez le modèle de pancarte que vous souhaitez utiliser ainsi que le dossier de stockage des pancartes générées."
        LblTitre1.Text = "Choix du dossier de stockage"
        cmbPrinter.Visible = False
        txtFolder.Visible = True
        btnSelFolder.Visible = True
        PictureBox1.Image = My.Resources.Resources.save_all
      Case Else
        Throw New InvalidOperationException("Le mode donné en paramètre pour l'ouverture de cette fenêtre n'est pas conforme.")
    End Select

    'Initialisation des combobox
    If PrinterSettings.InstalledPrinters.Count = 0 Then
      ' With no printer installed, the form closes with CancelPrint set before either list is
      ' filled, in both modes.
      UserMessage.MessageCritical("Pas d'imprimante installée !", "L'impression demandé va être annulée car aucune imprimante n'est installée sur cet ordianateur.")
      _CancelPrint = True
      Me.Close()
      Exit Sub
    End If

    ' A fresh PrinterSettings carries the default printer's name. Both fields start from it, so
    ' NewPrinter equals OldPrinter unless OK picks another printer.
    Dim VPrinterSettings = New PrinterSettings
    _OldPrinter = VPrinterSettings.PrinterName
    _NewPrinter = VPrinterSettings.PrinterName

    Dim I As Int32, VPrinterIndex As Int32
    Dim VPrinters = New IntegerComboItemCollection

    ' Each printer is keyed by its position. If no installed name matches the default,
    ' VPrinterIndex stays 0 and the first printer is preselected.
    For I = 0 To PrinterSettings.InstalledPrinters.Count - 1
      If _OldPrinter = PrinterSettings.InstalledPrinters(I) Then VPrinterIndex = I
      VPrinters.Add(I, PrinterSettings.InstalledPrinters(I), PrinterSettings.InstalledPrinters(I))
    Next I

    cmbPrinter.Initialize(VPrinters, VPrinterIndex)

    'Initialisation des panneaux
    Dim VListPanneau = New IntegerComboItemCollection

    Dim _Panneaux = PanneauxManifElevageCollection.NewInstance(Services)

    For Each Item In _Panneaux.OrderBy(Function(pa) pa.Titre)
      ' The template object itself is stored as the item's model, which is what OK and
      ' ValueChanged cast back.
      VListPanneau.Add(Item.CodeModele, Item.Titre, Item)
    Next

    cmbPancarte.Initialize(VListPanneau)
    cmbPancarte.SelectFirstItem()

  End Sub

  Private Sub btnSelFolder_Click(sender As Object, e As EventArgs) Handles btnSelFolder.Click
    Using VFolderDialog As New FolderBrowserDialog

      VFolderDialog.RootFolder = Environment.SpecialFolder.Desktop

      If VFolderDialog.ShowDialog(Me) = DialogResult.OK Then txtFolder.Text = VFolderDialog.SelectedPath
    End Using
    Exit Sub

  End Sub
#End Region

#Region "Méthodes de traitement des boutons cliqués"
  Private Sub Btn_OK_Click(sender As Object, e As EventArgs) Handles Btn_OK.Click

    Dim _SelectedPanneau = CType(cmbPancarte.SelectedModel, PanneauBovinBasePublipostage)

    _ModelSelected = _SelectedPanneau.GetType
    ' Taken from the printer list even in save mode, where that list is hidden.
    _NewPrinter = cmbPrinter.SelectedModel
    _CancelPrint = False

    Select Case _Mode
      Case PanneauMode.Enregistrement
        ' The type, printer and CancelPrint are already updated at this point. An invalid folder
        ' only keeps the form open so the user can correct it and press OK again.
        If Not IO.Directory.Exists(FolderSelected) Then
          UserMessage.MessageCritical("Dossier de stockage non valide", "Le dossier de stockage n'est pas défini ou il n'existe pas. Veuillez sélectionner un dossier valide avant de poursuivre.")
          Exit Sub
        End If
    End Select


    Me.Close()
  End Sub
  Private Sub Btn_Annuler_Click(sender As Object, e As EventArgs) Handles Btn_Annuler.Click
    ' Clearing the type lets callers tell a cancel apart from a confirmed choice even without
    ' reading CancelPrint.
    _ModelSelected = Nothing
    _CancelPrint = True
    Me.Close()
  End Sub

  Private Sub cmbPancarte_ValueChanged(sender As Object, e As EventArgs) Handles cmbPancarte.ValueChanged
    Dim _SelectedPanneau = CType(cmbPancarte.SelectedModel, PanneauBovinBasePublipostage)

    If _SelectedPanneau IsNot Nothing Then
      dBindModeles.DataSource = _SelectedPanneau
    Else
      ' Binding to the base type keeps the bound fields' shape with no template behind them.
      dBindModeles.DataSource = GetType(PanneauBovinBasePublipostage)
    End If

    Exit Sub
  End Sub
#End Region


#Region "Implémentation Interface IUserChoosePrinter"
  Public ReadOnly Property CancelPrint As Boolean Implements IUserChoosePrinter.CancelPrint
  Public ReadOnly Property NewPrinter As String Implements IUserChoosePrinter.NewPrinter
  Public ReadOnly Property OldPrinter As String Implements IUserChoosePrinter.OldPrinter
#End Region

#Region "Propriétés publiques"
  ''' <summary>
  ''' Reads the text box directly, so a path typed by hand counts the same as one picked in the
  ''' folder dialog.
  ''' </summary>
  Public ReadOnly Property FolderSelected As String
    Get
      Return txtFolder.Text
    End Get
  End Property
  Public ReadOnly Property ModelSelected As Type

#End Region
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial NotInheritable Class ChoosePanneauDialog
  Inherits GallaTor.Winforms.KryptonToolkit.Forms.BaseForm

  'Form remplace la méthode Dispose pour nettoyer la liste des composants.
  <System.Diagnostics.DebuggerNonUserCode()>
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Requise par le Concepteur Windows Form
  Private components As System.ComponentModel.IContainer

  'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
  'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
  'Ne la modifiez pas à l'aide de l'éditeur de code.
  <System.Diagnostics.DebuggerStepThrough()>
  Private Sub InitializeComponent()
    components = New ComponentModel.Container()
    Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(ChoosePanneauDialog))
    Btn_OK = New Krypton.Toolkit.KryptonButton()
    Btn_Annuler = New Krypton.Toolkit.KryptonButton()
    PictureBox1 = New PictureBox()
    PictureBox2 = New PictureBox()
    grpModele = New Krypton.Toolkit.KryptonGroup()
    LabeledTextBox3 = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox()
    dBindModeles = New BindingSource(components)
    LabeledTextBox2 = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox()
    Panel1 = New Panel()
    PictureBox3 = New PictureBox()
    KryptonLabel3 = New Krypton.Toolkit.KryptonLabel()
    LabeledTextBox1 = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox()
    txtFormatPapier = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox()
    cmbPancarte = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox()
    KryptonLabel2 = New Krypton.Toolkit.KryptonLabel()
    KryptonGroup1 = New Krypton.Toolkit.KryptonGroup()
    btnSelFolder = New Button()
    txtFolder = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox()
    cmbPrinter = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox()
    LblTitre1 = New Krypton.Toolkit.KryptonLabel()
    CType(PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
    CType(PictureBox2, ComponentModel.ISupportInitialize).BeginInit()
    CType(grpModele, ComponentModel.ISupportInitialize).BeginInit()
    CType(grpModele.Panel, ComponentModel.ISupportInitialize).BeginInit()
    grpModele.Panel.SuspendLayout()
    CType(LabeledTextBox3, ComponentModel.ISupportInitialize).BeginInit()
    CType(dBindModeles, ComponentModel.ISupportInitialize).BeginInit()
    CType(LabeledTextBox2, ComponentModel.ISupportInitialize).BeginInit()
    Panel1.SuspendLayout()
    CType(PictureBox3, ComponentModel.ISupportInitialize).BeginInit()
    CType(LabeledTextBox1, ComponentModel.ISupportInitialize).BeginInit()
    CType(txtFormatPapier, ComponentModel.ISupportInitialize).BeginInit()
    CType(cmbPancarte, ComponentModel.ISupportInitialize).BeginInit()
    CType(KryptonGroup1, ComponentModel.ISupportInitialize).BeginInit()
    CType(KryptonGroup1.Panel, ComponentModel.ISupportInitialize).BeginInit()
    KryptonGroup1.Panel.SuspendLayout()
    CType(txtFolder, ComponentModel.ISupportInitialize).BeginInit()
    CType(cmbPrinter, ComponentModel.ISupportInitialize).BeginInit()
    SuspendLayout()
    ' 
    ' Btn_OK
    ' 
    Btn_OK.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
    Btn_OK.Location = New Point(549, 546)
    Btn_OK.Name = "Btn_OK"
    Btn_OK.Size = New Size(58, 25)
    Btn_OK.StateCommon.Content.Image.ImageH = Krypton.Toolkit.PaletteRelativeAlign.Near
    Btn_OK.StateCommon.Content.ShortText.TextH = Krypton.Toolkit.PaletteRelativeAlign.Far
    Btn_OK.TabIndex = 2
    Btn_OK.Values.DropDownArrowColor = Color.Empty
    Btn_OK.Values.Image = CType(resources.GetObject("Btn_OK.Values.Image"), Image)
    Btn_OK.Values.Text = "OK"
    ' 
    ' Btn_Annuler
    ' 
    Btn_Annuler.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
    Btn_Annuler.Location = New Point(12, 546)
    Btn_Annuler.Name = "Btn_Annuler"
    Btn_Annuler.Size = New Size(84, 25)
    Btn_Annuler.StateCommon.Content.Image.ImageH = Krypton.Toolkit.PaletteRelativeAlign.Near
    Btn_Annuler.StateCommon.Content.ShortText.TextH = Krypton.Toolkit.PaletteRelativeAlign.Far
    Btn_Annuler.TabIndex = 3
    Btn_Annuler.Values.DropDownArrowColor = Color.Empty
    Btn_Annuler.Values.Image = CType(resources.GetObject("Btn_Annuler.Values.Image"), Image)
    Btn_Annuler.Values.Text = "   Annuler"
    ' 
    ' PictureBox1
    ' 
    PictureBox1.Anchor = AnchorStyles.Top Or AnchorStyles.Right
    PictureBox1.BackColor = Color.Transparent
    PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), Image)
    PictureBox1.Location = New Point(531, 3)
    PictureBox1.Name = "PictureBox1"
    PictureBox1.Size = New Size(76, 72)
    PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
    PictureBox1.TabIndex = 4
    PictureBox1.TabStop = False
    ' 
    ' PictureBox2
    ' 
    PictureBox2.BackColor = Color.Transparent
    PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), Image)
    PictureBox2.Location = New Point(6, 62)
    PictureBox2.Name = "PictureBox2"
    PictureBox2.Size = New Size(132, 145)
    PictureBox2.SizeMode = PictureBoxSizeMode.Zoom
    PictureBox2.TabIndex = 6
    PictureBox2.TabStop = False
    ' 
    ' grpModele
    ' 
    grpModele.Anchor = AnchorStyles.Bottom Or AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
    grpModele.Location = New Point(3, 178)
    grpModele.Name = "grpModele"
    ' 
    ' grpModele.Panel
    ' 
    grpModele.Panel.Controls.Add(LabeledTextBox3)
    grpModele.Panel.Controls.Add(LabeledTextBox2)
    grpModele.Panel.Controls.Add(Panel1)
    grpModele.Panel.Controls.Add(KryptonLabel3)
    grpModele.Panel.Controls.Add(LabeledTextBox1)
    grpModele.Panel.Controls.Add(txtFormatPapier)
    grpModele.Panel.Controls.Add(cmbPancarte)
    grpModele.Panel.Controls.Add(PictureBox2)
    grpModele.Panel.Controls.Add(KryptonLabel2)
    grpModele.Size = New Size(616, 362)
    grpModele.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) Or Krypton.Toolkit.PaletteDrawBorders.Left) Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
    grpModele.StateCommon.Border.Rounding = 7F
    grpModele.TabIndex = 4
    ' 
    ' LabeledTextBox3
    ' 
    LabeledTextBox3.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
    LabeledTextBox3.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Input
    LabeledTextBox3.DataBindings.Add(New Binding("Text", dBindModeles, "CategoriesPossibles", True))
    LabeledTextBox3.Font = New Font("Arial", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
    LabeledTextBox3.LabelText = "Catégories possibles"
    LabeledTextBox3.Location = New Point(141, 120)
    LabeledTextBox3.MaxLength = 3
    LabeledTextBox3.Name = "LabeledTextBox3"
    LabeledTextBox3.ReadOnly = True
    LabeledTextBox3.Size = New Size(460, 19)
    LabeledTextBox3.TabIndex = 12
    LabeledTextBox3.TextAlign = HorizontalAlignment.Center
    LabeledTextBox3.TextBackColor = Color.Empty
    ' 
    ' dBindModeles
    ' 
    dBindModeles.DataSource = GetType(Editions.Publipostages.PanneauBovinBasePublipostage)
    ' 
    ' LabeledTextBox2
    ' 
    LabeledTextBox2.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
    LabeledTextBox2.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Input
    LabeledTextBox2.DataBindings.Add(New Binding("Text", dBindModeles, "RacesPossibles", True))
    LabeledTextBox2.Font = New Font("Arial", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
    LabeledTextBox2.LabelText = "Races possibles"
    LabeledTextBox2.Location = New Point(141, 91)
    LabeledTextBox2.MaxLength = 3
    LabeledTextBox2.Name = "LabeledTextBox2"
    LabeledTextBox2.ReadOnly = True
    LabeledTextBox2.Size = New Size(460, 19)
    LabeledTextBox2.TabIndex = 11
    LabeledTextBox2.TextAlign = HorizontalAlignment.Center
    LabeledTextBox2.TextBackColor = Color.Empty
    ' 
    ' Panel1
    ' 
    Panel1.Anchor = AnchorStyles.Bottom Or AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
    Panel1.BackColor = Color.Beige
    Panel1.BorderStyle = BorderStyle.Fixed3D
    Panel1.Controls.Add(PictureBox3)
    Panel1.Location = New Point(204, 150)
    Panel1.Name = "Panel1"
    Panel1.Padding = New Padding(10)
    Panel1.Size = New Size(397, 196)
    Panel1.TabIndex = 10
    ' 
    ' PictureBox3
    ' 
    PictureBox3.BackColor = Color.Transparent
    PictureBox3.DataBindings.Add(New Binding("Image", dBindModeles, "ImageExemple", True))
    PictureBox3.Dock = DockStyle.Fill
    PictureBox3.Location = New Point(10, 10)
    PictureBox3.Name = "PictureBox3"
    PictureBox3.Size = New Size(373, 172)
    PictureBox3.SizeMode = PictureBoxSizeMode.Zoom
    PictureBox3.TabIndex = 9
    PictureBox3.TabStop = False
    ' 
    ' KryptonLabel3
    ' 
    KryptonLabel3.Location = New Point(144, 150)
    KryptonLabel3.Name = "KryptonLabel3"
    KryptonLabel3.Size = New Size(54, 16)
    KryptonLabel3.TabIndex = 4
    KryptonLabel3.Values.Text = "Exemple"
    ' 
    ' LabeledTextBox1
    ' 
    LabeledTextBox1.Anchor = AnchorStyles.Top Or AnchorStyles.Right
    LabeledTextBox1.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Input
    LabeledTextBox1.DataBindings.Add(New Binding("Text", dBindModeles, "TypeImpression", True))
    LabeledTextBox1.Font = New Font("Arial", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
    LabeledTextBox1.LabelText = "Impression"
    LabeledTextBox1.Location = New Point(374, 62)
    LabeledTextBox1.MaxLength = 3
    LabeledTextBox1.Name = "LabeledTextBox1"
    LabeledTextBox1.ReadOnly = True
    LabeledTextBox1.Size = New Size(227, 19)
    LabeledTextBox1.TabIndex = 3
    LabeledTextBox1.TextAlign = HorizontalAlignment.Center
    LabeledTextBox1.TextBackColor = Color.Empty
    ' 
    ' txtFormatPapier
    ' 
    txtFormatPapier.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
    txtFormatPapier.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Input
    txtFormatPapier.DataBindings.Add(New Binding("Text", dBindModeles, "FormatPapier", True))
    txtFormatPapier.Font = New Font("Arial", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
    txtFormatPapier.LabelText = "Format papier"
    txtFormatPapier.Location = New Point(141, 62)
    txtFormatPapier.MaxLength = 3
    txtFormatPapier.Name = "txtFormatPapier"
    txtFormatPapier.ReadOnly = True
    txtFormatPapier.Size = New Size(227, 19)
    txtFormatPapier.TabIndex = 2
    txtFormatPapier.TextAlign = HorizontalAlignment.Center
    txtFormatPapier.TextBackColor = Color.Empty
    ' 
    ' cmbPancarte
    ' 
    cmbPancarte.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
    cmbPancarte.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Input
    cmbPancarte.Font = New Font("Arial", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
    cmbPancarte.Location = New Point(6, 33)
    cmbPancarte.Name = "cmbPancarte"
    cmbPancarte.Size = New Size(595, 22)
    cmbPancarte.TabIndex = 1
    cmbPancarte.Titre = "Modèle de pancarte :"
    ' 
    ' KryptonLabel2
    ' 
    KryptonLabel2.LabelStyle = Krypton.Toolkit.LabelStyle.TitleControl
    KryptonLabel2.Location = New Point(3, 3)
    KryptonLabel2.Name = "KryptonLabel2"
    KryptonLabel2.Size = New Size(248, 24)
    KryptonLabel2.TabIndex = 0
    KryptonLabel2.Values.Text = "Choix du modèle de pancarte"
    ' 
    ' KryptonGroup1
    ' 
    KryptonGroup1.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
    KryptonGroup1.Location = New Point(3, 86)
    KryptonGroup1.Name = "KryptonGroup1"
    ' 
    ' KryptonGroup1.Panel
    ' 
    KryptonGroup1.Panel.Controls.Add(btnSelFolder)
    KryptonGroup1.Panel.Controls.Add(txtFolder)
    KryptonGroup1.Panel.Controls.Add(cmbPrinter)
    KryptonGroup1.Panel.Controls.Add(LblTitre1)
    KryptonGroup1.Panel.Controls.Add(PictureBox1)
    KryptonGroup1.Size = New Size(616, 86)
    KryptonGroup1.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) Or Krypton.Toolkit.PaletteDrawBorders.Left) Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
    KryptonGroup1.StateCommon.Border.Rounding = 7F
    KryptonGroup1.TabIndex = 0
    ' 
    ' btnSelFolder
    ' 
    btnSelFolder.Anchor = AnchorStyles.Top Or AnchorStyles.Right
    btnSelFolder.Location = New Point(479, 39)
    btnSelFolder.Name = "btnSelFolder"
    btnSelFolder.Size = New Size(25, 19)
    btnSelFolder.TabIndex = 6
    btnSelFolder.Text = "..."
    btnSelFolder.UseVisualStyleBackColor = True
    ' 
    ' txtFolder
    ' 
    txtFolder.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
    txtFolder.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Input
    txtFolder.Font = New Font("Arial", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
    txtFolder.LabelText = "Dossier de stockage"
    txtFolder.Location = New Point(6, 37)
    txtFolder.MaxLength = 255
    txtFolder.Name = "txtFolder"
    txtFolder.ReadOnly = True
    txtFolder.Size = New Size(467, 19)
    txtFolder.TabIndex = 5
    txtFolder.TextBackColor = Color.Empty
    ' 
    ' cmbPrinter
    ' 
    cmbPrinter.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
    cmbPrinter.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Input
    cmbPrinter.Font = New Font("Arial", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
    cmbPrinter.Location = New Point(6, 38)
    cmbPrinter.Name = "cmbPrinter"
    cmbPrinter.Size = New Size(515, 22)
    cmbPrinter.TabIndex = 1
    cmbPrinter.Titre = "Imprimante :"
    ' 
    ' LblTitre1
    ' 
    LblTitre1.LabelStyle = Krypton.Toolkit.LabelStyle.TitleControl
    LblTitre1.Location = New Point(6, 3)
    LblTitre1.Name = "LblTitre1"
    LblTitre1.Size = New Size(187, 24)
    LblTitre1.TabIndex = 0
    LblTitre1.Values.Text = "Choix de l'imprimante"
    ' 
    ' ChoosePanneauDialog
    ' 
    AutoScaleDimensions = New SizeF(6F, 14F)
    AutoScaleMode = AutoScaleMode.Font
    BanniereImage = CType(resources.GetObject("$this.BanniereImage"), Image)
    BanniereTexte = "Choisissez le modèle de pancarte que vous souhaitez utiliser ainsi que l'imprimante adaptée à l'impression de ce type de pancarte."
    BanniereTitre = "Génération de pancartes bovins"
    ClientSize = New Size(619, 601)
    ControlBox = False
    Controls.Add(KryptonGroup1)
    Controls.Add(grpModele)
    Controls.Add(Btn_Annuler)
    Controls.Add(Btn_OK)
    Icon = CType(resources.GetObject("$this.Icon"), Icon)
    MaximizeBox = False
    MinimizeBox = False
    Name = "ChoosePanneauDialog"
    ShowBanniere = True
    ShowStatusStrip = True
    SizeGripStyle = SizeGripStyle.Hide
    StartPosition = FormStartPosition.CenterScreen
    Text = "Choix du type de pancarte et de l'imprimante"
    TopMost = True
    Controls.SetChildIndex(Btn_OK, 0)
    Controls.SetChildIndex(Btn_Annuler, 0)
    Controls.SetChildIndex(grpModele, 0)
    Controls.SetChildIndex(KryptonGroup1, 0)
    CType(PictureBox1, ComponentModel.ISupportInitialize).EndInit()
    CType(PictureBox2, ComponentModel.ISupportInitialize).EndInit()
    CType(grpModele.Panel, ComponentModel.ISupportInitialize).EndInit()
    grpModele.Panel.ResumeLayout(False)
    grpModele.Panel.PerformLayout()
    CType(grpModele, ComponentModel.ISupportInitialize).EndInit()
    CType(LabeledTextBox3, ComponentModel.ISupportInitialize).EndInit()
    CType(dBindModeles, ComponentModel.ISupportInitialize).EndInit()
    CType(LabeledTextBox2, ComponentModel.ISupportInitialize).EndInit()
    Panel1.ResumeLayout(False)
    CType(PictureBox3, ComponentModel.ISupportInitialize).EndInit()
    CType(LabeledTextBox1, ComponentModel.ISupportInitialize).EndInit()
    CType(txtFormatPapier, ComponentModel.ISupportInitialize).EndInit()
    CType(cmbPancarte, ComponentModel.ISupportInitialize).EndInit()
    CType(KryptonGroup1.Panel, ComponentModel.ISupportInitialize).EndInit()
    KryptonGroup1.Panel.ResumeLayout(False)
    KryptonGroup1.Panel.PerformLayout()
    CType(KryptonGroup1, ComponentModel.ISupportInitialize).EndInit()
    CType(txtFolder, ComponentModel.ISupportInitialize).EndInit()
    CType(cmbPrinter, ComponentModel.ISupportInitialize).EndInit()
    ResumeLayout(False)
    PerformLayout()
  End Sub
  Friend WithEvents Btn_OK As Krypton.Toolkit.KryptonButton
  Friend WithEvents Btn_Annuler As Krypton.Toolkit.KryptonButton
  Friend WithEvents PictureBox1 As PictureBox
  Friend WithEvents PictureBox2 As PictureBox
  Friend WithEvents grpModele As Krypton.Toolkit.KryptonGroup
  Friend WithEvents KryptonLabel2 As Krypton.Toolkit.KryptonLabel
  Friend WithEvents KryptonGroup1 As Krypton.Toolkit.KryptonGroup
  Friend WithEvents cmbPancarte As GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox
  Friend WithEvents txtFormatPapier As GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
  Friend WithEvents LabeledTextBox1 As GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
  Friend WithEvents KryptonLabel3 As Krypton.Toolkit.KryptonLabel
  Friend WithEvents PictureBox3 As PictureBox
  Friend WithEvents dBindModeles As BindingSource
  Friend WithEvents Panel1 As Panel
  Friend WithEvents cmbPrinter As GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox
  Friend WithEvents LblTitre1 As Krypton.Toolkit.KryptonLabel
  Friend WithEvents LabeledTextBox3 As GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
  Friend WithEvents LabeledTextBox2 As GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
  Friend WithEvents btnSelFolder As Button
  Friend WithEvents txtFolder As GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
End Class

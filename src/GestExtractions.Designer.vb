Imports Lordaren.Elevage.Objets.ManifElevage
Imports GallaTor.Winforms.KryptonToolkit.Controls
Imports Krypton.Toolkit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public NotInheritable Class GestExtractions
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GestExtractions))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmbManifestation = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox()
        Me.dBindManifestation = New System.Windows.Forms.BindingSource(Me.components)
        Me.ctlAnnee = New GallaTor.Winforms.KryptonToolkit.Controls.AnneeSelector()
        Me.Btn_Fermer = New Krypton.Toolkit.KryptonButton()
        Me.btnExportWord = New Krypton.Toolkit.KryptonButton()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.grpExtract = New Krypton.Toolkit.KryptonGroup()
        Me.dGridExportsDispo = New GallaTor.Winforms.KryptonToolkit.Controls.DataGridView()
        Me.SelectedImage = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Titre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CanExportWordImage = New System.Windows.Forms.DataGridViewImageColumn()
        Me.CanExportExcelImage = New System.Windows.Forms.DataGridViewImageColumn()
        Me.CanExportOtherImage = New System.Windows.Forms.DataGridViewImageColumn()
        Me.dBindExports = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnExportOther = New Krypton.Toolkit.KryptonButton()
        Me.btnExportExcel = New Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel2 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroup2 = New Krypton.Toolkit.KryptonGroup()
        Me.cmbRace = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox()
        Me.KryptonLabel1 = New Krypton.Toolkit.KryptonLabel()
        CType(Me.cmbManifestation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dBindManifestation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlAnnee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpExtract, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpExtract.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpExtract.Panel.SuspendLayout()
        CType(Me.dGridExportsDispo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dBindExports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup2.Panel.SuspendLayout()
        CType(Me.cmbRace, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbManifestation
        '
        Me.cmbManifestation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbManifestation.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Base
        Me.cmbManifestation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbManifestation.Location = New System.Drawing.Point(115, 31)
        Me.cmbManifestation.Name = "cmbManifestation"
        Me.cmbManifestation.Size = New System.Drawing.Size(474, 19)
        Me.cmbManifestation.TabIndex = 2
        Me.cmbManifestation.Titre = "Manifestation"
        '
        'dBindManifestation
        '
        Me.dBindManifestation.DataSource = GetType(Evenement)
        '
        'ctlAnnee
        '
        Me.ctlAnnee.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Base
        Me.ctlAnnee.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctlAnnee.Location = New System.Drawing.Point(9, 31)
        Me.ctlAnnee.Name = "ctlAnnee"
        Me.ctlAnnee.Size = New System.Drawing.Size(96, 19)
        Me.ctlAnnee.TabIndex = 1
        '
        'Btn_Fermer
        '
        Me.Btn_Fermer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Fermer.Location = New System.Drawing.Point(527, 379)
        Me.Btn_Fermer.Name = "Btn_Fermer"
        Me.Btn_Fermer.Size = New System.Drawing.Size(70, 30)
        Me.Btn_Fermer.TabIndex = 2
        Me.Btn_Fermer.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.Btn_Fermer.Values.Image = CType(resources.GetObject("Btn_Fermer.Values.Image"), System.Drawing.Image)
        Me.Btn_Fermer.Values.Text = "Fermer"
        '
        'btnExportWord
        '
        Me.btnExportWord.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExportWord.Location = New System.Drawing.Point(263, 229)
        Me.btnExportWord.Name = "btnExportWord"
        Me.btnExportWord.Size = New System.Drawing.Size(133, 29)
        Me.btnExportWord.TabIndex = 4
        Me.btnExportWord.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnExportWord.Values.Image = CType(resources.GetObject("btnExportWord.Values.Image"), System.Drawing.Image)
        Me.btnExportWord.Values.Text = "Exporter vers Word"
        '
        'SaveFileDialog
        '
        '
        'grpExtract
        '
        Me.grpExtract.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
        Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpExtract.Location = New System.Drawing.Point(0, 108)
        Me.grpExtract.Name = "grpExtract"
        '
        'grpExtract.Panel
        '
        Me.grpExtract.Panel.Controls.Add(Me.dGridExportsDispo)
        Me.grpExtract.Panel.Controls.Add(Me.btnExportOther)
        Me.grpExtract.Panel.Controls.Add(Me.btnExportExcel)
        Me.grpExtract.Panel.Controls.Add(Me.btnExportWord)
        Me.grpExtract.Panel.Controls.Add(Me.KryptonLabel2)
        Me.grpExtract.Size = New System.Drawing.Size(603, 267)
        Me.grpExtract.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) _
        Or Krypton.Toolkit.PaletteDrawBorders.Left) _
        Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.grpExtract.StateCommon.Border.Rounding = 7.0!
        Me.grpExtract.TabIndex = 1
        '
        'dGridExportsDispo
        '
        Me.dGridExportsDispo.AllowUserToAddRows = False
        Me.dGridExportsDispo.AllowUserToDeleteRows = False
        Me.dGridExportsDispo.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(198, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.dGridExportsDispo.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dGridExportsDispo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
        Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dGridExportsDispo.AutoGenerateColumns = False
        Me.dGridExportsDispo.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dGridExportsDispo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dGridExportsDispo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SelectedImage, Me.Titre, Me.Description, Me.CanExportWordImage, Me.CanExportExcelImage, Me.CanExportOtherImage})
        Me.dGridExportsDispo.DataSource = Me.dBindExports
        Me.dGridExportsDispo.DisableContextMenu = False
        Me.dGridExportsDispo.DisableTopLeftMenu = False
        Me.dGridExportsDispo.Location = New System.Drawing.Point(3, 33)
        Me.dGridExportsDispo.MultiSelect = False
        Me.dGridExportsDispo.Name = "dGridExportsDispo"
        Me.dGridExportsDispo.ReadOnly = True
        Me.dGridExportsDispo.RowHeadersVisible = False
        Me.dGridExportsDispo.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.dGridExportsDispo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dGridExportsDispo.Size = New System.Drawing.Size(586, 190)
        Me.dGridExportsDispo.TabIndex = 10
        '
        'SelectedImage
        '
        Me.SelectedImage.DataPropertyName = "SelectedImage"
        Me.SelectedImage.HeaderText = "*"
        Me.SelectedImage.MinimumWidth = 20
        Me.SelectedImage.Name = "SelectedImage"
        Me.SelectedImage.ReadOnly = True
        Me.SelectedImage.Width = 21
        '
        'Titre
        '
        Me.Titre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Titre.DataPropertyName = "Titre"
        Me.Titre.HeaderText = "Titre"
        Me.Titre.MinimumWidth = 200
        Me.Titre.Name = "Titre"
        Me.Titre.ReadOnly = True
        Me.Titre.Width = 200
        '
        'Description
        '
        Me.Description.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Description.DataPropertyName = "Description"
        Me.Description.HeaderText = "Description"
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        '
        'CanExportWordImage
        '
        Me.CanExportWordImage.DataPropertyName = "CanExportWordImage"
        Me.CanExportWordImage.HeaderText = "Word"
        Me.CanExportWordImage.MinimumWidth = 45
        Me.CanExportWordImage.Name = "CanExportWordImage"
        Me.CanExportWordImage.ReadOnly = True
        Me.CanExportWordImage.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CanExportWordImage.ToolTipText = "Export Word possible"
        Me.CanExportWordImage.Width = 45
        '
        'CanExportExcelImage
        '
        Me.CanExportExcelImage.DataPropertyName = "CanExportExcelImage"
        Me.CanExportExcelImage.HeaderText = "Excel"
        Me.CanExportExcelImage.MinimumWidth = 45
        Me.CanExportExcelImage.Name = "CanExportExcelImage"
        Me.CanExportExcelImage.ReadOnly = True
        Me.CanExportExcelImage.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CanExportExcelImage.ToolTipText = "Export Excel possible"
        Me.CanExportExcelImage.Width = 45
        '
        'CanExportOtherImage
        '
        Me.CanExportOtherImage.DataPropertyName = "CanExportOtherImage"
        Me.CanExportOtherImage.HeaderText = "Autre"
        Me.CanExportOtherImage.MinimumWidth = 45
        Me.CanExportOtherImage.Name = "CanExportOtherImage"
        Me.CanExportOtherImage.ReadOnly = True
        Me.CanExportOtherImage.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CanExportOtherImage.ToolTipText = "Export possible sous un autre format de fichier"
        Me.CanExportOtherImage.Width = 45
        '
        'dBindExports
        '
        Me.dBindExports.DataSource = GetType(BaseExportManifElevage)
        '
        'btnExportOther
        '
        Me.btnExportOther.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExportOther.Location = New System.Drawing.Point(3, 229)
        Me.btnExportOther.Name = "btnExportOther"
        Me.btnExportOther.Size = New System.Drawing.Size(106, 29)
        Me.btnExportOther.TabIndex = 9
        Me.btnExportOther.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnExportOther.Values.Image = CType(resources.GetObject("btnExportOther.Values.Image"), System.Drawing.Image)
        Me.btnExportOther.Values.Text = "Exporter"
        '
        'btnExportExcel
        '
        Me.btnExportExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExportExcel.Location = New System.Drawing.Point(115, 229)
        Me.btnExportExcel.Name = "btnExportExcel"
        Me.btnExportExcel.Size = New System.Drawing.Size(142, 29)
        Me.btnExportExcel.TabIndex = 5
        Me.btnExportExcel.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnExportExcel.Values.Image = CType(resources.GetObject("btnExportExcel.Values.Image"), System.Drawing.Image)
        Me.btnExportExcel.Values.Text = "Exporter vers Excel"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel2.Location = New System.Drawing.Point(3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(275, 24)
        Me.KryptonLabel2.TabIndex = 0
        Me.KryptonLabel2.Values.Text = "Liste des extractions disponibles"
        '
        'KryptonGroup2
        '
        Me.KryptonGroup2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonGroup2.Location = New System.Drawing.Point(0, 12)
        Me.KryptonGroup2.Name = "KryptonGroup2"
        '
        'KryptonGroup2.Panel
        '
        Me.KryptonGroup2.Panel.Controls.Add(Me.cmbRace)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup2.Panel.Controls.Add(Me.cmbManifestation)
        Me.KryptonGroup2.Panel.Controls.Add(Me.ctlAnnee)
        Me.KryptonGroup2.Size = New System.Drawing.Size(603, 90)
        Me.KryptonGroup2.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) _
        Or Krypton.Toolkit.PaletteDrawBorders.Left) _
        Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup2.StateCommon.Border.Rounding = 7.0!
        Me.KryptonGroup2.TabIndex = 0
        '
        'cmbRace
        '
        Me.cmbRace.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbRace.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Base
        Me.cmbRace.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRace.Location = New System.Drawing.Point(9, 59)
        Me.cmbRace.Name = "cmbRace"
        Me.cmbRace.Size = New System.Drawing.Size(580, 19)
        Me.cmbRace.TabIndex = 5
        Me.cmbRace.Titre = "Race sélectionnée"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel1.Location = New System.Drawing.Point(3, 1)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(245, 24)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Values.Text = "Sélection de la manifestation"
        '
        'GestExtractions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(604, 437)
        Me.Controls.Add(Me.KryptonGroup2)
        Me.Controls.Add(Me.grpExtract)
        Me.Controls.Add(Me.Btn_Fermer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GestExtractions"
        Me.ShowSizeGrip = False
        Me.ShowStatusStrip = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Concours - Extractions"
        Me.Controls.SetChildIndex(Me.Btn_Fermer, 0)
        Me.Controls.SetChildIndex(Me.grpExtract, 0)
        Me.Controls.SetChildIndex(Me.KryptonGroup2, 0)
        CType(Me.cmbManifestation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dBindManifestation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlAnnee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpExtract.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpExtract.Panel.ResumeLayout(False)
        Me.grpExtract.Panel.PerformLayout()
        CType(Me.grpExtract, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dGridExportsDispo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dBindExports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup2.Panel.ResumeLayout(False)
        Me.KryptonGroup2.Panel.PerformLayout()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRace, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbManifestation As GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox
    Friend WithEvents EDEQueryDataSetBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RefANNEEBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Btn_Fermer As KryptonButton
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnExportWord As KryptonButton
    Friend WithEvents dBindManifestation As System.Windows.Forms.BindingSource
    Friend WithEvents ctlAnnee As GallaTor.Winforms.KryptonToolkit.Controls.AnneeSelector
    Friend WithEvents grpExtract As KryptonGroup
    Friend WithEvents KryptonGroup2 As KryptonGroup
    Friend WithEvents KryptonLabel2 As KryptonLabel
    Friend WithEvents KryptonLabel1 As KryptonLabel
    Friend WithEvents btnExportExcel As KryptonButton
    Friend WithEvents btnExportOther As KryptonButton
    Friend WithEvents cmbRace As GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox
    Friend WithEvents dGridExportsDispo As GallaTor.Winforms.KryptonToolkit.Controls.DataGridView
    Friend WithEvents dBindExports As System.Windows.Forms.BindingSource
    Friend WithEvents SelectedImage As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Titre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CanExportWordImage As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents CanExportExcelImage As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents CanExportOtherImage As System.Windows.Forms.DataGridViewImageColumn
End Class

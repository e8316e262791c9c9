<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class MajEvenement
    Inherits GallaTor.Winforms.KryptonToolkit.Forms.BaseForm

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MajEvenement))
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Btn_Fermer = New Krypton.Toolkit.KryptonButton()
        Me.ctlAnnee = New GallaTor.Winforms.KryptonToolkit.Controls.AnneeSelector()
        Me.btnNewManif = New Krypton.Toolkit.KryptonButton()
        Me.btnEffacerManif = New Krypton.Toolkit.KryptonButton()
        Me.btnSupprManif = New Krypton.Toolkit.KryptonButton()
        Me.btnModifManif = New Krypton.Toolkit.KryptonButton()
        Me.btnAddManif = New Krypton.Toolkit.KryptonButton()
        Me.txtNomManifestation = New Krypton.Toolkit.KryptonTextBox()
        Me.dBindMajManifestation = New System.Windows.Forms.BindingSource(Me.components)
        Me.dGridManifestations = New GallaTor.Winforms.KryptonToolkit.Controls.DataGridView()
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreCriteres = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBtnCriteres = New GallaTor.Winforms.KryptonToolkit.Controls.DataGridViewEnhancedButtonColumn()
        Me.dBindListeManifestations = New System.Windows.Forms.BindingSource(Me.components)
        Me.KryptonGroup1 = New Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel1 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroup2 = New Krypton.Toolkit.KryptonGroup()
        Me.txtDtManifestation = New GallaTor.Winforms.KryptonToolkit.Controls.DateSelector()
        Me.KryptonLabel2 = New Krypton.Toolkit.KryptonLabel()
        CType(Me.ctlAnnee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dBindMajManifestation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dGridManifestations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dBindListeManifestations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup2.Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_Fermer
        '
        Me.Btn_Fermer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Fermer.Location = New System.Drawing.Point(561, 22)
        Me.Btn_Fermer.Name = "Btn_Fermer"
        Me.Btn_Fermer.Size = New System.Drawing.Size(69, 26)
        Me.Btn_Fermer.TabIndex = 6
        Me.Btn_Fermer.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.Btn_Fermer.Values.Image = CType(resources.GetObject("Btn_Fermer.Values.Image"), System.Drawing.Image)
        Me.Btn_Fermer.Values.Text = "Fermer"
        '
        'ctlAnnee
        '
        Me.ctlAnnee.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Transparent
        Me.ctlAnnee.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctlAnnee.Location = New System.Drawing.Point(4, 33)
        Me.ctlAnnee.Name = "ctlAnnee"
        Me.ctlAnnee.Size = New System.Drawing.Size(96, 19)
        Me.ctlAnnee.TabIndex = 7
        '
        'btnNewManif
        '
        Me.btnNewManif.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNewManif.Location = New System.Drawing.Point(6, 205)
        Me.btnNewManif.Name = "btnNewManif"
        Me.btnNewManif.Size = New System.Drawing.Size(24, 26)
        Me.btnNewManif.TabIndex = 1
        Me.btnNewManif.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnNewManif.Values.Image = CType(resources.GetObject("btnNewManif.Values.Image"), System.Drawing.Image)
        Me.btnNewManif.Values.Text = ""
        '
        'btnEffacerManif
        '
        Me.btnEffacerManif.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEffacerManif.Enabled = False
        Me.btnEffacerManif.Location = New System.Drawing.Point(602, 205)
        Me.btnEffacerManif.Name = "btnEffacerManif"
        Me.btnEffacerManif.Size = New System.Drawing.Size(24, 26)
        Me.btnEffacerManif.TabIndex = 7
        Me.btnEffacerManif.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnEffacerManif.Values.Image = CType(resources.GetObject("btnEffacerManif.Values.Image"), System.Drawing.Image)
        Me.btnEffacerManif.Values.Text = ""
        '
        'btnSupprManif
        '
        Me.btnSupprManif.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSupprManif.Enabled = False
        Me.btnSupprManif.Location = New System.Drawing.Point(571, 205)
        Me.btnSupprManif.Name = "btnSupprManif"
        Me.btnSupprManif.Size = New System.Drawing.Size(24, 26)
        Me.btnSupprManif.TabIndex = 6
        Me.btnSupprManif.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnSupprManif.Values.Image = CType(resources.GetObject("btnSupprManif.Values.Image"), System.Drawing.Image)
        Me.btnSupprManif.Values.Text = ""
        '
        'btnModifManif
        '
        Me.btnModifManif.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnModifManif.Enabled = False
        Me.btnModifManif.Location = New System.Drawing.Point(540, 205)
        Me.btnModifManif.Name = "btnModifManif"
        Me.btnModifManif.Size = New System.Drawing.Size(24, 26)
        Me.btnModifManif.TabIndex = 5
        Me.btnModifManif.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnModifManif.Values.Image = CType(resources.GetObject("btnModifManif.Values.Image"), System.Drawing.Image)
        Me.btnModifManif.Values.Text = ""
        '
        'btnAddManif
        '
        Me.btnAddManif.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddManif.Enabled = False
        Me.btnAddManif.Location = New System.Drawing.Point(509, 205)
        Me.btnAddManif.Name = "btnAddManif"
        Me.btnAddManif.Size = New System.Drawing.Size(24, 26)
        Me.btnAddManif.TabIndex = 4
        Me.btnAddManif.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnAddManif.Values.Image = CType(resources.GetObject("btnAddManif.Values.Image"), System.Drawing.Image)
        Me.btnAddManif.Values.Text = ""
        '
        'txtNomManifestation
        '
        Me.txtNomManifestation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNomManifestation.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindMajManifestation, "Titre", True))
        Me.txtNomManifestation.Location = New System.Drawing.Point(127, 208)
        Me.txtNomManifestation.MaxLength = 60
        Me.txtNomManifestation.Name = "txtNomManifestation"
        Me.txtNomManifestation.Size = New System.Drawing.Size(375, 20)
        Me.txtNomManifestation.TabIndex = 3
        '
        'dBindMajManifestation
        '
        Me.dBindMajManifestation.DataSource = GetType(Lordaren.Elevage.Objets.ManifElevage.Evenement)
        '
        'dGridManifestations
        '
        Me.dGridManifestations.AllowUserToAddRows = False
        Me.dGridManifestations.AllowUserToDeleteRows = False
        Me.dGridManifestations.AllowUserToResizeRows = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(198, Byte), Integer))
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.White
        Me.dGridManifestations.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.dGridManifestations.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dGridManifestations.AutoGenerateColumns = False
        Me.dGridManifestations.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dGridManifestations.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDate, Me.colNom, Me.NombreCriteres, Me.colBtnCriteres})
        Me.dGridManifestations.DataSource = Me.dBindListeManifestations
        Me.dGridManifestations.DisableContextMenu = False
        Me.dGridManifestations.DisableTopLeftMenu = False
        Me.dGridManifestations.Location = New System.Drawing.Point(6, 33)
        Me.dGridManifestations.Name = "dGridManifestations"
        Me.dGridManifestations.ReadOnly = True
        Me.dGridManifestations.RowHeadersWidth = 20
        Me.dGridManifestations.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dGridManifestations.Size = New System.Drawing.Size(620, 167)
        Me.dGridManifestations.TabIndex = 0
        '
        'colDate
        '
        Me.colDate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colDate.DataPropertyName = "DateManifestation"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colDate.DefaultCellStyle = DataGridViewCellStyle22
        Me.colDate.HeaderText = "Date"
        Me.colDate.Name = "colDate"
        Me.colDate.ReadOnly = True
        Me.colDate.Width = 58
        '
        'colNom
        '
        Me.colNom.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colNom.DataPropertyName = "Titre"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colNom.DefaultCellStyle = DataGridViewCellStyle24
        Me.colNom.HeaderText = "Titre de la manifestation"
        Me.colNom.Name = "colNom"
        Me.colNom.ReadOnly = True
        '
        'NombreCriteres
        '
        Me.NombreCriteres.DataPropertyName = "NombreCriteres"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NombreCriteres.DefaultCellStyle = DataGridViewCellStyle25
        Me.NombreCriteres.HeaderText = "Nb. critères"
        Me.NombreCriteres.Name = "NombreCriteres"
        Me.NombreCriteres.ReadOnly = True
        '
        'colBtnCriteres
        '
        Me.colBtnCriteres.ButtonStyle = Krypton.Toolkit.ButtonStyle.Alternate
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.Padding = New System.Windows.Forms.Padding(20, 2, 20, 2)
        Me.colBtnCriteres.DefaultCellStyle = DataGridViewCellStyle23
        Me.colBtnCriteres.HeaderText = "Maj. critères"
        Me.colBtnCriteres.Name = "colBtnCriteres"
        Me.colBtnCriteres.ReadOnly = True
        Me.colBtnCriteres.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colBtnCriteres.Text = "Voir"
        Me.colBtnCriteres.Width = 80
        '
        'dBindListeManifestations
        '
        Me.dBindListeManifestations.DataSource = GetType(Lordaren.Elevage.Objets.ManifElevage.Evenement)
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonGroup1.Location = New System.Drawing.Point(1, 9)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ctlAnnee)
        Me.KryptonGroup1.Panel.Controls.Add(Me.Btn_Fermer)
        Me.KryptonGroup1.Size = New System.Drawing.Size(643, 62)
        Me.KryptonGroup1.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup1.StateCommon.Border.Rounding = 7.0!
        Me.KryptonGroup1.TabIndex = 3
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = Krypton.Toolkit.LabelStyle.TitleControl
        Me.KryptonLabel1.Location = New System.Drawing.Point(3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(175, 24)
        Me.KryptonLabel1.TabIndex = 8
        Me.KryptonLabel1.Values.Text = "Sélection de l'année"
        '
        'KryptonGroup2
        '
        Me.KryptonGroup2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonGroup2.Location = New System.Drawing.Point(1, 78)
        Me.KryptonGroup2.Name = "KryptonGroup2"
        '
        'KryptonGroup2.Panel
        '
        Me.KryptonGroup2.Panel.Controls.Add(Me.txtDtManifestation)
        Me.KryptonGroup2.Panel.Controls.Add(Me.btnNewManif)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup2.Panel.Controls.Add(Me.btnEffacerManif)
        Me.KryptonGroup2.Panel.Controls.Add(Me.dGridManifestations)
        Me.KryptonGroup2.Panel.Controls.Add(Me.btnSupprManif)
        Me.KryptonGroup2.Panel.Controls.Add(Me.txtNomManifestation)
        Me.KryptonGroup2.Panel.Controls.Add(Me.btnModifManif)
        Me.KryptonGroup2.Panel.Controls.Add(Me.btnAddManif)
        Me.KryptonGroup2.Size = New System.Drawing.Size(643, 242)
        Me.KryptonGroup2.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup2.StateCommon.Border.Rounding = 7.0!
        Me.KryptonGroup2.TabIndex = 4
        '
        'txtDtManifestation
        '
        Me.txtDtManifestation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDtManifestation.Checked = False
        Me.txtDtManifestation.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindMajManifestation, "DateManifestation", True))
        Me.txtDtManifestation.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDtManifestation.Location = New System.Drawing.Point(36, 208)
        Me.txtDtManifestation.Name = "txtDtManifestation"
        Me.txtDtManifestation.Size = New System.Drawing.Size(85, 18)
        Me.txtDtManifestation.TabIndex = 10
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = Krypton.Toolkit.LabelStyle.TitleControl
        Me.KryptonLabel2.Location = New System.Drawing.Point(3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(208, 24)
        Me.KryptonLabel2.TabIndex = 9
        Me.KryptonLabel2.Values.Text = "Liste des manifestations"
        '
        'MajEvenement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(646, 348)
        Me.Controls.Add(Me.KryptonGroup2)
        Me.Controls.Add(Me.KryptonGroup1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MajEvenement"
        Me.ShowStatusStrip = True
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Concours - Gestion des manifestations"
        Me.Controls.SetChildIndex(Me.KryptonGroup1, 0)
        Me.Controls.SetChildIndex(Me.KryptonGroup2, 0)
        CType(Me.ctlAnnee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dBindMajManifestation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dGridManifestations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dBindListeManifestations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup2.Panel.ResumeLayout(False)
        Me.KryptonGroup2.Panel.PerformLayout()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Fermer As Krypton.Toolkit.KryptonButton
    Friend WithEvents dBindMajManifestation As System.Windows.Forms.BindingSource
    Friend WithEvents dBindListeManifestations As System.Windows.Forms.BindingSource
    Friend WithEvents dGridManifestations As GallaTor.Winforms.KryptonToolkit.Controls.DataGridView
    Friend WithEvents txtNomManifestation As Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btnNewManif As Krypton.Toolkit.KryptonButton
    Friend WithEvents btnEffacerManif As Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSupprManif As Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModifManif As Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAddManif As Krypton.Toolkit.KryptonButton
    Friend WithEvents ctlAnnee As GallaTor.Winforms.KryptonToolkit.Controls.AnneeSelector
    Friend WithEvents KryptonGroup1 As Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonGroup2 As Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel1 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDtManifestation As GallaTor.Winforms.KryptonToolkit.Controls.DateSelector
    Friend WithEvents colDate As DataGridViewTextBoxColumn
    Friend WithEvents colNom As DataGridViewTextBoxColumn
    Friend WithEvents NombreCriteres As DataGridViewTextBoxColumn
    Friend WithEvents colBtnCriteres As GallaTor.Winforms.KryptonToolkit.Controls.DataGridViewEnhancedButtonColumn
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MajCriteres : Inherits GallaTor.Winforms.KryptonToolkit.Forms.BaseForm

    'Interface graphique écrasée par le concepteur de win form
    'ATTENTION, toujours maquetter cette interface avec le concepteur (winform designer) et pas dans le fichier de code source.
    'NE PAS UTILISER  L'EDITEUR DE CODE POUR LUI FAIRE DES MODIFICATIONS

    'Application de la propriété System.ComponentModel.Component par la méthode Dispose() 
    'pour nettoyer la liste des composants.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MajCriteres))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Btn_Fermer = New Krypton.Toolkit.KryptonButton()
        Me.btnNewCritere = New Krypton.Toolkit.KryptonButton()
        Me.btnEffacerCritere = New Krypton.Toolkit.KryptonButton()
        Me.btnSupprCritere = New Krypton.Toolkit.KryptonButton()
        Me.btnModifCritere = New Krypton.Toolkit.KryptonButton()
        Me.btnAddCritere = New Krypton.Toolkit.KryptonButton()
        Me.dGridCriteres = New GallaTor.Winforms.KryptonToolkit.Controls.DataGridView()
        Me.colCodeRace = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLibelleCategorie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLibelleNumeroLactation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLibelleAgeMinimum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLibelleAgeMaximum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLibelleLaitMinimum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLibelleLaitMeilleurControleMinimum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLibelleTbMinimum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLibelleTaMinimum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLibelleAgePremierVelageMinimum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLibelleAgePremierVelageMaximum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dBindListeCriteres = New System.Windows.Forms.BindingSource(Me.components)
        Me.dBindManifestation = New System.Windows.Forms.BindingSource(Me.components)
        Me.KryptonGroup1 = New Krypton.Toolkit.KryptonGroup()
        Me.lblTitre = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroup2 = New Krypton.Toolkit.KryptonGroup()
        Me.txtLaitMcMinimum = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox()
        Me.dBindMajCritere = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtAgePremierVelageMaximum = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox()
        Me.txtAgePremierVelageMinimum = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox()
        Me.txtCommentaire = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox()
        Me.lblIdCrit = New Krypton.Toolkit.KryptonLabel()
        Me.txtTpMinimum = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox()
        Me.txtTbMinimum = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox()
        Me.txtLaitMinimum = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox()
        Me.cmbRace = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox()
        Me.cmbCategorie = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox()
        Me.lblInfo2 = New Krypton.Toolkit.KryptonLabel()
        Me.lblInfo1 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New Krypton.Toolkit.KryptonLabel()
        Me.txtNumLactation = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox()
        Me.txtAgeMaximum = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox()
        Me.txtAgeMinimum = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox()
        Me.KryptonLabel2 = New Krypton.Toolkit.KryptonLabel()
        CType(Me.dGridCriteres, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dBindListeCriteres, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dBindManifestation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup2.Panel.SuspendLayout()
        CType(Me.txtLaitMcMinimum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dBindMajCritere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAgePremierVelageMaximum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAgePremierVelageMinimum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCommentaire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTpMinimum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTbMinimum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLaitMinimum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCategorie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumLactation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAgeMaximum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAgeMinimum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn_Fermer
        '
        Me.Btn_Fermer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Fermer.Location = New System.Drawing.Point(609, 7)
        Me.Btn_Fermer.Name = "Btn_Fermer"
        Me.Btn_Fermer.Size = New System.Drawing.Size(69, 26)
        Me.Btn_Fermer.TabIndex = 1
        Me.Btn_Fermer.Values.DropDownArrowColor = System.Nullable(Of System.Drawing.Color).op_Explicit(CType(System.Drawing.Color.Empty, System.Drawing.Color))
        Me.Btn_Fermer.Values.Image = CType(resources.GetObject("Btn_Fermer.Values.Image"), System.Drawing.Image)
        Me.Btn_Fermer.Values.Text = "Fermer"
        '
        'btnNewCritere
        '
        Me.btnNewCritere.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNewCritere.Location = New System.Drawing.Point(6, 403)
        Me.btnNewCritere.Name = "btnNewCritere"
        Me.btnNewCritere.Size = New System.Drawing.Size(24, 26)
        Me.btnNewCritere.TabIndex = 17
        Me.btnNewCritere.Values.DropDownArrowColor = System.Nullable(Of System.Drawing.Color).op_Explicit(CType(System.Drawing.Color.Empty, System.Drawing.Color))
        Me.btnNewCritere.Values.Image = CType(resources.GetObject("btnNewCritere.Values.Image"), System.Drawing.Image)
        Me.btnNewCritere.Values.Text = ""
        '
        'btnEffacerCritere
        '
        Me.btnEffacerCritere.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEffacerCritere.Enabled = False
        Me.btnEffacerCritere.Location = New System.Drawing.Point(650, 403)
        Me.btnEffacerCritere.Name = "btnEffacerCritere"
        Me.btnEffacerCritere.Size = New System.Drawing.Size(24, 26)
        Me.btnEffacerCritere.TabIndex = 21
        Me.btnEffacerCritere.Values.DropDownArrowColor = System.Nullable(Of System.Drawing.Color).op_Explicit(CType(System.Drawing.Color.Empty, System.Drawing.Color))
        Me.btnEffacerCritere.Values.Image = CType(resources.GetObject("btnEffacerCritere.Values.Image"), System.Drawing.Image)
        Me.btnEffacerCritere.Values.Text = ""
        '
        'btnSupprCritere
        '
        Me.btnSupprCritere.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSupprCritere.Enabled = False
        Me.btnSupprCritere.Location = New System.Drawing.Point(619, 403)
        Me.btnSupprCritere.Name = "btnSupprCritere"
        Me.btnSupprCritere.Size = New System.Drawing.Size(24, 26)
        Me.btnSupprCritere.TabIndex = 20
        Me.btnSupprCritere.Values.DropDownArrowColor = System.Nullable(Of System.Drawing.Color).op_Explicit(CType(System.Drawing.Color.Empty, System.Drawing.Color))
        Me.btnSupprCritere.Values.Image = CType(resources.GetObject("btnSupprCritere.Values.Image"), System.Drawing.Image)
        Me.btnSupprCritere.Values.Text = ""
        '
        'btnModifCritere
        '
        Me.btnModifCritere.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnModifCritere.Enabled = False
        Me.btnModifCritere.Location = New System.Drawing.Point(588, 403)
        Me.btnModifCritere.Name = "btnModifCritere"
        Me.btnModifCritere.Size = New System.Drawing.Size(24, 26)
        Me.btnModifCritere.TabIndex = 19
        Me.btnModifCritere.Values.DropDownArrowColor = System.Nullable(Of System.Drawing.Color).op_Explicit(CType(System.Drawing.Color.Empty, System.Drawing.Color))
        Me.btnModifCritere.Values.Image = CType(resources.GetObject("btnModifCritere.Values.Image"), System.Drawing.Image)
        Me.btnModifCritere.Values.Text = ""
        '
        'btnAddCritere
        '
        Me.btnAddCritere.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddCritere.Enabled = False
        Me.btnAddCritere.Location = New System.Drawing.Point(557, 403)
        Me.btnAddCritere.Name = "btnAddCritere"
        Me.btnAddCritere.Size = New System.Drawing.Size(24, 26)
        Me.btnAddCritere.TabIndex = 18
        Me.btnAddCritere.Values.DropDownArrowColor = System.Nullable(Of System.Drawing.Color).op_Explicit(CType(System.Drawing.Color.Empty, System.Drawing.Color))
        Me.btnAddCritere.Values.Image = CType(resources.GetObject("btnAddCritere.Values.Image"), System.Drawing.Image)
        Me.btnAddCritere.Values.Text = ""
        '
        'dGridCriteres
        '
        Me.dGridCriteres.AllowUserToAddRows = False
        Me.dGridCriteres.AllowUserToDeleteRows = False
        Me.dGridCriteres.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(198, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.dGridCriteres.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dGridCriteres.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dGridCriteres.AutoGenerateColumns = False
        Me.dGridCriteres.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dGridCriteres.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCodeRace, Me.colLibelleCategorie, Me.colLibelleNumeroLactation, Me.colLibelleAgeMinimum, Me.colLibelleAgeMaximum, Me.colLibelleLaitMinimum, Me.colLibelleLaitMeilleurControleMinimum, Me.colLibelleTbMinimum, Me.colLibelleTaMinimum, Me.colLibelleAgePremierVelageMinimum, Me.colLibelleAgePremierVelageMaximum})
        Me.dGridCriteres.DataSource = Me.dBindListeCriteres
        Me.dGridCriteres.DisableContextMenu = False
        Me.dGridCriteres.DisableTopLeftMenu = False
        Me.dGridCriteres.Location = New System.Drawing.Point(6, 33)
        Me.dGridCriteres.Name = "dGridCriteres"
        Me.dGridCriteres.ReadOnly = True
        Me.dGridCriteres.RowHeadersWidth = 20
        Me.dGridCriteres.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dGridCriteres.Size = New System.Drawing.Size(668, 167)
        Me.dGridCriteres.TabIndex = 0
        '
        'colCodeRace
        '
        Me.colCodeRace.DataPropertyName = "RaceLibelle"
        Me.colCodeRace.HeaderText = "Race"
        Me.colCodeRace.Name = "colCodeRace"
        Me.colCodeRace.ReadOnly = True
        '
        'colLibelleCategorie
        '
        Me.colLibelleCategorie.DataPropertyName = "LibelleCategorie"
        Me.colLibelleCategorie.HeaderText = "Catégorie"
        Me.colLibelleCategorie.Name = "colLibelleCategorie"
        Me.colLibelleCategorie.ReadOnly = True
        '
        'colLibelleNumeroLactation
        '
        Me.colLibelleNumeroLactation.DataPropertyName = "LibelleNumeroLactation"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colLibelleNumeroLactation.DefaultCellStyle = DataGridViewCellStyle2
        Me.colLibelleNumeroLactation.HeaderText = "N° Lact."
        Me.colLibelleNumeroLactation.Name = "colLibelleNumeroLactation"
        Me.colLibelleNumeroLactation.ReadOnly = True
        '
        'colLibelleAgeMinimum
        '
        Me.colLibelleAgeMinimum.DataPropertyName = "LibelleAgeMinimum"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colLibelleAgeMinimum.DefaultCellStyle = DataGridViewCellStyle15
        Me.colLibelleAgeMinimum.HeaderText = "Age min."
        Me.colLibelleAgeMinimum.Name = "colLibelleAgeMinimum"
        Me.colLibelleAgeMinimum.ReadOnly = True
        '
        'colLibelleAgeMaximum
        '
        Me.colLibelleAgeMaximum.DataPropertyName = "LibelleAgeMaximum"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colLibelleAgeMaximum.DefaultCellStyle = DataGridViewCellStyle16
        Me.colLibelleAgeMaximum.HeaderText = "Age max."
        Me.colLibelleAgeMaximum.Name = "colLibelleAgeMaximum"
        Me.colLibelleAgeMaximum.ReadOnly = True
        '
        'colLibelleLaitMinimum
        '
        Me.colLibelleLaitMinimum.DataPropertyName = "LibelleLaitMinimum"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colLibelleLaitMinimum.DefaultCellStyle = DataGridViewCellStyle17
        Me.colLibelleLaitMinimum.HeaderText = "Lait min."
        Me.colLibelleLaitMinimum.Name = "colLibelleLaitMinimum"
        Me.colLibelleLaitMinimum.ReadOnly = True
        '
        'colLibelleLaitMeilleurControleMinimum
        '
        Me.colLibelleLaitMeilleurControleMinimum.DataPropertyName = "LibelleLaitMeilleurControleMinimum"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colLibelleLaitMeilleurControleMinimum.DefaultCellStyle = DataGridViewCellStyle18
        Me.colLibelleLaitMeilleurControleMinimum.HeaderText = "Lait MC min."
        Me.colLibelleLaitMeilleurControleMinimum.Name = "colLibelleLaitMeilleurControleMinimum"
        Me.colLibelleLaitMeilleurControleMinimum.ReadOnly = True
        '
        'colLibelleTbMinimum
        '
        Me.colLibelleTbMinimum.DataPropertyName = "LibelleTbMinimum"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colLibelleTbMinimum.DefaultCellStyle = DataGridViewCellStyle19
        Me.colLibelleTbMinimum.HeaderText = "TB min."
        Me.colLibelleTbMinimum.Name = "colLibelleTbMinimum"
        Me.colLibelleTbMinimum.ReadOnly = True
        '
        'colLibelleTaMinimum
        '
        Me.colLibelleTaMinimum.DataPropertyName = "LibelleTaMinimum"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colLibelleTaMinimum.DefaultCellStyle = DataGridViewCellStyle20
        Me.colLibelleTaMinimum.HeaderText = "TA min."
        Me.colLibelleTaMinimum.Name = "colLibelleTaMinimum"
        Me.colLibelleTaMinimum.ReadOnly = True
        '
        'colLibelleAgePremierVelageMinimum
        '
        Me.colLibelleAgePremierVelageMinimum.DataPropertyName = "LibelleAgePremierVelageMinimum"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colLibelleAgePremierVelageMinimum.DefaultCellStyle = DataGridViewCellStyle21
        Me.colLibelleAgePremierVelageMinimum.HeaderText = "Age 1er vêl. min."
        Me.colLibelleAgePremierVelageMinimum.Name = "colLibelleAgePremierVelageMinimum"
        Me.colLibelleAgePremierVelageMinimum.ReadOnly = True
        '
        'colLibelleAgePremierVelageMaximum
        '
        Me.colLibelleAgePremierVelageMaximum.DataPropertyName = "LibelleAgePremierVelageMaximum"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colLibelleAgePremierVelageMaximum.DefaultCellStyle = DataGridViewCellStyle22
        Me.colLibelleAgePremierVelageMaximum.HeaderText = "Age 1er vêl. max."
        Me.colLibelleAgePremierVelageMaximum.Name = "colLibelleAgePremierVelageMaximum"
        Me.colLibelleAgePremierVelageMaximum.ReadOnly = True
        '
        'dBindListeCriteres
        '
        Me.dBindListeCriteres.DataMember = "Criteres"
        Me.dBindListeCriteres.DataSource = Me.dBindManifestation
        '
        'dBindManifestation
        '
        Me.dBindManifestation.DataSource = GetType(Lordaren.Elevage.Objets.ManifElevage.Evenement)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblTitre)
        Me.KryptonGroup1.Panel.Controls.Add(Me.Btn_Fermer)
        Me.KryptonGroup1.Size = New System.Drawing.Size(691, 45)
        Me.KryptonGroup1.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup1.StateCommon.Border.Rounding = 7.0!
        Me.KryptonGroup1.TabIndex = 0
        '
        'lblTitre
        '
        Me.lblTitre.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindManifestation, "Titre", True))
        Me.lblTitre.LabelStyle = Krypton.Toolkit.LabelStyle.BoldMediumTextPanel
        Me.lblTitre.Location = New System.Drawing.Point(3, 7)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(206, 24)
        Me.lblTitre.TabIndex = 0
        Me.lblTitre.Values.Text = "Titre de la manifestation"
        '
        'KryptonGroup2
        '
        Me.KryptonGroup2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonGroup2.Location = New System.Drawing.Point(1, 60)
        Me.KryptonGroup2.Name = "KryptonGroup2"
        '
        'KryptonGroup2.Panel
        '
        Me.KryptonGroup2.Panel.Controls.Add(Me.txtLaitMcMinimum)
        Me.KryptonGroup2.Panel.Controls.Add(Me.txtAgePremierVelageMaximum)
        Me.KryptonGroup2.Panel.Controls.Add(Me.txtAgePremierVelageMinimum)
        Me.KryptonGroup2.Panel.Controls.Add(Me.txtCommentaire)
        Me.KryptonGroup2.Panel.Controls.Add(Me.lblIdCrit)
        Me.KryptonGroup2.Panel.Controls.Add(Me.txtTpMinimum)
        Me.KryptonGroup2.Panel.Controls.Add(Me.txtTbMinimum)
        Me.KryptonGroup2.Panel.Controls.Add(Me.txtLaitMinimum)
        Me.KryptonGroup2.Panel.Controls.Add(Me.cmbRace)
        Me.KryptonGroup2.Panel.Controls.Add(Me.cmbCategorie)
        Me.KryptonGroup2.Panel.Controls.Add(Me.lblInfo2)
        Me.KryptonGroup2.Panel.Controls.Add(Me.lblInfo1)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup2.Panel.Controls.Add(Me.txtNumLactation)
        Me.KryptonGroup2.Panel.Controls.Add(Me.txtAgeMaximum)
        Me.KryptonGroup2.Panel.Controls.Add(Me.txtAgeMinimum)
        Me.KryptonGroup2.Panel.Controls.Add(Me.btnNewCritere)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup2.Panel.Controls.Add(Me.btnEffacerCritere)
        Me.KryptonGroup2.Panel.Controls.Add(Me.dGridCriteres)
        Me.KryptonGroup2.Panel.Controls.Add(Me.btnSupprCritere)
        Me.KryptonGroup2.Panel.Controls.Add(Me.btnModifCritere)
        Me.KryptonGroup2.Panel.Controls.Add(Me.btnAddCritere)
        Me.KryptonGroup2.Size = New System.Drawing.Size(691, 440)
        Me.KryptonGroup2.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup2.StateCommon.Border.Rounding = 7.0!
        Me.KryptonGroup2.TabIndex = 0
        '
        'txtLaitMcMinimum
        '
        Me.txtLaitMcMinimum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtLaitMcMinimum.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Standard
        Me.txtLaitMcMinimum.ContentBackColor = System.Drawing.Color.Empty
        Me.txtLaitMcMinimum.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindMajCritere, "LaitMeilleurControleMinimum", True))
        Me.txtLaitMcMinimum.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtLaitMcMinimum.ErrorTextColor = System.Drawing.Color.Red
        Me.txtLaitMcMinimum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLaitMcMinimum.LabelText = "Lait MC min. (Kg)"
        Me.txtLaitMcMinimum.Location = New System.Drawing.Point(319, 332)
        Me.txtLaitMcMinimum.Margin = New System.Windows.Forms.Padding(0)
        Me.txtLaitMcMinimum.MaximumDecimales = 1
        Me.txtLaitMcMinimum.MaximumValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtLaitMcMinimum.MaxLength = 4
        Me.txtLaitMcMinimum.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtLaitMcMinimum.Name = "txtLaitMcMinimum"
        Me.txtLaitMcMinimum.Size = New System.Drawing.Size(147, 20)
        Me.txtLaitMcMinimum.TabIndex = 13
        Me.txtLaitMcMinimum.TextColor = System.Drawing.Color.Empty
        Me.txtLaitMcMinimum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'dBindMajCritere
        '
        Me.dBindMajCritere.DataSource = GetType(Lordaren.Elevage.Objets.ManifElevage.CritereParticipation)
        '
        'txtAgePremierVelageMaximum
        '
        Me.txtAgePremierVelageMaximum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAgePremierVelageMaximum.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Standard
        Me.txtAgePremierVelageMaximum.ContentBackColor = System.Drawing.Color.Empty
        Me.txtAgePremierVelageMaximum.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindMajCritere, "AgePremierVelageMaximum", True))
        Me.txtAgePremierVelageMaximum.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtAgePremierVelageMaximum.ErrorTextColor = System.Drawing.Color.Red
        Me.txtAgePremierVelageMaximum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgePremierVelageMaximum.LabelText = "Age1er vêlage max. (mois)"
        Me.txtAgePremierVelageMaximum.Location = New System.Drawing.Point(488, 332)
        Me.txtAgePremierVelageMaximum.Margin = New System.Windows.Forms.Padding(0)
        Me.txtAgePremierVelageMaximum.MaximumValue = New Decimal(New Integer() {300, 0, 0, 0})
        Me.txtAgePremierVelageMaximum.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtAgePremierVelageMaximum.Name = "txtAgePremierVelageMaximum"
        Me.txtAgePremierVelageMaximum.Size = New System.Drawing.Size(185, 20)
        Me.txtAgePremierVelageMaximum.TabIndex = 15
        Me.txtAgePremierVelageMaximum.TextColor = System.Drawing.Color.Empty
        Me.txtAgePremierVelageMaximum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtAgePremierVelageMinimum
        '
        Me.txtAgePremierVelageMinimum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAgePremierVelageMinimum.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Standard
        Me.txtAgePremierVelageMinimum.ContentBackColor = System.Drawing.Color.Empty
        Me.txtAgePremierVelageMinimum.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindMajCritere, "AgePremierVelageMinimum", True))
        Me.txtAgePremierVelageMinimum.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtAgePremierVelageMinimum.ErrorTextColor = System.Drawing.Color.Red
        Me.txtAgePremierVelageMinimum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgePremierVelageMinimum.LabelText = "Age 1er vêlage min. (mois)"
        Me.txtAgePremierVelageMinimum.Location = New System.Drawing.Point(488, 307)
        Me.txtAgePremierVelageMinimum.Margin = New System.Windows.Forms.Padding(0)
        Me.txtAgePremierVelageMinimum.MaximumValue = New Decimal(New Integer() {300, 0, 0, 0})
        Me.txtAgePremierVelageMinimum.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtAgePremierVelageMinimum.Name = "txtAgePremierVelageMinimum"
        Me.txtAgePremierVelageMinimum.Size = New System.Drawing.Size(185, 20)
        Me.txtAgePremierVelageMinimum.TabIndex = 14
        Me.txtAgePremierVelageMinimum.TextColor = System.Drawing.Color.Empty
        Me.txtAgePremierVelageMinimum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtCommentaire
        '
        Me.txtCommentaire.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCommentaire.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Standard
        Me.txtCommentaire.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindMajCritere, "Commentaire", True))
        Me.txtCommentaire.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommentaire.LabelText = "Commentaire"
        Me.txtCommentaire.Location = New System.Drawing.Point(20, 357)
        Me.txtCommentaire.MaxLength = 250
        Me.txtCommentaire.Multiline = True
        Me.txtCommentaire.Name = "txtCommentaire"
        Me.txtCommentaire.Size = New System.Drawing.Size(654, 40)
        Me.txtCommentaire.TabIndex = 16
        Me.txtCommentaire.TextBackColor = System.Drawing.Color.Empty
        '
        'lblIdCrit
        '
        Me.lblIdCrit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblIdCrit.Location = New System.Drawing.Point(629, 214)
        Me.lblIdCrit.Name = "lblIdCrit"
        Me.lblIdCrit.Size = New System.Drawing.Size(45, 16)
        Me.lblIdCrit.TabIndex = 2
        Me.lblIdCrit.Values.Text = "ID : {0}"
        '
        'txtTpMinimum
        '
        Me.txtTpMinimum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTpMinimum.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Standard
        Me.txtTpMinimum.ContentBackColor = System.Drawing.Color.Empty
        Me.txtTpMinimum.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindMajCritere, "TaMinimum", True))
        Me.txtTpMinimum.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtTpMinimum.ErrorTextColor = System.Drawing.Color.Red
        Me.txtTpMinimum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTpMinimum.LabelText = "TA min."
        Me.txtTpMinimum.Location = New System.Drawing.Point(208, 332)
        Me.txtTpMinimum.Margin = New System.Windows.Forms.Padding(0)
        Me.txtTpMinimum.MaximumDecimales = 1
        Me.txtTpMinimum.MaximumValue = New Decimal(New Integer() {50, 0, 0, 0})
        Me.txtTpMinimum.MaxLength = 4
        Me.txtTpMinimum.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTpMinimum.Name = "txtTpMinimum"
        Me.txtTpMinimum.Size = New System.Drawing.Size(92, 20)
        Me.txtTpMinimum.TabIndex = 11
        Me.txtTpMinimum.TextColor = System.Drawing.Color.Empty
        Me.txtTpMinimum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtTbMinimum
        '
        Me.txtTbMinimum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTbMinimum.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Standard
        Me.txtTbMinimum.ContentBackColor = System.Drawing.Color.Empty
        Me.txtTbMinimum.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindMajCritere, "TbMinimum", True))
        Me.txtTbMinimum.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtTbMinimum.ErrorTextColor = System.Drawing.Color.Red
        Me.txtTbMinimum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTbMinimum.LabelText = "TB min."
        Me.txtTbMinimum.Location = New System.Drawing.Point(208, 307)
        Me.txtTbMinimum.Margin = New System.Windows.Forms.Padding(0)
        Me.txtTbMinimum.MaximumDecimales = 1
        Me.txtTbMinimum.MaximumValue = New Decimal(New Integer() {50, 0, 0, 0})
        Me.txtTbMinimum.MaxLength = 4
        Me.txtTbMinimum.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTbMinimum.Name = "txtTbMinimum"
        Me.txtTbMinimum.Size = New System.Drawing.Size(91, 20)
        Me.txtTbMinimum.TabIndex = 10
        Me.txtTbMinimum.TextColor = System.Drawing.Color.Empty
        Me.txtTbMinimum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtLaitMinimum
        '
        Me.txtLaitMinimum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtLaitMinimum.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Standard
        Me.txtLaitMinimum.ContentBackColor = System.Drawing.Color.Empty
        Me.txtLaitMinimum.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindMajCritere, "LaitMinimum", True))
        Me.txtLaitMinimum.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtLaitMinimum.ErrorTextColor = System.Drawing.Color.Red
        Me.txtLaitMinimum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLaitMinimum.LabelText = "Lait min. (Kg)"
        Me.txtLaitMinimum.Location = New System.Drawing.Point(319, 307)
        Me.txtLaitMinimum.Margin = New System.Windows.Forms.Padding(0)
        Me.txtLaitMinimum.MaximumValue = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.txtLaitMinimum.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtLaitMinimum.Name = "txtLaitMinimum"
        Me.txtLaitMinimum.Size = New System.Drawing.Size(147, 20)
        Me.txtLaitMinimum.TabIndex = 12
        Me.txtLaitMinimum.TextColor = System.Drawing.Color.Empty
        Me.txtLaitMinimum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'cmbRace
        '
        Me.cmbRace.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbRace.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Standard
        Me.cmbRace.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.dBindMajCritere, "CodeRace", True))
        Me.cmbRace.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRace.Location = New System.Drawing.Point(43, 261)
        Me.cmbRace.Name = "cmbRace"
        Me.cmbRace.Size = New System.Drawing.Size(230, 19)
        Me.cmbRace.TabIndex = 4
        Me.cmbRace.Titre = "Race"
        '
        'cmbCategorie
        '
        Me.cmbCategorie.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCategorie.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Standard
        Me.cmbCategorie.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.dBindMajCritere, "CodeCategorie", True))
        Me.cmbCategorie.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategorie.Location = New System.Drawing.Point(279, 261)
        Me.cmbCategorie.Name = "cmbCategorie"
        Me.cmbCategorie.Size = New System.Drawing.Size(283, 19)
        Me.cmbCategorie.TabIndex = 5
        Me.cmbCategorie.Titre = "Catégorie"
        '
        'lblInfo2
        '
        Me.lblInfo2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblInfo2.Location = New System.Drawing.Point(20, 285)
        Me.lblInfo2.Name = "lblInfo2"
        Me.lblInfo2.Size = New System.Drawing.Size(229, 16)
        Me.lblInfo2.TabIndex = 7
        Me.lblInfo2.Values.Text = "Conditions à respecter (vide = pas de test) :"
        '
        'lblInfo1
        '
        Me.lblInfo1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblInfo1.Location = New System.Drawing.Point(20, 236)
        Me.lblInfo1.Name = "lblInfo1"
        Me.lblInfo1.Size = New System.Drawing.Size(527, 16)
        Me.lblInfo1.TabIndex = 3
        Me.lblInfo1.Values.Text = "Groupe d'animaux sur lesquels les conditions ci-dessous s'appliquent (vide ou typ" & _
    "e générique = Tous) :"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KryptonLabel1.LabelStyle = Krypton.Toolkit.LabelStyle.BoldMediumTextPanel
        Me.KryptonLabel1.Location = New System.Drawing.Point(3, 206)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(195, 24)
        Me.KryptonLabel1.TabIndex = 1
        Me.KryptonLabel1.Values.Text = "Mise à jour d'un critère"
        '
        'txtNumLactation
        '
        Me.txtNumLactation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNumLactation.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Standard
        Me.txtNumLactation.ContentBackColor = System.Drawing.Color.Empty
        Me.txtNumLactation.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindMajCritere, "NumeroLactation", True))
        Me.txtNumLactation.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtNumLactation.ErrorTextColor = System.Drawing.Color.Red
        Me.txtNumLactation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumLactation.LabelText = "n° lactation"
        Me.txtNumLactation.Location = New System.Drawing.Point(568, 260)
        Me.txtNumLactation.Margin = New System.Windows.Forms.Padding(0)
        Me.txtNumLactation.MaximumValue = New Decimal(New Integer() {20, 0, 0, 0})
        Me.txtNumLactation.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtNumLactation.Name = "txtNumLactation"
        Me.txtNumLactation.Size = New System.Drawing.Size(106, 20)
        Me.txtNumLactation.TabIndex = 6
        Me.txtNumLactation.TextColor = System.Drawing.Color.Empty
        Me.txtNumLactation.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtAgeMaximum
        '
        Me.txtAgeMaximum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAgeMaximum.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Standard
        Me.txtAgeMaximum.ContentBackColor = System.Drawing.Color.Empty
        Me.txtAgeMaximum.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindMajCritere, "AgeMaximum", True))
        Me.txtAgeMaximum.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtAgeMaximum.ErrorTextColor = System.Drawing.Color.Red
        Me.txtAgeMaximum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgeMaximum.LabelText = "Age max. (mois)"
        Me.txtAgeMaximum.Location = New System.Drawing.Point(43, 332)
        Me.txtAgeMaximum.Margin = New System.Windows.Forms.Padding(0)
        Me.txtAgeMaximum.MaximumValue = New Decimal(New Integer() {300, 0, 0, 0})
        Me.txtAgeMaximum.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtAgeMaximum.Name = "txtAgeMaximum"
        Me.txtAgeMaximum.Size = New System.Drawing.Size(147, 20)
        Me.txtAgeMaximum.TabIndex = 9
        Me.txtAgeMaximum.TextColor = System.Drawing.Color.Empty
        Me.txtAgeMaximum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtAgeMinimum
        '
        Me.txtAgeMinimum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAgeMinimum.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Standard
        Me.txtAgeMinimum.ContentBackColor = System.Drawing.Color.Empty
        Me.txtAgeMinimum.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindMajCritere, "AgeMinimum", True))
        Me.txtAgeMinimum.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtAgeMinimum.ErrorTextColor = System.Drawing.Color.Red
        Me.txtAgeMinimum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgeMinimum.LabelText = "Age min. (mois)"
        Me.txtAgeMinimum.Location = New System.Drawing.Point(43, 307)
        Me.txtAgeMinimum.Margin = New System.Windows.Forms.Padding(0)
        Me.txtAgeMinimum.MaximumValue = New Decimal(New Integer() {300, 0, 0, 0})
        Me.txtAgeMinimum.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtAgeMinimum.Name = "txtAgeMinimum"
        Me.txtAgeMinimum.Size = New System.Drawing.Size(147, 20)
        Me.txtAgeMinimum.TabIndex = 8
        Me.txtAgeMinimum.TextColor = System.Drawing.Color.Empty
        Me.txtAgeMinimum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = Krypton.Toolkit.LabelStyle.BoldMediumTextPanel
        Me.KryptonLabel2.Location = New System.Drawing.Point(3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(279, 24)
        Me.KryptonLabel2.TabIndex = 0
        Me.KryptonLabel2.Values.Text = "Liste des critères de participation"
        '
        'MajCriteres
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(694, 528)
        Me.Controls.Add(Me.KryptonGroup2)
        Me.Controls.Add(Me.KryptonGroup1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MajCriteres"
        Me.ShowStatusStrip = True
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Concours - Gestion des critères de participation"
        Me.Controls.SetChildIndex(Me.KryptonGroup1, 0)
        Me.Controls.SetChildIndex(Me.KryptonGroup2, 0)
        CType(Me.dGridCriteres, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dBindListeCriteres, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dBindManifestation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup2.Panel.ResumeLayout(False)
        Me.KryptonGroup2.Panel.PerformLayout()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLaitMcMinimum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dBindMajCritere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAgePremierVelageMaximum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAgePremierVelageMinimum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCommentaire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTpMinimum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTbMinimum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLaitMinimum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCategorie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumLactation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAgeMaximum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAgeMinimum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Btn_Fermer As Krypton.Toolkit.KryptonButton
    Friend WithEvents dBindManifestation As BindingSource
    Friend WithEvents dGridCriteres As GallaTor.Winforms.KryptonToolkit.Controls.DataGridView
    Friend WithEvents btnNewCritere As Krypton.Toolkit.KryptonButton
    Friend WithEvents btnEffacerCritere As Krypton.Toolkit.KryptonButton
    Friend WithEvents btnSupprCritere As Krypton.Toolkit.KryptonButton
    Friend WithEvents btnModifCritere As Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAddCritere As Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonGroup1 As Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonGroup2 As Krypton.Toolkit.KryptonGroup
    Friend WithEvents lblTitre As Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents dBindMajCritere As BindingSource
    Friend WithEvents txtNumLactation As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
    Friend WithEvents txtAgeMaximum As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
    Friend WithEvents txtAgeMinimum As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
    Friend WithEvents KryptonLabel1 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblInfo2 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblInfo1 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbCategorie As GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox
    Friend WithEvents txtTpMinimum As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
    Friend WithEvents txtTbMinimum As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
    Friend WithEvents txtLaitMinimum As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
    Friend WithEvents cmbRace As GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox
    Friend WithEvents lblIdCrit As Krypton.Toolkit.KryptonLabel
    Friend WithEvents dBindListeCriteres As BindingSource
    Friend WithEvents txtCommentaire As GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
    Friend WithEvents txtAgePremierVelageMaximum As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
    Friend WithEvents txtAgePremierVelageMinimum As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
    Friend WithEvents txtLaitMcMinimum As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
    Friend WithEvents colCodeRace As DataGridViewTextBoxColumn
    Friend WithEvents colLibelleCategorie As DataGridViewTextBoxColumn
    Friend WithEvents colLibelleNumeroLactation As DataGridViewTextBoxColumn
    Friend WithEvents colLibelleAgeMinimum As DataGridViewTextBoxColumn
    Friend WithEvents colLibelleAgeMaximum As DataGridViewTextBoxColumn
    Friend WithEvents colLibelleLaitMinimum As DataGridViewTextBoxColumn
    Friend WithEvents colLibelleLaitMeilleurControleMinimum As DataGridViewTextBoxColumn
    Friend WithEvents colLibelleTbMinimum As DataGridViewTextBoxColumn
    Friend WithEvents colLibelleTaMinimum As DataGridViewTextBoxColumn
    Friend WithEvents colLibelleAgePremierVelageMinimum As DataGridViewTextBoxColumn
    Friend WithEvents colLibelleAgePremierVelageMaximum As DataGridViewTextBoxColumn
End Class

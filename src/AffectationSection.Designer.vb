<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AffectationSection
    Inherits Global.GallaTor.Winforms.KryptonToolkit.Forms.BaseForm

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AffectationSection))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Btn_Fermer = New Krypton.Toolkit.KryptonButton()
        Me.ctlAnnee = New GallaTor.Winforms.KryptonToolkit.Controls.AnneeSelector()
        Me.DtPick_DateManifestation = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDateSelector()
        Me.dBindManifestation = New System.Windows.Forms.BindingSource(Me.components)
        Me.KryptonGroup1 = New Krypton.Toolkit.KryptonGroup()
        Me.btnAnnulerEnvoiCatalogue = New Krypton.Toolkit.KryptonButton()
        Me.btnEnvoyerCatalogue = New Krypton.Toolkit.KryptonButton()
        Me.dtPickDtEnvoiCatalogue = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDateSelector()
        Me.dBindRace = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmbRace = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox()
        Me.cmbManifestation = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox()
        Me.KryptonLabel1 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroup2 = New Krypton.Toolkit.KryptonGroup()
        Me.dGridDispo = New GallaTor.Winforms.KryptonToolkit.Controls.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSexeLibelleCourt1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dBindBovinsDispos = New System.Windows.Forms.BindingSource(Me.components)
        Me.KryptonLabel2 = New Krypton.Toolkit.KryptonLabel()
        Me.dBindBovinsAffectes = New System.Windows.Forms.BindingSource(Me.components)
        Me.KryptonGroup3 = New Krypton.Toolkit.KryptonGroup()
        Me.dGridAffecte = New GallaTor.Winforms.KryptonToolkit.Controls.DataGridView()
        Me.colNumeroOrdre2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNumeroBovinComplet2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAgeMois = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLibelleCategorieComplet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSexeLibelleCourt2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNomBovin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDateNaissance2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodeRaceSujet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNumeroTiersDetenteur = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NomComplet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtAgeMaxSection = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox()
        Me.dBindSection = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtLactMaxSection = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox()
        Me.txtAgeMinSection = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox()
        Me.txtLactMinSection = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox()
        Me.txtSexeSection = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox()
        Me.txtCategorieSection = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox()
        Me.cmbSection = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox()
        Me.Lbl_Tit_Sections = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonSplitContainer1 = New Krypton.Toolkit.KryptonSplitContainer()
        Me.KryptonSplitContainer2 = New Krypton.Toolkit.KryptonSplitContainer()
        Me.KryptonGroupBox1 = New Krypton.Toolkit.KryptonGroupBox()
        Me.btnRemoveAllSections = New Krypton.Toolkit.KryptonButton()
        Me.btnAffectationAuto = New Krypton.Toolkit.KryptonButton()
        Me.btnRenumeroter = New Krypton.Toolkit.KryptonButton()
        Me.btnRemoveAllSection = New Krypton.Toolkit.KryptonButton()
        Me.btnAddSection = New Krypton.Toolkit.KryptonButton()
        Me.btnAddAllSection = New Krypton.Toolkit.KryptonButton()
        Me.btnRemoveSection = New Krypton.Toolkit.KryptonButton()
        CType(Me.ctlAnnee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtPick_DateManifestation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dBindManifestation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        CType(Me.dtPickDtEnvoiCatalogue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dBindRace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbManifestation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup2.Panel.SuspendLayout()
        CType(Me.dGridDispo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dBindBovinsDispos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dBindBovinsAffectes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup3.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup3.Panel.SuspendLayout()
        CType(Me.dGridAffecte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAgeMaxSection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dBindSection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLactMaxSection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAgeMinSection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLactMinSection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSexeSection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCategorieSection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonSplitContainer1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer1.Panel1.SuspendLayout()
        CType(Me.KryptonSplitContainer1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer1.Panel2.SuspendLayout()
        CType(Me.KryptonSplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonSplitContainer2.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer2.Panel1.SuspendLayout()
        CType(Me.KryptonSplitContainer2.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer2.Panel2.SuspendLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox1.Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_Fermer
        '
        Me.Btn_Fermer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Fermer.Location = New System.Drawing.Point(879, 23)
        Me.Btn_Fermer.Name = "Btn_Fermer"
        Me.Btn_Fermer.Size = New System.Drawing.Size(69, 26)
        Me.Btn_Fermer.TabIndex = 8
        Me.Btn_Fermer.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.Btn_Fermer.Values.Image = CType(resources.GetObject("Btn_Fermer.Values.Image"), System.Drawing.Image)
        Me.Btn_Fermer.Values.Text = "Fermer"
        '
        'ctlAnnee
        '
        Me.ctlAnnee.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Krypton
        Me.ctlAnnee.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctlAnnee.Location = New System.Drawing.Point(6, 25)
        Me.ctlAnnee.Name = "ctlAnnee"
        Me.ctlAnnee.Size = New System.Drawing.Size(98, 22)
        Me.ctlAnnee.TabIndex = 1
        '
        'DtPick_DateManifestation
        '
        Me.DtPick_DateManifestation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtPick_DateManifestation.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Krypton
        Me.DtPick_DateManifestation.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindManifestation, "DateManifestation", True))
        Me.DtPick_DateManifestation.DateEnabled = False
        Me.DtPick_DateManifestation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtPick_DateManifestation.LabelText = "Date"
        Me.DtPick_DateManifestation.Location = New System.Drawing.Point(752, 26)
        Me.DtPick_DateManifestation.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.DtPick_DateManifestation.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.DtPick_DateManifestation.Name = "DtPick_DateManifestation"
        Me.DtPick_DateManifestation.Size = New System.Drawing.Size(121, 21)
        Me.DtPick_DateManifestation.TabIndex = 3
        Me.DtPick_DateManifestation.TabStop = False
        '
        'dBindManifestation
        '
        Me.dBindManifestation.DataSource = GetType(Lordaren.Elevage.Objets.ManifElevage.Evenement)
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonGroup1.Location = New System.Drawing.Point(1, 9)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.btnAnnulerEnvoiCatalogue)
        Me.KryptonGroup1.Panel.Controls.Add(Me.btnEnvoyerCatalogue)
        Me.KryptonGroup1.Panel.Controls.Add(Me.dtPickDtEnvoiCatalogue)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbRace)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbManifestation)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ctlAnnee)
        Me.KryptonGroup1.Panel.Controls.Add(Me.Btn_Fermer)
        Me.KryptonGroup1.Panel.Controls.Add(Me.DtPick_DateManifestation)
        Me.KryptonGroup1.Size = New System.Drawing.Size(961, 95)
        Me.KryptonGroup1.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup1.StateCommon.Border.Rounding = 7.0!
        Me.KryptonGroup1.TabIndex = 0
        '
        'btnAnnulerEnvoiCatalogue
        '
        Me.btnAnnulerEnvoiCatalogue.Location = New System.Drawing.Point(750, 57)
        Me.btnAnnulerEnvoiCatalogue.Name = "btnAnnulerEnvoiCatalogue"
        Me.btnAnnulerEnvoiCatalogue.Size = New System.Drawing.Size(179, 26)
        Me.btnAnnulerEnvoiCatalogue.TabIndex = 7
        Me.btnAnnulerEnvoiCatalogue.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnAnnulerEnvoiCatalogue.Values.Image = CType(resources.GetObject("btnAnnulerEnvoiCatalogue.Values.Image"), System.Drawing.Image)
        Me.btnAnnulerEnvoiCatalogue.Values.Text = "Annuler : catalogue envoyé"
        '
        'btnEnvoyerCatalogue
        '
        Me.btnEnvoyerCatalogue.Location = New System.Drawing.Point(447, 57)
        Me.btnEnvoyerCatalogue.Name = "btnEnvoyerCatalogue"
        Me.btnEnvoyerCatalogue.Size = New System.Drawing.Size(173, 26)
        Me.btnEnvoyerCatalogue.TabIndex = 5
        Me.btnEnvoyerCatalogue.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnEnvoyerCatalogue.Values.Image = CType(resources.GetObject("btnEnvoyerCatalogue.Values.Image"), System.Drawing.Image)
        Me.btnEnvoyerCatalogue.Values.Text = "Noter : catalogue envoyé"
        '
        'dtPickDtEnvoiCatalogue
        '
        Me.dtPickDtEnvoiCatalogue.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Krypton
        Me.dtPickDtEnvoiCatalogue.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindRace, "DateEnvoiCatalogue", True))
        Me.dtPickDtEnvoiCatalogue.DateEnabled = False
        Me.dtPickDtEnvoiCatalogue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPickDtEnvoiCatalogue.LabelText = "Date d'envoi du catalogue à l'imprimeur"
        Me.dtPickDtEnvoiCatalogue.Location = New System.Drawing.Point(447, 60)
        Me.dtPickDtEnvoiCatalogue.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtPickDtEnvoiCatalogue.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtPickDtEnvoiCatalogue.Name = "dtPickDtEnvoiCatalogue"
        Me.dtPickDtEnvoiCatalogue.Size = New System.Drawing.Size(297, 21)
        Me.dtPickDtEnvoiCatalogue.TabIndex = 6
        Me.dtPickDtEnvoiCatalogue.TabStop = False
        '
        'dBindRace
        '
        Me.dBindRace.DataSource = GetType(Lordaren.Elevage.Objets.ManifElevage.Groupe)
        '
        'cmbRace
        '
        Me.cmbRace.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Krypton
        Me.cmbRace.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRace.Location = New System.Drawing.Point(8, 59)
        Me.cmbRace.Name = "cmbRace"
        Me.cmbRace.Size = New System.Drawing.Size(433, 22)
        Me.cmbRace.TabIndex = 4
        Me.cmbRace.Titre = "Race sélectionnée"
        '
        'cmbManifestation
        '
        Me.cmbManifestation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbManifestation.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Krypton
        Me.cmbManifestation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbManifestation.Location = New System.Drawing.Point(126, 25)
        Me.cmbManifestation.Name = "cmbManifestation"
        Me.cmbManifestation.Size = New System.Drawing.Size(620, 22)
        Me.cmbManifestation.TabIndex = 2
        Me.cmbManifestation.Titre = "Manifestation"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(168, 20)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Values.Text = "Sélection de la manifestation"
        '
        'KryptonGroup2
        '
        Me.KryptonGroup2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup2.Name = "KryptonGroup2"
        '
        'KryptonGroup2.Panel
        '
        Me.KryptonGroup2.Panel.Controls.Add(Me.dGridDispo)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup2.Size = New System.Drawing.Size(319, 362)
        Me.KryptonGroup2.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup2.StateCommon.Border.Rounding = 7.0!
        Me.KryptonGroup2.TabIndex = 0
        '
        'dGridDispo
        '
        Me.dGridDispo.AllowUserToAddRows = False
        Me.dGridDispo.AllowUserToDeleteRows = False
        Me.dGridDispo.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(198, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.dGridDispo.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dGridDispo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dGridDispo.AutoGenerateColumns = False
        Me.dGridDispo.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dGridDispo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dGridDispo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dGridDispo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.colSexeLibelleCourt1, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10})
        Me.dGridDispo.DataSource = Me.dBindBovinsDispos
        Me.dGridDispo.DisableContextMenu = False
        Me.dGridDispo.DisableTopLeftMenu = False
        Me.dGridDispo.Location = New System.Drawing.Point(8, 24)
        Me.dGridDispo.MultiSelect = False
        Me.dGridDispo.Name = "dGridDispo"
        Me.dGridDispo.ReadOnly = True
        Me.dGridDispo.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.dGridDispo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dGridDispo.Size = New System.Drawing.Size(302, 329)
        Me.dGridDispo.TabIndex = 1
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "NumeroBovinComplet"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn2.HeaderText = "N° IPG"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 66
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "AgeMois"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn3.HeaderText = "Age"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 56
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "LibelleCategorieComplet"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn4.HeaderText = "Catégorie"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 82
        '
        'colSexeLibelleCourt1
        '
        Me.colSexeLibelleCourt1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colSexeLibelleCourt1.DataPropertyName = "SexeLibelleCourt"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colSexeLibelleCourt1.DefaultCellStyle = DataGridViewCellStyle5
        Me.colSexeLibelleCourt1.HeaderText = "Sexe"
        Me.colSexeLibelleCourt1.Name = "colSexeLibelleCourt1"
        Me.colSexeLibelleCourt1.ReadOnly = True
        Me.colSexeLibelleCourt1.Width = 61
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "NomBovin"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn6.HeaderText = "Nom"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 57
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "DateNaissance"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn7.HeaderText = "Dt Nais."
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 73
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "CodeRaceSujet"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn8.HeaderText = "Race"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 61
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "NumeroTiersDetenteur"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn9.HeaderText = "Cheptel"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 72
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "NomComplet"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Nom Eleveur"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 96
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(242, 20)
        Me.KryptonLabel2.TabIndex = 0
        Me.KryptonLabel2.Values.Text = "Liste des bovins non affectés à une section"
        '
        'KryptonGroup3
        '
        Me.KryptonGroup3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup3.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup3.Name = "KryptonGroup3"
        '
        'KryptonGroup3.Panel
        '
        Me.KryptonGroup3.Panel.Controls.Add(Me.dGridAffecte)
        Me.KryptonGroup3.Panel.Controls.Add(Me.txtAgeMaxSection)
        Me.KryptonGroup3.Panel.Controls.Add(Me.txtLactMaxSection)
        Me.KryptonGroup3.Panel.Controls.Add(Me.txtAgeMinSection)
        Me.KryptonGroup3.Panel.Controls.Add(Me.txtLactMinSection)
        Me.KryptonGroup3.Panel.Controls.Add(Me.txtSexeSection)
        Me.KryptonGroup3.Panel.Controls.Add(Me.txtCategorieSection)
        Me.KryptonGroup3.Panel.Controls.Add(Me.cmbSection)
        Me.KryptonGroup3.Panel.Controls.Add(Me.Lbl_Tit_Sections)
        Me.KryptonGroup3.Size = New System.Drawing.Size(464, 362)
        Me.KryptonGroup3.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup3.StateCommon.Border.Rounding = 7.0!
        Me.KryptonGroup3.TabIndex = 0
        '
        'dGridAffecte
        '
        Me.dGridAffecte.AllowUserToAddRows = False
        Me.dGridAffecte.AllowUserToDeleteRows = False
        Me.dGridAffecte.AllowUserToResizeRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(198, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.White
        Me.dGridAffecte.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dGridAffecte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dGridAffecte.AutoGenerateColumns = False
        Me.dGridAffecte.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dGridAffecte.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dGridAffecte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dGridAffecte.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colNumeroOrdre2, Me.colNumeroBovinComplet2, Me.colAgeMois, Me.colLibelleCategorieComplet, Me.colSexeLibelleCourt2, Me.colNomBovin, Me.colDateNaissance2, Me.CodeRaceSujet, Me.colNumeroTiersDetenteur, Me.NomComplet})
        Me.dGridAffecte.DataSource = Me.dBindBovinsAffectes
        Me.dGridAffecte.DisableContextMenu = False
        Me.dGridAffecte.DisableTopLeftMenu = False
        Me.dGridAffecte.Location = New System.Drawing.Point(7, 106)
        Me.dGridAffecte.MultiSelect = False
        Me.dGridAffecte.Name = "dGridAffecte"
        Me.dGridAffecte.ReadOnly = True
        Me.dGridAffecte.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.dGridAffecte.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dGridAffecte.Size = New System.Drawing.Size(444, 247)
        Me.dGridAffecte.TabIndex = 8
        '
        'colNumeroOrdre2
        '
        Me.colNumeroOrdre2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colNumeroOrdre2.DataPropertyName = "NumeroOrdre"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colNumeroOrdre2.DefaultCellStyle = DataGridViewCellStyle11
        Me.colNumeroOrdre2.HeaderText = "N°"
        Me.colNumeroOrdre2.Name = "colNumeroOrdre2"
        Me.colNumeroOrdre2.ReadOnly = True
        Me.colNumeroOrdre2.Width = 47
        '
        'colNumeroBovinComplet2
        '
        Me.colNumeroBovinComplet2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colNumeroBovinComplet2.DataPropertyName = "NumeroBovinComplet"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colNumeroBovinComplet2.DefaultCellStyle = DataGridViewCellStyle12
        Me.colNumeroBovinComplet2.HeaderText = "N° IPG"
        Me.colNumeroBovinComplet2.Name = "colNumeroBovinComplet2"
        Me.colNumeroBovinComplet2.ReadOnly = True
        Me.colNumeroBovinComplet2.Width = 66
        '
        'colAgeMois
        '
        Me.colAgeMois.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colAgeMois.DataPropertyName = "AgeMois"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colAgeMois.DefaultCellStyle = DataGridViewCellStyle13
        Me.colAgeMois.HeaderText = "Age"
        Me.colAgeMois.Name = "colAgeMois"
        Me.colAgeMois.ReadOnly = True
        Me.colAgeMois.Width = 56
        '
        'colLibelleCategorieComplet
        '
        Me.colLibelleCategorieComplet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colLibelleCategorieComplet.DataPropertyName = "LibelleCategorieComplet"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colLibelleCategorieComplet.DefaultCellStyle = DataGridViewCellStyle14
        Me.colLibelleCategorieComplet.HeaderText = "Catégorie"
        Me.colLibelleCategorieComplet.Name = "colLibelleCategorieComplet"
        Me.colLibelleCategorieComplet.ReadOnly = True
        Me.colLibelleCategorieComplet.Width = 82
        '
        'colSexeLibelleCourt2
        '
        Me.colSexeLibelleCourt2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colSexeLibelleCourt2.DataPropertyName = "SexeLibelleCourt"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colSexeLibelleCourt2.DefaultCellStyle = DataGridViewCellStyle15
        Me.colSexeLibelleCourt2.HeaderText = "Sexe"
        Me.colSexeLibelleCourt2.Name = "colSexeLibelleCourt2"
        Me.colSexeLibelleCourt2.ReadOnly = True
        Me.colSexeLibelleCourt2.Width = 61
        '
        'colNomBovin
        '
        Me.colNomBovin.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colNomBovin.DataPropertyName = "NomBovin"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colNomBovin.DefaultCellStyle = DataGridViewCellStyle16
        Me.colNomBovin.HeaderText = "Nom"
        Me.colNomBovin.Name = "colNomBovin"
        Me.colNomBovin.ReadOnly = True
        Me.colNomBovin.Width = 57
        '
        'colDateNaissance2
        '
        Me.colDateNaissance2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colDateNaissance2.DataPropertyName = "DateNaissance"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colDateNaissance2.DefaultCellStyle = DataGridViewCellStyle17
        Me.colDateNaissance2.HeaderText = "Dt Nais."
        Me.colDateNaissance2.Name = "colDateNaissance2"
        Me.colDateNaissance2.ReadOnly = True
        Me.colDateNaissance2.Width = 73
        '
        'CodeRaceSujet
        '
        Me.CodeRaceSujet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CodeRaceSujet.DataPropertyName = "CodeRaceSujet"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CodeRaceSujet.DefaultCellStyle = DataGridViewCellStyle18
        Me.CodeRaceSujet.HeaderText = "Race"
        Me.CodeRaceSujet.Name = "CodeRaceSujet"
        Me.CodeRaceSujet.ReadOnly = True
        Me.CodeRaceSujet.Width = 61
        '
        'colNumeroTiersDetenteur
        '
        Me.colNumeroTiersDetenteur.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colNumeroTiersDetenteur.DataPropertyName = "NumeroTiersDetenteur"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colNumeroTiersDetenteur.DefaultCellStyle = DataGridViewCellStyle19
        Me.colNumeroTiersDetenteur.HeaderText = "Cheptel"
        Me.colNumeroTiersDetenteur.Name = "colNumeroTiersDetenteur"
        Me.colNumeroTiersDetenteur.ReadOnly = True
        Me.colNumeroTiersDetenteur.Width = 72
        '
        'NomComplet
        '
        Me.NomComplet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.NomComplet.DataPropertyName = "NomComplet"
        Me.NomComplet.HeaderText = "Nom Eleveur"
        Me.NomComplet.Name = "NomComplet"
        Me.NomComplet.ReadOnly = True
        Me.NomComplet.Width = 96
        '
        'txtAgeMaxSection
        '
        Me.txtAgeMaxSection.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAgeMaxSection.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Krypton
        Me.txtAgeMaxSection.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindSection, "LibelleAgeMaximum", True))
        Me.txtAgeMaxSection.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgeMaxSection.LabelText = "Age Max."
        Me.txtAgeMaxSection.Location = New System.Drawing.Point(353, 52)
        Me.txtAgeMaxSection.MaxLength = 32767
        Me.txtAgeMaxSection.Name = "txtAgeMaxSection"
        Me.txtAgeMaxSection.Size = New System.Drawing.Size(101, 19)
        Me.txtAgeMaxSection.TabIndex = 6
        Me.txtAgeMaxSection.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAgeMaxSection.TextBackColor = System.Drawing.Color.Empty
        Me.txtAgeMaxSection.TextEnabled = False
        '
        'dBindSection
        '
        Me.dBindSection.DataSource = GetType(Lordaren.Elevage.Objets.ManifElevage.Section)
        '
        'txtLactMaxSection
        '
        Me.txtLactMaxSection.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLactMaxSection.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Krypton
        Me.txtLactMaxSection.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindSection, "LibelleNumeroLactationMaximum", True))
        Me.txtLactMaxSection.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLactMaxSection.LabelText = "Lact. Max."
        Me.txtLactMaxSection.Location = New System.Drawing.Point(244, 52)
        Me.txtLactMaxSection.MaxLength = 32767
        Me.txtLactMaxSection.Name = "txtLactMaxSection"
        Me.txtLactMaxSection.Size = New System.Drawing.Size(106, 19)
        Me.txtLactMaxSection.TabIndex = 5
        Me.txtLactMaxSection.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtLactMaxSection.TextBackColor = System.Drawing.Color.Empty
        Me.txtLactMaxSection.TextEnabled = False
        '
        'txtAgeMinSection
        '
        Me.txtAgeMinSection.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAgeMinSection.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Krypton
        Me.txtAgeMinSection.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindSection, "LibelleAgeMinimum", True))
        Me.txtAgeMinSection.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgeMinSection.LabelText = "Age Min."
        Me.txtAgeMinSection.Location = New System.Drawing.Point(355, 27)
        Me.txtAgeMinSection.MaxLength = 32767
        Me.txtAgeMinSection.Name = "txtAgeMinSection"
        Me.txtAgeMinSection.Size = New System.Drawing.Size(99, 19)
        Me.txtAgeMinSection.TabIndex = 3
        Me.txtAgeMinSection.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAgeMinSection.TextBackColor = System.Drawing.Color.Empty
        Me.txtAgeMinSection.TextEnabled = False
        '
        'txtLactMinSection
        '
        Me.txtLactMinSection.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLactMinSection.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Krypton
        Me.txtLactMinSection.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindSection, "LibelleNumeroLactationMinimum", True))
        Me.txtLactMinSection.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLactMinSection.LabelText = "Lact. Min."
        Me.txtLactMinSection.Location = New System.Drawing.Point(245, 27)
        Me.txtLactMinSection.MaxLength = 32767
        Me.txtLactMinSection.Name = "txtLactMinSection"
        Me.txtLactMinSection.Size = New System.Drawing.Size(105, 19)
        Me.txtLactMinSection.TabIndex = 2
        Me.txtLactMinSection.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtLactMinSection.TextBackColor = System.Drawing.Color.Empty
        Me.txtLactMinSection.TextEnabled = False
        '
        'txtSexeSection
        '
        Me.txtSexeSection.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Krypton
        Me.txtSexeSection.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindSection, "SexeLibelle", True))
        Me.txtSexeSection.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSexeSection.LabelText = "Sexe"
        Me.txtSexeSection.Location = New System.Drawing.Point(3, 52)
        Me.txtSexeSection.MaxLength = 32767
        Me.txtSexeSection.Name = "txtSexeSection"
        Me.txtSexeSection.Size = New System.Drawing.Size(224, 19)
        Me.txtSexeSection.TabIndex = 4
        Me.txtSexeSection.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSexeSection.TextBackColor = System.Drawing.Color.Empty
        Me.txtSexeSection.TextEnabled = False
        '
        'txtCategorieSection
        '
        Me.txtCategorieSection.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Krypton
        Me.txtCategorieSection.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindSection, "LibelleCategorie", True))
        Me.txtCategorieSection.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCategorieSection.LabelText = "Catégorie"
        Me.txtCategorieSection.Location = New System.Drawing.Point(3, 27)
        Me.txtCategorieSection.MaxLength = 32767
        Me.txtCategorieSection.Name = "txtCategorieSection"
        Me.txtCategorieSection.Size = New System.Drawing.Size(224, 19)
        Me.txtCategorieSection.TabIndex = 1
        Me.txtCategorieSection.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCategorieSection.TextBackColor = System.Drawing.Color.Empty
        Me.txtCategorieSection.TextEnabled = False
        '
        'cmbSection
        '
        Me.cmbSection.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSection.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.Krypton
        Me.cmbSection.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSection.Location = New System.Drawing.Point(3, 3)
        Me.cmbSection.Name = "cmbSection"
        Me.cmbSection.Size = New System.Drawing.Size(451, 22)
        Me.cmbSection.TabIndex = 0
        Me.cmbSection.Titre = "Section sélectionnée"
        '
        'Lbl_Tit_Sections
        '
        Me.Lbl_Tit_Sections.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Lbl_Tit_Sections.Location = New System.Drawing.Point(116, 84)
        Me.Lbl_Tit_Sections.Name = "Lbl_Tit_Sections"
        Me.Lbl_Tit_Sections.Size = New System.Drawing.Size(210, 16)
        Me.Lbl_Tit_Sections.TabIndex = 7
        Me.Lbl_Tit_Sections.Values.Text = "Liste des bovins affectés à cette section"
        '
        'KryptonSplitContainer1
        '
        Me.KryptonSplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonSplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.KryptonSplitContainer1.Location = New System.Drawing.Point(1, 110)
        Me.KryptonSplitContainer1.Name = "KryptonSplitContainer1"
        '
        'KryptonSplitContainer1.Panel1
        '
        Me.KryptonSplitContainer1.Panel1.Controls.Add(Me.KryptonGroup2)
        '
        'KryptonSplitContainer1.Panel2
        '
        Me.KryptonSplitContainer1.Panel2.Controls.Add(Me.KryptonSplitContainer2)
        Me.KryptonSplitContainer1.Panel2MinSize = 630
        Me.KryptonSplitContainer1.SeparatorStyle = Krypton.Toolkit.SeparatorStyle.HighProfile
        Me.KryptonSplitContainer1.Size = New System.Drawing.Size(961, 362)
        Me.KryptonSplitContainer1.SplitterDistance = 319
        Me.KryptonSplitContainer1.SplitterWidth = 10
        Me.KryptonSplitContainer1.TabIndex = 4
        '
        'KryptonSplitContainer2
        '
        Me.KryptonSplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonSplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.KryptonSplitContainer2.IsSplitterFixed = True
        Me.KryptonSplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonSplitContainer2.Name = "KryptonSplitContainer2"
        '
        'KryptonSplitContainer2.Panel1
        '
        Me.KryptonSplitContainer2.Panel1.Controls.Add(Me.KryptonGroupBox1)
        Me.KryptonSplitContainer2.Panel1.Margin = New System.Windows.Forms.Padding(8, 20, 8, 20)
        '
        'KryptonSplitContainer2.Panel2
        '
        Me.KryptonSplitContainer2.Panel2.Controls.Add(Me.KryptonGroup3)
        Me.KryptonSplitContainer2.Size = New System.Drawing.Size(632, 362)
        Me.KryptonSplitContainer2.SplitterDistance = 163
        Me.KryptonSplitContainer2.TabIndex = 3
        '
        'KryptonGroupBox1
        '
        Me.KryptonGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroupBox1.GroupBackStyle = Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroupBox1.Name = "KryptonGroupBox1"
        '
        'KryptonGroupBox1.Panel
        '
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.btnRemoveAllSections)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.btnAffectationAuto)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.btnRenumeroter)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.btnRemoveAllSection)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.btnAddSection)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.btnAddAllSection)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.btnRemoveSection)
        Me.KryptonGroupBox1.Size = New System.Drawing.Size(163, 362)
        Me.KryptonGroupBox1.TabIndex = 0
        Me.KryptonGroupBox1.Values.Heading = ""
        '
        'btnRemoveAllSections
        '
        Me.btnRemoveAllSections.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnRemoveAllSections.Location = New System.Drawing.Point(7, 299)
        Me.btnRemoveAllSections.Name = "btnRemoveAllSections"
        Me.btnRemoveAllSections.Size = New System.Drawing.Size(148, 26)
        Me.btnRemoveAllSections.TabIndex = 6
        Me.btnRemoveAllSections.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnRemoveAllSections.Values.Image = CType(resources.GetObject("btnRemoveAllSections.Values.Image"), System.Drawing.Image)
        Me.btnRemoveAllSections.Values.Text = "Retirer de toutes sect."
        '
        'btnAffectationAuto
        '
        Me.btnAffectationAuto.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnAffectationAuto.Location = New System.Drawing.Point(7, 19)
        Me.btnAffectationAuto.Name = "btnAffectationAuto"
        Me.btnAffectationAuto.Size = New System.Drawing.Size(148, 26)
        Me.btnAffectationAuto.TabIndex = 0
        Me.btnAffectationAuto.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnAffectationAuto.Values.Image = CType(resources.GetObject("btnAffectationAuto.Values.Image"), System.Drawing.Image)
        Me.btnAffectationAuto.Values.Text = "Affectation bovins auto."
        '
        'btnRenumeroter
        '
        Me.btnRenumeroter.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnRenumeroter.Location = New System.Drawing.Point(7, 51)
        Me.btnRenumeroter.Name = "btnRenumeroter"
        Me.btnRenumeroter.Size = New System.Drawing.Size(148, 26)
        Me.btnRenumeroter.TabIndex = 1
        Me.btnRenumeroter.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnRenumeroter.Values.Image = CType(resources.GetObject("btnRenumeroter.Values.Image"), System.Drawing.Image)
        Me.btnRenumeroter.Values.Text = "Renuméroter bovins"
        '
        'btnRemoveAllSection
        '
        Me.btnRemoveAllSection.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnRemoveAllSection.Location = New System.Drawing.Point(28, 229)
        Me.btnRemoveAllSection.Name = "btnRemoveAllSection"
        Me.btnRemoveAllSection.Size = New System.Drawing.Size(106, 26)
        Me.btnRemoveAllSection.StateCommon.Content.Image.ImageH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnRemoveAllSection.TabIndex = 5
        Me.btnRemoveAllSection.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnRemoveAllSection.Values.Image = CType(resources.GetObject("btnRemoveAllSection.Values.Image"), System.Drawing.Image)
        Me.btnRemoveAllSection.Values.Text = "Retirer tous"
        '
        'btnAddSection
        '
        Me.btnAddSection.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnAddSection.Location = New System.Drawing.Point(28, 133)
        Me.btnAddSection.Name = "btnAddSection"
        Me.btnAddSection.Size = New System.Drawing.Size(106, 26)
        Me.btnAddSection.StateCommon.Content.Image.ImageH = Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAddSection.TabIndex = 2
        Me.btnAddSection.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnAddSection.Values.Image = CType(resources.GetObject("btnAddSection.Values.Image"), System.Drawing.Image)
        Me.btnAddSection.Values.Text = "Ajouter"
        '
        'btnAddAllSection
        '
        Me.btnAddAllSection.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnAddAllSection.Location = New System.Drawing.Point(28, 165)
        Me.btnAddAllSection.Name = "btnAddAllSection"
        Me.btnAddAllSection.Size = New System.Drawing.Size(106, 26)
        Me.btnAddAllSection.StateCommon.Content.Image.ImageH = Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.btnAddAllSection.TabIndex = 3
        Me.btnAddAllSection.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnAddAllSection.Values.Image = CType(resources.GetObject("btnAddAllSection.Values.Image"), System.Drawing.Image)
        Me.btnAddAllSection.Values.Text = "Ajouter tous"
        '
        'btnRemoveSection
        '
        Me.btnRemoveSection.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnRemoveSection.Location = New System.Drawing.Point(28, 197)
        Me.btnRemoveSection.Name = "btnRemoveSection"
        Me.btnRemoveSection.Size = New System.Drawing.Size(106, 26)
        Me.btnRemoveSection.StateCommon.Content.Image.ImageH = Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.btnRemoveSection.TabIndex = 4
        Me.btnRemoveSection.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnRemoveSection.Values.Image = CType(resources.GetObject("btnRemoveSection.Values.Image"), System.Drawing.Image)
        Me.btnRemoveSection.Values.Text = "Retirer"
        '
        'AffectationSection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(964, 498)
        Me.Controls.Add(Me.KryptonSplitContainer1)
        Me.Controls.Add(Me.KryptonGroup1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(654, 537)
        Me.Name = "AffectationSection"
        Me.ShowStatusStrip = True
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Concours - Affectation bovins <-> Sections"
        Me.Controls.SetChildIndex(Me.KryptonGroup1, 0)
        Me.Controls.SetChildIndex(Me.KryptonSplitContainer1, 0)
        CType(Me.ctlAnnee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtPick_DateManifestation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dBindManifestation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtPickDtEnvoiCatalogue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dBindRace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbManifestation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup2.Panel.ResumeLayout(False)
        Me.KryptonGroup2.Panel.PerformLayout()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dGridDispo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dBindBovinsDispos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dBindBovinsAffectes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroup3.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup3.Panel.ResumeLayout(False)
        Me.KryptonGroup3.Panel.PerformLayout()
        CType(Me.KryptonGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dGridAffecte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAgeMaxSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dBindSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLactMaxSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAgeMinSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLactMinSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSexeSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCategorieSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonSplitContainer1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.Panel1.ResumeLayout(False)
        CType(Me.KryptonSplitContainer1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonSplitContainer2.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer2.Panel1.ResumeLayout(False)
        CType(Me.KryptonSplitContainer2.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.KryptonSplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroupBox1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.Panel.ResumeLayout(False)
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Btn_Fermer As Krypton.Toolkit.KryptonButton
    Friend WithEvents dBindBovinsAffectes As BindingSource
    Friend WithEvents dBindBovinsDispos As BindingSource
    Friend WithEvents DtPick_DateManifestation As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDateSelector
    Friend WithEvents ctlAnnee As GallaTor.Winforms.KryptonToolkit.Controls.AnneeSelector
    Friend WithEvents KryptonGroup1 As Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonGroup2 As Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonGroup3 As Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel1 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As Krypton.Toolkit.KryptonLabel
    Friend WithEvents Lbl_Tit_Sections As Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbManifestation As GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox
    Friend WithEvents cmbRace As GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox
    Friend WithEvents KryptonSplitContainer1 As Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents cmbSection As GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox
    Friend WithEvents KryptonSplitContainer2 As Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents btnAddSection As Krypton.Toolkit.KryptonButton
    Friend WithEvents txtSexeSection As GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
    Friend WithEvents txtCategorieSection As GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
    Friend WithEvents txtAgeMaxSection As GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
    Friend WithEvents txtLactMaxSection As GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
    Friend WithEvents txtAgeMinSection As GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
    Friend WithEvents txtLactMinSection As GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
    Friend WithEvents KryptonGroupBox1 As Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents btnRemoveAllSection As Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAddAllSection As Krypton.Toolkit.KryptonButton
    Friend WithEvents btnRemoveSection As Krypton.Toolkit.KryptonButton
    Friend WithEvents dGridAffecte As GallaTor.Winforms.KryptonToolkit.Controls.DataGridView
    Friend WithEvents dGridDispo As GallaTor.Winforms.KryptonToolkit.Controls.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents colSexeLibelleCourt1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents dtPickDtEnvoiCatalogue As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDateSelector
    Friend WithEvents btnAnnulerEnvoiCatalogue As Krypton.Toolkit.KryptonButton
    Friend WithEvents btnEnvoyerCatalogue As Krypton.Toolkit.KryptonButton
    Friend WithEvents btnRenumeroter As Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAffectationAuto As Krypton.Toolkit.KryptonButton
    Friend WithEvents btnRemoveAllSections As Krypton.Toolkit.KryptonButton
    Friend WithEvents colNumeroOrdre2 As DataGridViewTextBoxColumn
    Friend WithEvents colNumeroBovinComplet2 As DataGridViewTextBoxColumn
    Friend WithEvents colAgeMois As DataGridViewTextBoxColumn
    Friend WithEvents colLibelleCategorieComplet As DataGridViewTextBoxColumn
    Friend WithEvents colSexeLibelleCourt2 As DataGridViewTextBoxColumn
    Friend WithEvents colNomBovin As DataGridViewTextBoxColumn
    Friend WithEvents colDateNaissance2 As DataGridViewTextBoxColumn
    Friend WithEvents CodeRaceSujet As DataGridViewTextBoxColumn
    Friend WithEvents colNumeroTiersDetenteur As DataGridViewTextBoxColumn
    Friend WithEvents NomComplet As DataGridViewTextBoxColumn
    Friend WithEvents dBindManifestation As BindingSource
    Friend WithEvents dBindRace As BindingSource
    Friend WithEvents dBindSection As BindingSource
End Class

Imports Lordaren.Elevage.Winforms.KryptonToolkit.Controls
Imports GallaTor.Winforms.KryptonToolkit.Controls

Partial Public NotInheritable Class GestBovinInscritManif
    Inherits GallaTor.Winforms.KryptonToolkit.Forms.BaseForm

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New ComponentModel.Container
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(GestBovinInscritManif))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.btnAddBovin = New Krypton.Toolkit.KryptonButton
        Me.dGridBovins = New GallaTor.Winforms.KryptonToolkit.Controls.DataGridView
        Me.colIDBovin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSelected = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colAlerteIcon = New System.Windows.Forms.DataGridViewImageColumn
        Me.col_Bovin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNomBovin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colRaceSujet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAgeMois = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCategorie = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTypePerformanceLaitiere = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNumeroCheptelDetenteur = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NomComplet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDateMaj = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUserMaj = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dBindListeBovin = New System.Windows.Forms.BindingSource(Me.components)
        Me.InfoBulle = New System.Windows.Forms.ToolTip(Me.components)
        Me.Btn_PrintPanneauBovin = New Krypton.Toolkit.KryptonButton
        Me.Btn_SavePanneauBovin = New Krypton.Toolkit.KryptonButton
        Me.Pan_MajBovin = New System.Windows.Forms.Panel
        Me.hdrAlertes = New Krypton.Toolkit.KryptonHeaderGroup
        Me.btnReactiverAlerte = New Krypton.Toolkit.KryptonButton
        Me.btnDetailAlerte = New Krypton.Toolkit.KryptonButton
        Me.btnLeverAlerte = New Krypton.Toolkit.KryptonButton
        Me.dGridAlertes = New GallaTor.Winforms.KryptonToolkit.Controls.DataGridView
        Me.CodeAlerte = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Libelle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DateLevee = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UtilisateurLevee = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dBindAlertes = New System.Windows.Forms.BindingSource(Me.components)
        Me.dBindBovin = New System.Windows.Forms.BindingSource(Me.components)
        Me.hdrPerformance = New Krypton.Toolkit.KryptonHeaderGroup
        Me.grpPerfLaitieres = New System.Windows.Forms.GroupBox
        Me.txtNbLaitMeilleurCtle = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
        Me.btnActualiserPerfLait = New Krypton.Toolkit.KryptonButton
        Me.DtPick_PerfLaitDtControle = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDateSelector
        Me.txtNbPerfTA = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
        Me.txtNbPerfTB = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
        Me.txtNbPerfLait = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
        Me.txtNbPerfDureeLact = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
        Me.txtNbPerfNumLact = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
        Me.cmbTypePerfLaitiere = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox
        Me.txtNbRangLactActuelle = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
        Me.cmbCategorie = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox
        Me.btnActualiserCategorie = New Krypton.Toolkit.KryptonButton
        Me.grpDivers = New System.Windows.Forms.GroupBox
        Me.txtAgePremierVelage = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
        Me.DtPick_DernierVelage = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDateSelector
        Me.DtPick_PremierVelage = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDateSelector
        Me.DtPick_DerniereIA = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDateSelector
        Me.hdrDetenteur = New Krypton.Toolkit.KryptonHeaderGroup
        Me.Btn_RechargeAdresse = New Krypton.Toolkit.KryptonButton
        Me.Txt_DET_Adresse1 = New Krypton.Toolkit.KryptonTextBox
        Me.Txt_DET_Adresse2 = New Krypton.Toolkit.KryptonTextBox
        Me.Txt_DET_NomEleveur = New Krypton.Toolkit.KryptonTextBox
        Me.Txt_DET_Ville = New Krypton.Toolkit.KryptonTextBox
        Me.uChep_DET_NumChep = New Lordaren.Winforms.KryptonToolkit.Controls.TiersSelector
        Me.Txt_DET_CPostal = New Krypton.Toolkit.KryptonTextBox
        Me.hdrIdentite = New Krypton.Toolkit.KryptonHeaderGroup
        Me.btnMajIdentite = New Krypton.Toolkit.KryptonButton
        Me.txtNumTravail = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
        Me.cmbSexe_Sujet = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox
        Me.txtAge_Sujet = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
        Me.txtRace_Mere = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
        Me.txtRace_Pere = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
        Me.txtRace_Sujet = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
        Me.txtNom_Mere = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
        Me.txtNom_Pere = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
        Me.txtNom_Sujet = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
        Me.ctlBovin_Mere = New Lordaren.Elevage.Winforms.KryptonToolkit.Controls.Arsoe.LabeledBovinSelector
        Me.ctlBovin_Pere = New Lordaren.Elevage.Winforms.KryptonToolkit.Controls.Arsoe.LabeledBovinSelector
        Me.ctlBovin_Sujet = New Lordaren.Elevage.Winforms.KryptonToolkit.Controls.Arsoe.LabeledBovinSelector
        Me.txt_ECB_NomGPM = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
        Me.DtPick_ECB_DtNaiss = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDateSelector
        Me.Btn_ModifierBovin = New Krypton.Toolkit.KryptonButton
        Me.Btn_SupprimerBovin = New Krypton.Toolkit.KryptonButton
        Me.Btn_AjouterBovin = New Krypton.Toolkit.KryptonButton
        Me.Btn_EffacerBovin = New Krypton.Toolkit.KryptonButton
        Me.Btn_Fermer = New Krypton.Toolkit.KryptonButton
        Me.ctlAnnee = New GallaTor.Winforms.KryptonToolkit.Controls.AnneeSelector
        Me.hdrListeBovins = New Krypton.Toolkit.KryptonHeaderGroup
        Me.multiSelBovins = New GallaTor.Winforms.KryptonToolkit.Controls.MultiSelect
        Me.btnActualiserListe = New Krypton.Toolkit.KryptonButton
        Me.ctlBovin_LoadBovin = New Lordaren.Elevage.Winforms.KryptonToolkit.Controls.Arsoe.LabeledBovinSelector
        Me.Txt_Date_Manifestation = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledDateSelector
        Me.dBindEvenement = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmbManifestation = New GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox
        Me.btnDernMajIC = New Krypton.Toolkit.KryptonButton
        CType(Me.dGridBovins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dBindListeBovin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan_MajBovin.SuspendLayout()
        CType(Me.hdrAlertes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hdrAlertes.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.hdrAlertes.Panel.SuspendLayout()
        CType(Me.dGridAlertes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dBindAlertes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dBindBovin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hdrPerformance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hdrPerformance.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.hdrPerformance.Panel.SuspendLayout()
        Me.grpPerfLaitieres.SuspendLayout()
        CType(Me.txtNbLaitMeilleurCtle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtPick_PerfLaitDtControle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNbPerfTA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNbPerfTB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNbPerfLait, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNbPerfDureeLact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNbPerfNumLact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTypePerfLaitiere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNbRangLactActuelle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCategorie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDivers.SuspendLayout()
        CType(Me.txtAgePremierVelage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtPick_DernierVelage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtPick_PremierVelage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtPick_DerniereIA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hdrDetenteur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hdrDetenteur.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.hdrDetenteur.Panel.SuspendLayout()
        CType(Me.uChep_DET_NumChep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hdrIdentite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hdrIdentite.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.hdrIdentite.Panel.SuspendLayout()
        CType(Me.txtNumTravail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSexe_Sujet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAge_Sujet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRace_Mere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRace_Pere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRace_Sujet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNom_Mere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNom_Pere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNom_Sujet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlBovin_Mere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlBovin_Pere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlBovin_Sujet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_ECB_NomGPM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtPick_ECB_DtNaiss, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlAnnee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hdrListeBovins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hdrListeBovins.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.hdrListeBovins.Panel.SuspendLayout()
        CType(Me.multiSelBovins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlBovin_LoadBovin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt_Date_Manifestation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dBindEvenement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbManifestation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAddBovin
        '
        Me.btnAddBovin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAddBovin.Enabled = False
        Me.btnAddBovin.Location = New System.Drawing.Point(268, 631)
        Me.btnAddBovin.Name = "btnAddBovin"
        Me.btnAddBovin.Size = New System.Drawing.Size(32, 31)
        Me.btnAddBovin.TabIndex = 2
        Me.btnAddBovin.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnAddBovin.Values.Image = CType(resources.GetObject("btnAddBovin.Values.Image"), System.Drawing.Image)
        Me.btnAddBovin.Values.Text = ""
        '
        'dGridBovins
        '
        Me.dGridBovins.AllowUserToAddRows = False
        Me.dGridBovins.AllowUserToDeleteRows = False
        Me.dGridBovins.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(198, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.dGridBovins.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dGridBovins.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dGridBovins.AutoGenerateColumns = False
        Me.dGridBovins.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dGridBovins.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIDBovin, Me.colSelected, Me.colAlerteIcon, Me.col_Bovin, Me.colNomBovin, Me.colRaceSujet, Me.colAgeMois, Me.colCategorie, Me.colTypePerformanceLaitiere, Me.colNumeroCheptelDetenteur, Me.NomComplet, Me.colDateMaj, Me.colUserMaj})
        Me.dGridBovins.DataSource = Me.dBindListeBovin
        Me.dGridBovins.DisableContextMenu = False
        Me.dGridBovins.DisableTopLeftMenu = False
        Me.dGridBovins.Location = New System.Drawing.Point(3, 5)
        Me.dGridBovins.MultiSelect = False
        Me.dGridBovins.Name = "dGridBovins"
        Me.dGridBovins.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dGridBovins.Size = New System.Drawing.Size(596, 620)
        Me.dGridBovins.TabIndex = 0
        '
        'colIDBovin
        '
        Me.colIDBovin.DataPropertyName = "IdBovin"
        Me.colIDBovin.HeaderText = "IDBovin"
        Me.colIDBovin.Name = "colIDBovin"
        Me.colIDBovin.Visible = False
        '
        'colSelected
        '
        Me.colSelected.DataPropertyName = "Selected"
        Me.colSelected.HeaderText = "*"
        Me.colSelected.Name = "colSelected"
        Me.colSelected.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colSelected.Width = 20
        '
        'colAlerteIcon
        '
        Me.colAlerteIcon.DataPropertyName = "AlerteIcon"
        Me.colAlerteIcon.HeaderText = "!"
        Me.colAlerteIcon.Name = "colAlerteIcon"
        Me.colAlerteIcon.ReadOnly = True
        Me.colAlerteIcon.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colAlerteIcon.ToolTipText = "Présence d'alertes"
        Me.colAlerteIcon.Width = 20
        '
        'col_Bovin
        '
        Me.col_Bovin.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.col_Bovin.DataPropertyName = "NumeroBovinComplet"
        Me.col_Bovin.HeaderText = "N° national"
        Me.col_Bovin.MaxInputLength = 14
        Me.col_Bovin.Name = "col_Bovin"
        Me.col_Bovin.ReadOnly = True
        Me.col_Bovin.Width = 87
        '
        'colNomBovin
        '
        Me.colNomBovin.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colNomBovin.DataPropertyName = "NomBovin"
        Me.colNomBovin.HeaderText = "Nom bov."
        Me.colNomBovin.Name = "colNomBovin"
        Me.colNomBovin.ReadOnly = True
        Me.colNomBovin.Width = 80
        '
        'colRaceSujet
        '
        Me.colRaceSujet.DataPropertyName = "CodeRaceSujet"
        Me.colRaceSujet.FillWeight = 40.0!
        Me.colRaceSujet.HeaderText = "Race"
        Me.colRaceSujet.Name = "colRaceSujet"
        Me.colRaceSujet.ReadOnly = True
        Me.colRaceSujet.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colRaceSujet.ToolTipText = "Race du sujet"
        Me.colRaceSujet.Width = 40
        '
        'colAgeMois
        '
        Me.colAgeMois.DataPropertyName = "AgeMois"
        Me.colAgeMois.FillWeight = 35.0!
        Me.colAgeMois.HeaderText = "Age"
        Me.colAgeMois.Name = "colAgeMois"
        Me.colAgeMois.ReadOnly = True
        Me.colAgeMois.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colAgeMois.Width = 35
        '
        'colCategorie
        '
        Me.colCategorie.DataPropertyName = "CodeCategorieComplet"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colCategorie.DefaultCellStyle = DataGridViewCellStyle2
        Me.colCategorie.HeaderText = "Cat."
        Me.colCategorie.Name = "colCategorie"
        Me.colCategorie.ReadOnly = True
        Me.colCategorie.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colCategorie.Width = 40
        '
        'colTypePerformanceLaitiere
        '
        Me.colTypePerformanceLaitiere.DataPropertyName = "TypePerformanceLaitiere"
        Me.colTypePerformanceLaitiere.HeaderText = "Perf."
        Me.colTypePerformanceLaitiere.Name = "colTypePerformanceLaitiere"
        Me.colTypePerformanceLaitiere.ReadOnly = True
        Me.colTypePerformanceLaitiere.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colTypePerformanceLaitiere.Width = 40
        '
        'colNumeroCheptelDetenteur
        '
        Me.colNumeroCheptelDetenteur.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colNumeroCheptelDetenteur.DataPropertyName = "NumeroCheptelDetenteur"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colNumeroCheptelDetenteur.DefaultCellStyle = DataGridViewCellStyle3
        Me.colNumeroCheptelDetenteur.HeaderText = "Cheptel"
        Me.colNumeroCheptelDetenteur.Name = "colNumeroCheptelDetenteur"
        Me.colNumeroCheptelDetenteur.ReadOnly = True
        Me.colNumeroCheptelDetenteur.Width = 72
        '
        'NomComplet
        '
        Me.NomComplet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.NomComplet.DataPropertyName = "NomComplet"
        Me.NomComplet.HeaderText = "Nom détenteur"
        Me.NomComplet.Name = "NomComplet"
        Me.NomComplet.ReadOnly = True
        Me.NomComplet.Width = 106
        '
        'colDateMaj
        '
        Me.colDateMaj.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colDateMaj.DataPropertyName = "DateMaj"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "g"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colDateMaj.DefaultCellStyle = DataGridViewCellStyle4
        Me.colDateMaj.HeaderText = "Dt. màj"
        Me.colDateMaj.Name = "colDateMaj"
        Me.colDateMaj.ReadOnly = True
        Me.colDateMaj.ToolTipText = "Date de dernière mise à jour"
        Me.colDateMaj.Width = 68
        '
        'colUserMaj
        '
        Me.colUserMaj.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colUserMaj.DataPropertyName = "UserMaj"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colUserMaj.DefaultCellStyle = DataGridViewCellStyle5
        Me.colUserMaj.HeaderText = "Par"
        Me.colUserMaj.Name = "colUserMaj"
        Me.colUserMaj.ReadOnly = True
        Me.colUserMaj.Width = 52
        '
        'dBindListeBovin
        '
        Me.dBindListeBovin.DataSource = GetType(Lordaren.Elevage.Objets.ManifElevage.BovinPresente)
        '
        'InfoBulle
        '
        '
        'Btn_PrintPanneauBovin
        '
        Me.Btn_PrintPanneauBovin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_PrintPanneauBovin.Enabled = False
        Me.Btn_PrintPanneauBovin.Location = New System.Drawing.Point(412, 669)
        Me.Btn_PrintPanneauBovin.Name = "Btn_PrintPanneauBovin"
        Me.Btn_PrintPanneauBovin.Size = New System.Drawing.Size(117, 26)
        Me.Btn_PrintPanneauBovin.TabIndex = 8
        Me.InfoBulle.SetToolTip(Me.Btn_PrintPanneauBovin, "Editer le panneau de ce bovin")
        Me.Btn_PrintPanneauBovin.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.Btn_PrintPanneauBovin.Values.Image = CType(resources.GetObject("Btn_PrintPanneauBovin.Values.Image"), System.Drawing.Image)
        Me.Btn_PrintPanneauBovin.Values.Text = "Editer le panneau"
        '
        'Btn_SavePanneauBovin
        '
        Me.Btn_SavePanneauBovin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_SavePanneauBovin.Enabled = False
        Me.Btn_SavePanneauBovin.Location = New System.Drawing.Point(258, 669)
        Me.Btn_SavePanneauBovin.Name = "Btn_SavePanneauBovin"
        Me.Btn_SavePanneauBovin.Size = New System.Drawing.Size(148, 26)
        Me.Btn_SavePanneauBovin.TabIndex = 7
        Me.InfoBulle.SetToolTip(Me.Btn_SavePanneauBovin, "Editer le panneau de ce bovin")
        Me.Btn_SavePanneauBovin.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.Btn_SavePanneauBovin.Values.Image = CType(resources.GetObject("Btn_SavePanneauBovin.Values.Image"), System.Drawing.Image)
        Me.Btn_SavePanneauBovin.Values.Text = "Enregistrer le panneau"
        '
        'Pan_MajBovin
        '
        Me.Pan_MajBovin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pan_MajBovin.BackColor = System.Drawing.Color.Transparent
        Me.Pan_MajBovin.Controls.Add(Me.hdrAlertes)
        Me.Pan_MajBovin.Controls.Add(Me.hdrPerformance)
        Me.Pan_MajBovin.Controls.Add(Me.hdrDetenteur)
        Me.Pan_MajBovin.Controls.Add(Me.hdrIdentite)
        Me.Pan_MajBovin.Location = New System.Drawing.Point(615, 42)
        Me.Pan_MajBovin.Name = "Pan_MajBovin"
        Me.Pan_MajBovin.Size = New System.Drawing.Size(495, 729)
        Me.Pan_MajBovin.TabIndex = 7
        Me.Pan_MajBovin.Visible = False
        '
        'hdrAlertes
        '
        Me.hdrAlertes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hdrAlertes.HeaderVisibleSecondary = False
        Me.hdrAlertes.Location = New System.Drawing.Point(0, 568)
        Me.hdrAlertes.Name = "hdrAlertes"
        '
        'hdrAlertes.Panel
        '
        Me.hdrAlertes.Panel.Controls.Add(Me.btnReactiverAlerte)
        Me.hdrAlertes.Panel.Controls.Add(Me.btnDetailAlerte)
        Me.hdrAlertes.Panel.Controls.Add(Me.btnLeverAlerte)
        Me.hdrAlertes.Panel.Controls.Add(Me.dGridAlertes)
        Me.hdrAlertes.Panel.Padding = New System.Windows.Forms.Padding(5)
        Me.hdrAlertes.Size = New System.Drawing.Size(495, 161)
        Me.hdrAlertes.TabIndex = 3
        Me.hdrAlertes.ValuesPrimary.Description = "Nb alertes : {0}"
        Me.hdrAlertes.ValuesPrimary.Heading = "Alertes"
        Me.hdrAlertes.ValuesPrimary.Image = CType(resources.GetObject("hdrAlertes.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'btnReactiverAlerte
        '
        Me.btnReactiverAlerte.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnReactiverAlerte.Enabled = False
        Me.btnReactiverAlerte.Location = New System.Drawing.Point(132, 101)
        Me.btnReactiverAlerte.Name = "btnReactiverAlerte"
        Me.btnReactiverAlerte.Size = New System.Drawing.Size(141, 26)
        Me.btnReactiverAlerte.TabIndex = 3
        Me.btnReactiverAlerte.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnReactiverAlerte.Values.Image = CType(resources.GetObject("btnReactiverAlerte.Values.Image"), System.Drawing.Image)
        Me.btnReactiverAlerte.Values.Text = "Réactiver cette alerte"
        '
        'btnDetailAlerte
        '
        Me.btnDetailAlerte.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDetailAlerte.Enabled = False
        Me.btnDetailAlerte.Location = New System.Drawing.Point(368, 101)
        Me.btnDetailAlerte.Name = "btnDetailAlerte"
        Me.btnDetailAlerte.Size = New System.Drawing.Size(121, 26)
        Me.btnDetailAlerte.TabIndex = 1
        Me.btnDetailAlerte.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnDetailAlerte.Values.Image = CType(resources.GetObject("btnDetailAlerte.Values.Image"), System.Drawing.Image)
        Me.btnDetailAlerte.Values.Text = "Détails de l'alerte"
        '
        'btnLeverAlerte
        '
        Me.btnLeverAlerte.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLeverAlerte.Enabled = False
        Me.btnLeverAlerte.Location = New System.Drawing.Point(5, 101)
        Me.btnLeverAlerte.Name = "btnLeverAlerte"
        Me.btnLeverAlerte.Size = New System.Drawing.Size(121, 26)
        Me.btnLeverAlerte.TabIndex = 2
        Me.btnLeverAlerte.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnLeverAlerte.Values.Image = CType(resources.GetObject("btnLeverAlerte.Values.Image"), System.Drawing.Image)
        Me.btnLeverAlerte.Values.Text = "Lever cette alerte"
        '
        'dGridAlertes
        '
        Me.dGridAlertes.AllowUserToAddRows = False
        Me.dGridAlertes.AllowUserToDeleteRows = False
        Me.dGridAlertes.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(198, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.White
        Me.dGridAlertes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dGridAlertes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dGridAlertes.AutoGenerateColumns = False
        Me.dGridAlertes.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dGridAlertes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dGridAlertes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodeAlerte, Me.Libelle, Me.DateLevee, Me.UtilisateurLevee})
        Me.dGridAlertes.DataSource = Me.dBindAlertes
        Me.dGridAlertes.DisableContextMenu = False
        Me.dGridAlertes.DisableTopLeftMenu = False
        Me.dGridAlertes.Location = New System.Drawing.Point(5, 3)
        Me.dGridAlertes.MultiSelect = False
        Me.dGridAlertes.Name = "dGridAlertes"
        Me.dGridAlertes.ReadOnly = True
        Me.dGridAlertes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dGridAlertes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dGridAlertes.Size = New System.Drawing.Size(483, 92)
        Me.dGridAlertes.StateCommon.BackStyle = Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.dGridAlertes.StateCommon.DataCell.Content.MultiLine = Krypton.Toolkit.InheritBool.[True]
        Me.dGridAlertes.TabIndex = 0
        '
        'CodeAlerte
        '
        Me.CodeAlerte.DataPropertyName = "CodeAlerte"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CodeAlerte.DefaultCellStyle = DataGridViewCellStyle7
        Me.CodeAlerte.HeaderText = "Code"
        Me.CodeAlerte.Name = "CodeAlerte"
        Me.CodeAlerte.ReadOnly = True
        Me.CodeAlerte.Width = 60
        '
        'Libelle
        '
        Me.Libelle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Libelle.DataPropertyName = "Libelle"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Libelle.DefaultCellStyle = DataGridViewCellStyle8
        Me.Libelle.HeaderText = "Libelle"
        Me.Libelle.Name = "Libelle"
        Me.Libelle.ReadOnly = True
        '
        'DateLevee
        '
        Me.DateLevee.DataPropertyName = "DateLevee"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DateLevee.DefaultCellStyle = DataGridViewCellStyle9
        Me.DateLevee.HeaderText = "Dt. Levée"
        Me.DateLevee.Name = "DateLevee"
        Me.DateLevee.ReadOnly = True
        '
        'UtilisateurLevee
        '
        Me.UtilisateurLevee.DataPropertyName = "UtilisateurLevee"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UtilisateurLevee.DefaultCellStyle = DataGridViewCellStyle10
        Me.UtilisateurLevee.HeaderText = "Par"
        Me.UtilisateurLevee.Name = "UtilisateurLevee"
        Me.UtilisateurLevee.ReadOnly = True
        '
        'dBindAlertes
        '
        Me.dBindAlertes.DataMember = "Alertes"
        Me.dBindAlertes.DataSource = Me.dBindBovin
        '
        'dBindBovin
        '
        Me.dBindBovin.DataSource = GetType(Lordaren.Elevage.Objets.ManifElevage.BovinPresente)
        '
        'hdrPerformance
        '
        Me.hdrPerformance.Dock = System.Windows.Forms.DockStyle.Top
        Me.hdrPerformance.HeaderVisibleSecondary = False
        Me.hdrPerformance.Location = New System.Drawing.Point(0, 332)
        Me.hdrPerformance.Name = "hdrPerformance"
        '
        'hdrPerformance.Panel
        '
        Me.hdrPerformance.Panel.Controls.Add(Me.grpPerfLaitieres)
        Me.hdrPerformance.Panel.Controls.Add(Me.txtNbRangLactActuelle)
        Me.hdrPerformance.Panel.Controls.Add(Me.cmbCategorie)
        Me.hdrPerformance.Panel.Controls.Add(Me.btnActualiserCategorie)
        Me.hdrPerformance.Panel.Controls.Add(Me.grpDivers)
        Me.hdrPerformance.Size = New System.Drawing.Size(495, 236)
        Me.hdrPerformance.TabIndex = 2
        Me.hdrPerformance.ValuesPrimary.Heading = "Catégorie - Performances laitières"
        Me.hdrPerformance.ValuesPrimary.Image = CType(resources.GetObject("hdrPerformance.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'grpPerfLaitieres
        '
        Me.grpPerfLaitieres.BackColor = System.Drawing.Color.Transparent
        Me.grpPerfLaitieres.Controls.Add(Me.txtNbLaitMeilleurCtle)
        Me.grpPerfLaitieres.Controls.Add(Me.btnActualiserPerfLait)
        Me.grpPerfLaitieres.Controls.Add(Me.DtPick_PerfLaitDtControle)
        Me.grpPerfLaitieres.Controls.Add(Me.txtNbPerfTA)
        Me.grpPerfLaitieres.Controls.Add(Me.txtNbPerfTB)
        Me.grpPerfLaitieres.Controls.Add(Me.txtNbPerfLait)
        Me.grpPerfLaitieres.Controls.Add(Me.txtNbPerfDureeLact)
        Me.grpPerfLaitieres.Controls.Add(Me.txtNbPerfNumLact)
        Me.grpPerfLaitieres.Controls.Add(Me.cmbTypePerfLaitiere)
        Me.grpPerfLaitieres.Location = New System.Drawing.Point(4, 116)
        Me.grpPerfLaitieres.Name = "grpPerfLaitieres"
        Me.grpPerfLaitieres.Size = New System.Drawing.Size(484, 83)
        Me.grpPerfLaitieres.TabIndex = 3
        Me.grpPerfLaitieres.TabStop = False
        Me.grpPerfLaitieres.Text = "Performances laitières"
        '
        'txtNbLaitMeilleurCtle
        '
        Me.txtNbLaitMeilleurCtle.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.txtNbLaitMeilleurCtle.ContentBackColor = System.Drawing.Color.Empty
        Me.txtNbLaitMeilleurCtle.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindBovin, "PerfLaitProdMeilleurControle", True))
        Me.txtNbLaitMeilleurCtle.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtNbLaitMeilleurCtle.ErrorTextColor = System.Drawing.Color.Red
        Me.txtNbLaitMeilleurCtle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNbLaitMeilleurCtle.LabelText = "Lait"
        Me.txtNbLaitMeilleurCtle.Location = New System.Drawing.Point(116, 50)
        Me.txtNbLaitMeilleurCtle.Margin = New System.Windows.Forms.Padding(0)
        Me.txtNbLaitMeilleurCtle.MaximumDecimales = CType(1, Byte)
        Me.txtNbLaitMeilleurCtle.MaximumValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtNbLaitMeilleurCtle.MaxLength = 4
        Me.txtNbLaitMeilleurCtle.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtNbLaitMeilleurCtle.Name = "txtNbLaitMeilleurCtle"
        Me.txtNbLaitMeilleurCtle.Size = New System.Drawing.Size(88, 23)
        Me.txtNbLaitMeilleurCtle.TabIndex = 4
        Me.txtNbLaitMeilleurCtle.TextColor = System.Drawing.Color.Empty
        Me.txtNbLaitMeilleurCtle.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'btnActualiserPerfLait
        '
        Me.btnActualiserPerfLait.Location = New System.Drawing.Point(433, 17)
        Me.btnActualiserPerfLait.Name = "btnActualiserPerfLait"
        Me.btnActualiserPerfLait.Size = New System.Drawing.Size(45, 54)
        Me.btnActualiserPerfLait.StateCommon.Content.Image.ImageH = Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnActualiserPerfLait.StateCommon.Content.Image.ImageV = Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.btnActualiserPerfLait.TabIndex = 8
        Me.btnActualiserPerfLait.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnActualiserPerfLait.Values.Image = CType(resources.GetObject("btnActualiserPerfLait.Values.Image"), System.Drawing.Image)
        Me.btnActualiserPerfLait.Values.Text = ""
        '
        'DtPick_PerfLaitDtControle
        '
        Me.DtPick_PerfLaitDtControle.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.DtPick_PerfLaitDtControle.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindBovin, "PerfLaitDateControle", True))
        Me.DtPick_PerfLaitDtControle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtPick_PerfLaitDtControle.LabelText = "Dt. Cont."
        Me.DtPick_PerfLaitDtControle.Location = New System.Drawing.Point(288, 17)
        Me.DtPick_PerfLaitDtControle.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.DtPick_PerfLaitDtControle.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.DtPick_PerfLaitDtControle.Name = "DtPick_PerfLaitDtControle"
        Me.DtPick_PerfLaitDtControle.Size = New System.Drawing.Size(142, 21)
        Me.DtPick_PerfLaitDtControle.TabIndex = 1
        '
        'txtNbPerfTA
        '
        Me.txtNbPerfTA.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.txtNbPerfTA.ContentBackColor = System.Drawing.Color.Empty
        Me.txtNbPerfTA.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindBovin, "PerfLaitTA305Jours", True))
        Me.txtNbPerfTA.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtNbPerfTA.ErrorTextColor = System.Drawing.Color.Red
        Me.txtNbPerfTA.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNbPerfTA.LabelText = "TA"
        Me.txtNbPerfTA.Location = New System.Drawing.Point(362, 50)
        Me.txtNbPerfTA.Margin = New System.Windows.Forms.Padding(0)
        Me.txtNbPerfTA.MaximumDecimales = CType(1, Byte)
        Me.txtNbPerfTA.MaximumValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtNbPerfTA.MaxLength = 4
        Me.txtNbPerfTA.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtNbPerfTA.Name = "txtNbPerfTA"
        Me.txtNbPerfTA.Size = New System.Drawing.Size(68, 23)
        Me.txtNbPerfTA.TabIndex = 7
        Me.txtNbPerfTA.TextColor = System.Drawing.Color.Empty
        Me.txtNbPerfTA.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtNbPerfTB
        '
        Me.txtNbPerfTB.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.txtNbPerfTB.ContentBackColor = System.Drawing.Color.Empty
        Me.txtNbPerfTB.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindBovin, "PerfLaitTB305Jours", True))
        Me.txtNbPerfTB.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtNbPerfTB.ErrorTextColor = System.Drawing.Color.Red
        Me.txtNbPerfTB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNbPerfTB.LabelText = "TB"
        Me.txtNbPerfTB.Location = New System.Drawing.Point(288, 50)
        Me.txtNbPerfTB.Margin = New System.Windows.Forms.Padding(0)
        Me.txtNbPerfTB.MaximumDecimales = CType(1, Byte)
        Me.txtNbPerfTB.MaximumValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtNbPerfTB.MaxLength = 4
        Me.txtNbPerfTB.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtNbPerfTB.Name = "txtNbPerfTB"
        Me.txtNbPerfTB.Size = New System.Drawing.Size(68, 23)
        Me.txtNbPerfTB.TabIndex = 6
        Me.txtNbPerfTB.TextColor = System.Drawing.Color.Empty
        Me.txtNbPerfTB.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtNbPerfLait
        '
        Me.txtNbPerfLait.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.txtNbPerfLait.ContentBackColor = System.Drawing.Color.Empty
        Me.txtNbPerfLait.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindBovin, "PerfLaitProduction305Jours", True))
        Me.txtNbPerfLait.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtNbPerfLait.ErrorTextColor = System.Drawing.Color.Red
        Me.txtNbPerfLait.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNbPerfLait.LabelText = "Lait"
        Me.txtNbPerfLait.Location = New System.Drawing.Point(194, 50)
        Me.txtNbPerfLait.Margin = New System.Windows.Forms.Padding(0)
        Me.txtNbPerfLait.MaximumValue = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.txtNbPerfLait.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtNbPerfLait.Name = "txtNbPerfLait"
        Me.txtNbPerfLait.Size = New System.Drawing.Size(88, 23)
        Me.txtNbPerfLait.TabIndex = 5
        Me.txtNbPerfLait.TextColor = System.Drawing.Color.Empty
        Me.txtNbPerfLait.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtNbPerfDureeLact
        '
        Me.txtNbPerfDureeLact.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.txtNbPerfDureeLact.ContentBackColor = System.Drawing.Color.Empty
        Me.txtNbPerfDureeLact.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindBovin, "PerfLaitDureeLactation", True))
        Me.txtNbPerfDureeLact.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtNbPerfDureeLact.ErrorTextColor = System.Drawing.Color.Red
        Me.txtNbPerfDureeLact.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNbPerfDureeLact.LabelText = "Durée"
        Me.txtNbPerfDureeLact.Location = New System.Drawing.Point(100, 50)
        Me.txtNbPerfDureeLact.Margin = New System.Windows.Forms.Padding(0)
        Me.txtNbPerfDureeLact.MaximumValue = New Decimal(New Integer() {305, 0, 0, 0})
        Me.txtNbPerfDureeLact.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtNbPerfDureeLact.Name = "txtNbPerfDureeLact"
        Me.txtNbPerfDureeLact.Size = New System.Drawing.Size(88, 23)
        Me.txtNbPerfDureeLact.TabIndex = 3
        Me.txtNbPerfDureeLact.TextColor = System.Drawing.Color.Empty
        Me.txtNbPerfDureeLact.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtNbPerfNumLact
        '
        Me.txtNbPerfNumLact.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.txtNbPerfNumLact.ContentBackColor = System.Drawing.Color.Empty
        Me.txtNbPerfNumLact.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindBovin, "PerfLaitNumeroLactation", True))
        Me.txtNbPerfNumLact.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtNbPerfNumLact.ErrorTextColor = System.Drawing.Color.Red
        Me.txtNbPerfNumLact.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNbPerfNumLact.LabelText = "N° lact."
        Me.txtNbPerfNumLact.Location = New System.Drawing.Point(6, 50)
        Me.txtNbPerfNumLact.Margin = New System.Windows.Forms.Padding(0)
        Me.txtNbPerfNumLact.MaximumValue = New Decimal(New Integer() {20, 0, 0, 0})
        Me.txtNbPerfNumLact.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtNbPerfNumLact.Name = "txtNbPerfNumLact"
        Me.txtNbPerfNumLact.Size = New System.Drawing.Size(90, 23)
        Me.txtNbPerfNumLact.TabIndex = 2
        Me.txtNbPerfNumLact.TextColor = System.Drawing.Color.Empty
        Me.txtNbPerfNumLact.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'cmbTypePerfLaitiere
        '
        Me.cmbTypePerfLaitiere.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.cmbTypePerfLaitiere.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.dBindBovin, "TypePerformanceLaitiere", True))
        Me.cmbTypePerfLaitiere.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTypePerfLaitiere.Location = New System.Drawing.Point(6, 17)
        Me.cmbTypePerfLaitiere.Name = "cmbTypePerfLaitiere"
        Me.cmbTypePerfLaitiere.Size = New System.Drawing.Size(276, 22)
        Me.cmbTypePerfLaitiere.TabIndex = 0
        Me.cmbTypePerfLaitiere.Titre = "Type perf. laitière"
        '
        'txtNbRangLactActuelle
        '
        Me.txtNbRangLactActuelle.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.txtNbRangLactActuelle.ContentBackColor = System.Drawing.Color.Empty
        Me.txtNbRangLactActuelle.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindBovin, "NumeroLactationEnCours", True))
        Me.txtNbRangLactActuelle.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtNbRangLactActuelle.ErrorTextColor = System.Drawing.Color.Red
        Me.txtNbRangLactActuelle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNbRangLactActuelle.LabelText = "Rang lactation actuelle"
        Me.txtNbRangLactActuelle.Location = New System.Drawing.Point(208, 7)
        Me.txtNbRangLactActuelle.Margin = New System.Windows.Forms.Padding(0)
        Me.txtNbRangLactActuelle.MaximumValue = New Decimal(New Integer() {20, 0, 0, 0})
        Me.txtNbRangLactActuelle.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtNbRangLactActuelle.Name = "txtNbRangLactActuelle"
        Me.txtNbRangLactActuelle.Size = New System.Drawing.Size(174, 23)
        Me.txtNbRangLactActuelle.TabIndex = 1
        Me.txtNbRangLactActuelle.TextColor = System.Drawing.Color.Empty
        Me.txtNbRangLactActuelle.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'cmbCategorie
        '
        Me.cmbCategorie.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.cmbCategorie.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.dBindBovin, "CodeCategorie", True))
        Me.cmbCategorie.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategorie.Location = New System.Drawing.Point(4, 7)
        Me.cmbCategorie.Name = "cmbCategorie"
        Me.cmbCategorie.Size = New System.Drawing.Size(198, 22)
        Me.cmbCategorie.TabIndex = 0
        Me.cmbCategorie.Titre = "Catégorie"
        '
        'btnActualiserCategorie
        '
        Me.btnActualiserCategorie.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnActualiserCategorie.Location = New System.Drawing.Point(402, 3)
        Me.btnActualiserCategorie.Name = "btnActualiserCategorie"
        Me.btnActualiserCategorie.Size = New System.Drawing.Size(86, 26)
        Me.btnActualiserCategorie.TabIndex = 4
        Me.btnActualiserCategorie.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnActualiserCategorie.Values.Image = CType(resources.GetObject("btnActualiserCategorie.Values.Image"), System.Drawing.Image)
        Me.btnActualiserCategorie.Values.Text = "Actualiser"
        '
        'grpDivers
        '
        Me.grpDivers.BackColor = System.Drawing.Color.Transparent
        Me.grpDivers.Controls.Add(Me.txtAgePremierVelage)
        Me.grpDivers.Controls.Add(Me.DtPick_DernierVelage)
        Me.grpDivers.Controls.Add(Me.DtPick_PremierVelage)
        Me.grpDivers.Controls.Add(Me.DtPick_DerniereIA)
        Me.grpDivers.Location = New System.Drawing.Point(4, 33)
        Me.grpDivers.Name = "grpDivers"
        Me.grpDivers.Size = New System.Drawing.Size(484, 77)
        Me.grpDivers.TabIndex = 2
        Me.grpDivers.TabStop = False
        Me.grpDivers.Text = "Vêlage / IA"
        '
        'txtAgePremierVelage
        '
        Me.txtAgePremierVelage.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.txtAgePremierVelage.ContentBackColor = System.Drawing.Color.Empty
        Me.txtAgePremierVelage.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindBovin, "AgePremierVelage", True))
        Me.txtAgePremierVelage.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtAgePremierVelage.ErrorTextColor = System.Drawing.Color.Red
        Me.txtAgePremierVelage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgePremierVelage.LabelText = "Age 1er vêl. (mois)"
        Me.txtAgePremierVelage.Location = New System.Drawing.Point(325, 20)
        Me.txtAgePremierVelage.Margin = New System.Windows.Forms.Padding(0)
        Me.txtAgePremierVelage.MaximumValue = New Decimal(New Integer() {-1, -1, -1, 0})
        Me.txtAgePremierVelage.MaxLength = 3
        Me.txtAgePremierVelage.MinimumValue = New Decimal(New Integer() {-1, -1, -1, -2147483648})
        Me.txtAgePremierVelage.Name = "txtAgePremierVelage"
        Me.txtAgePremierVelage.ReadOnly = True
        Me.txtAgePremierVelage.Size = New System.Drawing.Size(154, 23)
        Me.txtAgePremierVelage.TabIndex = 13
        Me.txtAgePremierVelage.TextColor = System.Drawing.Color.Empty
        Me.txtAgePremierVelage.TextEnabled = False
        Me.txtAgePremierVelage.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'DtPick_DernierVelage
        '
        Me.DtPick_DernierVelage.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.DtPick_DernierVelage.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindBovin, "DateDernierVelage", True))
        Me.DtPick_DernierVelage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtPick_DernierVelage.LabelText = "Dernier vêlage"
        Me.DtPick_DernierVelage.Location = New System.Drawing.Point(158, 50)
        Me.DtPick_DernierVelage.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.DtPick_DernierVelage.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.DtPick_DernierVelage.Name = "DtPick_DernierVelage"
        Me.DtPick_DernierVelage.Size = New System.Drawing.Size(161, 21)
        Me.DtPick_DernierVelage.TabIndex = 2
        '
        'DtPick_PremierVelage
        '
        Me.DtPick_PremierVelage.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.DtPick_PremierVelage.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindBovin, "DatePremierVelage", True))
        Me.DtPick_PremierVelage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtPick_PremierVelage.LabelText = "Premier vêlage"
        Me.DtPick_PremierVelage.Location = New System.Drawing.Point(155, 20)
        Me.DtPick_PremierVelage.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.DtPick_PremierVelage.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.DtPick_PremierVelage.Name = "DtPick_PremierVelage"
        Me.DtPick_PremierVelage.Size = New System.Drawing.Size(164, 21)
        Me.DtPick_PremierVelage.TabIndex = 1
        '
        'DtPick_DerniereIA
        '
        Me.DtPick_DerniereIA.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.DtPick_DerniereIA.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindBovin, "DateDerniereIA", True))
        Me.DtPick_DerniereIA.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtPick_DerniereIA.LabelText = "Dernière IA"
        Me.DtPick_DerniereIA.Location = New System.Drawing.Point(5, 20)
        Me.DtPick_DerniereIA.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.DtPick_DerniereIA.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.DtPick_DerniereIA.Name = "DtPick_DerniereIA"
        Me.DtPick_DerniereIA.Size = New System.Drawing.Size(148, 21)
        Me.DtPick_DerniereIA.TabIndex = 0
        '
        'hdrDetenteur
        '
        Me.hdrDetenteur.Dock = System.Windows.Forms.DockStyle.Top
        Me.hdrDetenteur.HeaderVisibleSecondary = False
        Me.hdrDetenteur.Location = New System.Drawing.Point(0, 181)
        Me.hdrDetenteur.Name = "hdrDetenteur"
        '
        'hdrDetenteur.Panel
        '
        Me.hdrDetenteur.Panel.Controls.Add(Me.Btn_RechargeAdresse)
        Me.hdrDetenteur.Panel.Controls.Add(Me.Txt_DET_Adresse1)
        Me.hdrDetenteur.Panel.Controls.Add(Me.Txt_DET_Adresse2)
        Me.hdrDetenteur.Panel.Controls.Add(Me.Txt_DET_NomEleveur)
        Me.hdrDetenteur.Panel.Controls.Add(Me.Txt_DET_Ville)
        Me.hdrDetenteur.Panel.Controls.Add(Me.uChep_DET_NumChep)
        Me.hdrDetenteur.Panel.Controls.Add(Me.Txt_DET_CPostal)
        Me.hdrDetenteur.Size = New System.Drawing.Size(495, 151)
        Me.hdrDetenteur.TabIndex = 1
        Me.hdrDetenteur.ValuesPrimary.Heading = "Détenteur"
        Me.hdrDetenteur.ValuesPrimary.Image = CType(resources.GetObject("hdrDetenteur.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'Btn_RechargeAdresse
        '
        Me.Btn_RechargeAdresse.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Btn_RechargeAdresse.Location = New System.Drawing.Point(5, 67)
        Me.Btn_RechargeAdresse.Name = "Btn_RechargeAdresse"
        Me.Btn_RechargeAdresse.Size = New System.Drawing.Size(93, 38)
        Me.Btn_RechargeAdresse.TabIndex = 6
        Me.Btn_RechargeAdresse.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.Btn_RechargeAdresse.Values.Image = CType(resources.GetObject("Btn_RechargeAdresse.Values.Image"), System.Drawing.Image)
        Me.Btn_RechargeAdresse.Values.Text = "Recharger " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "l'adresse"
        '
        'Txt_DET_Adresse1
        '
        Me.Txt_DET_Adresse1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_DET_Adresse1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_DET_Adresse1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindBovin, "Adr1CheptelDetenteur", True))
        Me.Txt_DET_Adresse1.Location = New System.Drawing.Point(112, 33)
        Me.Txt_DET_Adresse1.MaxLength = 60
        Me.Txt_DET_Adresse1.Name = "Txt_DET_Adresse1"
        Me.Txt_DET_Adresse1.Size = New System.Drawing.Size(376, 23)
        Me.Txt_DET_Adresse1.TabIndex = 2
        '
        'Txt_DET_Adresse2
        '
        Me.Txt_DET_Adresse2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_DET_Adresse2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_DET_Adresse2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindBovin, "Adr2CheptelDetenteur", True))
        Me.Txt_DET_Adresse2.Location = New System.Drawing.Point(112, 60)
        Me.Txt_DET_Adresse2.MaxLength = 60
        Me.Txt_DET_Adresse2.Name = "Txt_DET_Adresse2"
        Me.Txt_DET_Adresse2.Size = New System.Drawing.Size(376, 23)
        Me.Txt_DET_Adresse2.TabIndex = 3
        '
        'Txt_DET_NomEleveur
        '
        Me.Txt_DET_NomEleveur.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_DET_NomEleveur.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_DET_NomEleveur.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindBovin, "NomCheptelDetenteur", True))
        Me.Txt_DET_NomEleveur.Location = New System.Drawing.Point(112, 7)
        Me.Txt_DET_NomEleveur.MaxLength = 60
        Me.Txt_DET_NomEleveur.Name = "Txt_DET_NomEleveur"
        Me.Txt_DET_NomEleveur.Size = New System.Drawing.Size(376, 23)
        Me.Txt_DET_NomEleveur.TabIndex = 1
        '
        'Txt_DET_Ville
        '
        Me.Txt_DET_Ville.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_DET_Ville.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_DET_Ville.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindBovin, "VilleCheptelDetenteur", True))
        Me.Txt_DET_Ville.Location = New System.Drawing.Point(168, 88)
        Me.Txt_DET_Ville.MaxLength = 60
        Me.Txt_DET_Ville.Name = "Txt_DET_Ville"
        Me.Txt_DET_Ville.Size = New System.Drawing.Size(321, 23)
        Me.Txt_DET_Ville.TabIndex = 5
        '
        'uChep_DET_NumChep
        '
        Me.uChep_DET_NumChep.AllowedTiers = Lordaren.InterServices.Objets.TiersFilterMode.Elevage
        Me.uChep_DET_NumChep.AutoLoadTiers = False
        Me.uChep_DET_NumChep.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.uChep_DET_NumChep.DataBindings.Add(New System.Windows.Forms.Binding("NumeroTiers", Me.dBindBovin, "NumeroTiersDetenteur", True))
        Me.uChep_DET_NumChep.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uChep_DET_NumChep.Location = New System.Drawing.Point(3, 7)
        Me.uChep_DET_NumChep.MaxLength = 8
        Me.uChep_DET_NumChep.Name = "uChep_DET_NumChep"
        Me.uChep_DET_NumChep.Size = New System.Drawing.Size(103, 23)
        Me.uChep_DET_NumChep.TabIndex = 0
        '
        'Txt_DET_CPostal
        '
        Me.Txt_DET_CPostal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_DET_CPostal.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindBovin, "CodePostalCheptelDetenteur", True))
        Me.Txt_DET_CPostal.Location = New System.Drawing.Point(112, 88)
        Me.Txt_DET_CPostal.MaxLength = 5
        Me.Txt_DET_CPostal.Name = "Txt_DET_CPostal"
        Me.Txt_DET_CPostal.Size = New System.Drawing.Size(49, 23)
        Me.Txt_DET_CPostal.TabIndex = 4
        '
        'hdrIdentite
        '
        Me.hdrIdentite.Dock = System.Windows.Forms.DockStyle.Top
        Me.hdrIdentite.HeaderVisibleSecondary = False
        Me.hdrIdentite.Location = New System.Drawing.Point(0, 0)
        Me.hdrIdentite.Name = "hdrIdentite"
        '
        'hdrIdentite.Panel
        '
        Me.hdrIdentite.Panel.Controls.Add(Me.btnMajIdentite)
        Me.hdrIdentite.Panel.Controls.Add(Me.txtNumTravail)
        Me.hdrIdentite.Panel.Controls.Add(Me.cmbSexe_Sujet)
        Me.hdrIdentite.Panel.Controls.Add(Me.txtAge_Sujet)
        Me.hdrIdentite.Panel.Controls.Add(Me.txtRace_Mere)
        Me.hdrIdentite.Panel.Controls.Add(Me.txtRace_Pere)
        Me.hdrIdentite.Panel.Controls.Add(Me.txtRace_Sujet)
        Me.hdrIdentite.Panel.Controls.Add(Me.txtNom_Mere)
        Me.hdrIdentite.Panel.Controls.Add(Me.txtNom_Pere)
        Me.hdrIdentite.Panel.Controls.Add(Me.txtNom_Sujet)
        Me.hdrIdentite.Panel.Controls.Add(Me.ctlBovin_Mere)
        Me.hdrIdentite.Panel.Controls.Add(Me.ctlBovin_Pere)
        Me.hdrIdentite.Panel.Controls.Add(Me.ctlBovin_Sujet)
        Me.hdrIdentite.Panel.Controls.Add(Me.txt_ECB_NomGPM)
        Me.hdrIdentite.Panel.Controls.Add(Me.DtPick_ECB_DtNaiss)
        Me.hdrIdentite.Size = New System.Drawing.Size(495, 181)
        Me.hdrIdentite.TabIndex = 0
        Me.hdrIdentite.ValuesPrimary.Description = "ID : {0}"
        Me.hdrIdentite.ValuesPrimary.Heading = "Identité du bovin - Généalogie"
        Me.hdrIdentite.ValuesPrimary.Image = CType(resources.GetObject("hdrIdentite.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'btnMajIdentite
        '
        Me.btnMajIdentite.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMajIdentite.Location = New System.Drawing.Point(402, 114)
        Me.btnMajIdentite.Name = "btnMajIdentite"
        Me.btnMajIdentite.Size = New System.Drawing.Size(86, 26)
        Me.btnMajIdentite.TabIndex = 14
        Me.btnMajIdentite.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnMajIdentite.Values.Image = CType(resources.GetObject("btnMajIdentite.Values.Image"), System.Drawing.Image)
        Me.btnMajIdentite.Values.Text = "Actualiser"
        '
        'txtNumTravail
        '
        Me.txtNumTravail.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.txtNumTravail.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNumTravail.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindBovin, "NumeroTravail", True))
        Me.txtNumTravail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumTravail.LabelText = "N° Travail"
        Me.txtNumTravail.Location = New System.Drawing.Point(159, 5)
        Me.txtNumTravail.MaxLength = 4
        Me.txtNumTravail.Name = "txtNumTravail"
        Me.txtNumTravail.Size = New System.Drawing.Size(129, 22)
        Me.txtNumTravail.TabIndex = 1
        Me.txtNumTravail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtNumTravail.TextBackColor = System.Drawing.Color.Empty
        '
        'cmbSexe_Sujet
        '
        Me.cmbSexe_Sujet.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.cmbSexe_Sujet.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.dBindBovin, "Sexe", True))
        Me.cmbSexe_Sujet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSexe_Sujet.Location = New System.Drawing.Point(288, 5)
        Me.cmbSexe_Sujet.Name = "cmbSexe_Sujet"
        Me.cmbSexe_Sujet.Size = New System.Drawing.Size(122, 22)
        Me.cmbSexe_Sujet.TabIndex = 2
        Me.cmbSexe_Sujet.Titre = "Sexe"
        '
        'txtAge_Sujet
        '
        Me.txtAge_Sujet.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.txtAge_Sujet.ContentBackColor = System.Drawing.Color.Empty
        Me.txtAge_Sujet.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindBovin, "AgeMois", True))
        Me.txtAge_Sujet.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtAge_Sujet.ErrorTextColor = System.Drawing.Color.Red
        Me.txtAge_Sujet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge_Sujet.LabelText = "Age (en mois)"
        Me.txtAge_Sujet.Location = New System.Drawing.Point(5, 116)
        Me.txtAge_Sujet.Margin = New System.Windows.Forms.Padding(0)
        Me.txtAge_Sujet.MaximumValue = New Decimal(New Integer() {-1, -1, -1, 0})
        Me.txtAge_Sujet.MaxLength = 3
        Me.txtAge_Sujet.MinimumValue = New Decimal(New Integer() {-1, -1, -1, -2147483648})
        Me.txtAge_Sujet.Name = "txtAge_Sujet"
        Me.txtAge_Sujet.ReadOnly = True
        Me.txtAge_Sujet.Size = New System.Drawing.Size(141, 23)
        Me.txtAge_Sujet.TabIndex = 12
        Me.txtAge_Sujet.TextColor = System.Drawing.Color.Empty
        Me.txtAge_Sujet.TextEnabled = False
        Me.txtAge_Sujet.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtRace_Mere
        '
        Me.txtRace_Mere.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.txtRace_Mere.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRace_Mere.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindBovin, "CodeRaceMere", True))
        Me.txtRace_Mere.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRace_Mere.LabelText = "Race"
        Me.txtRace_Mere.Location = New System.Drawing.Point(411, 89)
        Me.txtRace_Mere.MaxLength = 20
        Me.txtRace_Mere.Name = "txtRace_Mere"
        Me.txtRace_Mere.Size = New System.Drawing.Size(77, 22)
        Me.txtRace_Mere.TabIndex = 11
        Me.txtRace_Mere.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtRace_Mere.TextBackColor = System.Drawing.Color.Empty
        '
        'txtRace_Pere
        '
        Me.txtRace_Pere.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.txtRace_Pere.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRace_Pere.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindBovin, "CodeRacePere", True))
        Me.txtRace_Pere.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRace_Pere.LabelText = "Race"
        Me.txtRace_Pere.Location = New System.Drawing.Point(411, 61)
        Me.txtRace_Pere.MaxLength = 20
        Me.txtRace_Pere.Name = "txtRace_Pere"
        Me.txtRace_Pere.Size = New System.Drawing.Size(77, 22)
        Me.txtRace_Pere.TabIndex = 8
        Me.txtRace_Pere.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtRace_Pere.TextBackColor = System.Drawing.Color.Empty
        '
        'txtRace_Sujet
        '
        Me.txtRace_Sujet.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.txtRace_Sujet.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRace_Sujet.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindBovin, "CodeRaceSujet", True))
        Me.txtRace_Sujet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRace_Sujet.LabelText = "Race"
        Me.txtRace_Sujet.Location = New System.Drawing.Point(411, 5)
        Me.txtRace_Sujet.MaxLength = 20
        Me.txtRace_Sujet.Name = "txtRace_Sujet"
        Me.txtRace_Sujet.Size = New System.Drawing.Size(77, 22)
        Me.txtRace_Sujet.TabIndex = 3
        Me.txtRace_Sujet.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtRace_Sujet.TextBackColor = System.Drawing.Color.Empty
        '
        'txtNom_Mere
        '
        Me.txtNom_Mere.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.txtNom_Mere.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNom_Mere.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindBovin, "NomMere", True))
        Me.txtNom_Mere.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNom_Mere.LabelText = "Nom"
        Me.txtNom_Mere.Location = New System.Drawing.Point(152, 89)
        Me.txtNom_Mere.MaxLength = 50
        Me.txtNom_Mere.Name = "txtNom_Mere"
        Me.txtNom_Mere.Size = New System.Drawing.Size(258, 22)
        Me.txtNom_Mere.TabIndex = 10
        Me.txtNom_Mere.TextBackColor = System.Drawing.Color.Empty
        '
        'txtNom_Pere
        '
        Me.txtNom_Pere.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.txtNom_Pere.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNom_Pere.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindBovin, "NomPere", True))
        Me.txtNom_Pere.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNom_Pere.LabelText = "Nom"
        Me.txtNom_Pere.Location = New System.Drawing.Point(152, 61)
        Me.txtNom_Pere.MaxLength = 50
        Me.txtNom_Pere.Name = "txtNom_Pere"
        Me.txtNom_Pere.Size = New System.Drawing.Size(258, 22)
        Me.txtNom_Pere.TabIndex = 7
        Me.txtNom_Pere.TextBackColor = System.Drawing.Color.Empty
        '
        'txtNom_Sujet
        '
        Me.txtNom_Sujet.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.txtNom_Sujet.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNom_Sujet.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindBovin, "NomBovin", True))
        Me.txtNom_Sujet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNom_Sujet.LabelText = "Nom"
        Me.txtNom_Sujet.Location = New System.Drawing.Point(152, 34)
        Me.txtNom_Sujet.MaxLength = 50
        Me.txtNom_Sujet.Name = "txtNom_Sujet"
        Me.txtNom_Sujet.Size = New System.Drawing.Size(336, 22)
        Me.txtNom_Sujet.TabIndex = 5
        Me.txtNom_Sujet.TextBackColor = System.Drawing.Color.Empty
        '
        'ctlBovin_Mere
        '
        Me.ctlBovin_Mere.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.ctlBovin_Mere.DataBindings.Add(New System.Windows.Forms.Binding("Bovin", Me.dBindBovin, "NumeroMere", True))
        Me.ctlBovin_Mere.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctlBovin_Mere.LabelText = "Mère"
        Me.ctlBovin_Mere.Location = New System.Drawing.Point(5, 89)
        Me.ctlBovin_Mere.Name = "ctlBovin_Mere"
        Me.ctlBovin_Mere.Size = New System.Drawing.Size(141, 26)
        Me.ctlBovin_Mere.TabIndex = 9
        '
        'ctlBovin_Pere
        '
        Me.ctlBovin_Pere.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.ctlBovin_Pere.DataBindings.Add(New System.Windows.Forms.Binding("Bovin", Me.dBindBovin, "NumeroPere", True))
        Me.ctlBovin_Pere.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctlBovin_Pere.LabelText = "Père"
        Me.ctlBovin_Pere.Location = New System.Drawing.Point(5, 61)
        Me.ctlBovin_Pere.Name = "ctlBovin_Pere"
        Me.ctlBovin_Pere.Size = New System.Drawing.Size(141, 33)
        Me.ctlBovin_Pere.TabIndex = 6
        '
        'ctlBovin_Sujet
        '
        Me.ctlBovin_Sujet.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.ctlBovin_Sujet.DataBindings.Add(New System.Windows.Forms.Binding("Bovin", Me.dBindBovin, "NumeroBovin", True))
        Me.ctlBovin_Sujet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctlBovin_Sujet.LabelText = "N° IPG"
        Me.ctlBovin_Sujet.Location = New System.Drawing.Point(5, 5)
        Me.ctlBovin_Sujet.Name = "ctlBovin_Sujet"
        Me.ctlBovin_Sujet.NumeroBovinEnabled = False
        Me.ctlBovin_Sujet.PaysBovinEnabled = False
        Me.ctlBovin_Sujet.Size = New System.Drawing.Size(150, 30)
        Me.ctlBovin_Sujet.TabIndex = 0
        '
        'txt_ECB_NomGPM
        '
        Me.txt_ECB_NomGPM.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.txt_ECB_NomGPM.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_ECB_NomGPM.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindBovin, "NomGrandPereMaternel", True))
        Me.txt_ECB_NomGPM.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ECB_NomGPM.LabelText = "Nom Grand-Père Maternel"
        Me.txt_ECB_NomGPM.Location = New System.Drawing.Point(152, 116)
        Me.txt_ECB_NomGPM.MaxLength = 20
        Me.txt_ECB_NomGPM.Name = "txt_ECB_NomGPM"
        Me.txt_ECB_NomGPM.Size = New System.Drawing.Size(231, 22)
        Me.txt_ECB_NomGPM.TabIndex = 13
        Me.txt_ECB_NomGPM.TextBackColor = System.Drawing.Color.Empty
        '
        'DtPick_ECB_DtNaiss
        '
        Me.DtPick_ECB_DtNaiss.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.DtPick_ECB_DtNaiss.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindBovin, "DateNaissance", True))
        Me.DtPick_ECB_DtNaiss.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtPick_ECB_DtNaiss.LabelText = "Né(e) le"
        Me.DtPick_ECB_DtNaiss.Location = New System.Drawing.Point(5, 35)
        Me.DtPick_ECB_DtNaiss.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.DtPick_ECB_DtNaiss.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.DtPick_ECB_DtNaiss.Name = "DtPick_ECB_DtNaiss"
        Me.DtPick_ECB_DtNaiss.Size = New System.Drawing.Size(141, 21)
        Me.DtPick_ECB_DtNaiss.TabIndex = 4
        '
        'Btn_ModifierBovin
        '
        Me.Btn_ModifierBovin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Btn_ModifierBovin.Enabled = False
        Me.Btn_ModifierBovin.Location = New System.Drawing.Point(73, 669)
        Me.Btn_ModifierBovin.Name = "Btn_ModifierBovin"
        Me.Btn_ModifierBovin.Size = New System.Drawing.Size(72, 26)
        Me.Btn_ModifierBovin.TabIndex = 5
        Me.Btn_ModifierBovin.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.Btn_ModifierBovin.Values.Image = CType(resources.GetObject("Btn_ModifierBovin.Values.Image"), System.Drawing.Image)
        Me.Btn_ModifierBovin.Values.Text = "Modifier"
        '
        'Btn_SupprimerBovin
        '
        Me.Btn_SupprimerBovin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Btn_SupprimerBovin.Enabled = False
        Me.Btn_SupprimerBovin.Location = New System.Drawing.Point(151, 669)
        Me.Btn_SupprimerBovin.Name = "Btn_SupprimerBovin"
        Me.Btn_SupprimerBovin.Size = New System.Drawing.Size(86, 26)
        Me.Btn_SupprimerBovin.TabIndex = 6
        Me.Btn_SupprimerBovin.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.Btn_SupprimerBovin.Values.Image = CType(resources.GetObject("Btn_SupprimerBovin.Values.Image"), System.Drawing.Image)
        Me.Btn_SupprimerBovin.Values.Text = "Supprimer"
        '
        'Btn_AjouterBovin
        '
        Me.Btn_AjouterBovin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Btn_AjouterBovin.Enabled = False
        Me.Btn_AjouterBovin.Location = New System.Drawing.Point(3, 669)
        Me.Btn_AjouterBovin.Name = "Btn_AjouterBovin"
        Me.Btn_AjouterBovin.Size = New System.Drawing.Size(64, 26)
        Me.Btn_AjouterBovin.TabIndex = 4
        Me.Btn_AjouterBovin.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.Btn_AjouterBovin.Values.Image = CType(resources.GetObject("Btn_AjouterBovin.Values.Image"), System.Drawing.Image)
        Me.Btn_AjouterBovin.Values.Text = "Ajouter"
        '
        'Btn_EffacerBovin
        '
        Me.Btn_EffacerBovin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_EffacerBovin.Enabled = False
        Me.Btn_EffacerBovin.Location = New System.Drawing.Point(535, 669)
        Me.Btn_EffacerBovin.Name = "Btn_EffacerBovin"
        Me.Btn_EffacerBovin.Size = New System.Drawing.Size(64, 26)
        Me.Btn_EffacerBovin.TabIndex = 9
        Me.Btn_EffacerBovin.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.Btn_EffacerBovin.Values.Image = CType(resources.GetObject("Btn_EffacerBovin.Values.Image"), System.Drawing.Image)
        Me.Btn_EffacerBovin.Values.Text = "Effacer"
        '
        'Btn_Fermer
        '
        Me.Btn_Fermer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Fermer.Location = New System.Drawing.Point(1045, 10)
        Me.Btn_Fermer.Name = "Btn_Fermer"
        Me.Btn_Fermer.Size = New System.Drawing.Size(65, 26)
        Me.Btn_Fermer.TabIndex = 4
        Me.Btn_Fermer.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.Btn_Fermer.Values.Image = CType(resources.GetObject("Btn_Fermer.Values.Image"), System.Drawing.Image)
        Me.Btn_Fermer.Values.Text = "Fermer"
        '
        'ctlAnnee
        '
        Me.ctlAnnee.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctlAnnee.Location = New System.Drawing.Point(0, 13)
        Me.ctlAnnee.Name = "ctlAnnee"
        Me.ctlAnnee.Size = New System.Drawing.Size(98, 22)
        Me.ctlAnnee.TabIndex = 0
        '
        'hdrListeBovins
        '
        Me.hdrListeBovins.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hdrListeBovins.HeaderVisibleSecondary = False
        Me.hdrListeBovins.Location = New System.Drawing.Point(0, 42)
        Me.hdrListeBovins.Name = "hdrListeBovins"
        '
        'hdrListeBovins.Panel
        '
        Me.hdrListeBovins.Panel.Controls.Add(Me.Btn_SavePanneauBovin)
        Me.hdrListeBovins.Panel.Controls.Add(Me.multiSelBovins)
        Me.hdrListeBovins.Panel.Controls.Add(Me.btnActualiserListe)
        Me.hdrListeBovins.Panel.Controls.Add(Me.ctlBovin_LoadBovin)
        Me.hdrListeBovins.Panel.Controls.Add(Me.btnAddBovin)
        Me.hdrListeBovins.Panel.Controls.Add(Me.dGridBovins)
        Me.hdrListeBovins.Panel.Controls.Add(Me.Btn_ModifierBovin)
        Me.hdrListeBovins.Panel.Controls.Add(Me.Btn_AjouterBovin)
        Me.hdrListeBovins.Panel.Controls.Add(Me.Btn_SupprimerBovin)
        Me.hdrListeBovins.Panel.Controls.Add(Me.Btn_PrintPanneauBovin)
        Me.hdrListeBovins.Panel.Controls.Add(Me.Btn_EffacerBovin)
        Me.hdrListeBovins.Size = New System.Drawing.Size(609, 729)
        Me.hdrListeBovins.TabIndex = 3
        Me.hdrListeBovins.ValuesPrimary.Description = "Nb : {0}"
        Me.hdrListeBovins.ValuesPrimary.Heading = "Liste des bovins"
        Me.hdrListeBovins.ValuesPrimary.Image = CType(resources.GetObject("hdrListeBovins.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'multiSelBovins
        '
        Me.multiSelBovins.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.multiSelBovins.Location = New System.Drawing.Point(5, 631)
        Me.multiSelBovins.MaximumSize = New System.Drawing.Size(50, 31)
        Me.multiSelBovins.MinimumSize = New System.Drawing.Size(50, 31)
        Me.multiSelBovins.Name = "multiSelBovins"
        Me.multiSelBovins.Size = New System.Drawing.Size(50, 31)
        Me.multiSelBovins.TabIndex = 3
        '
        'btnActualiserListe
        '
        Me.btnActualiserListe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnActualiserListe.Location = New System.Drawing.Point(324, 631)
        Me.btnActualiserListe.Name = "btnActualiserListe"
        Me.btnActualiserListe.Size = New System.Drawing.Size(275, 31)
        Me.btnActualiserListe.TabIndex = 10
        Me.btnActualiserListe.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnActualiserListe.Values.Image = CType(resources.GetObject("btnActualiserListe.Values.Image"), System.Drawing.Image)
        Me.btnActualiserListe.Values.Text = "Actualiser les bovins sélectionnés (Cat. - Perf.)"
        '
        'ctlBovin_LoadBovin
        '
        Me.ctlBovin_LoadBovin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ctlBovin_LoadBovin.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.[Default]
        Me.ctlBovin_LoadBovin.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctlBovin_LoadBovin.LabelText = "Ajouter le bovin"
        Me.ctlBovin_LoadBovin.Location = New System.Drawing.Point(61, 636)
        Me.ctlBovin_LoadBovin.Name = "ctlBovin_LoadBovin"
        Me.ctlBovin_LoadBovin.Size = New System.Drawing.Size(197, 27)
        Me.ctlBovin_LoadBovin.TabIndex = 1
        '
        'Txt_Date_Manifestation
        '
        Me.Txt_Date_Manifestation.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindEvenement, "DateManifestation", True))
        Me.Txt_Date_Manifestation.DateEnabled = False
        Me.Txt_Date_Manifestation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Date_Manifestation.LabelText = "Date"
        Me.Txt_Date_Manifestation.Location = New System.Drawing.Point(106, 13)
        Me.Txt_Date_Manifestation.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.Txt_Date_Manifestation.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.Txt_Date_Manifestation.Name = "Txt_Date_Manifestation"
        Me.Txt_Date_Manifestation.Size = New System.Drawing.Size(122, 21)
        Me.Txt_Date_Manifestation.TabIndex = 1
        '
        'dBindEvenement
        '
        Me.dBindEvenement.DataSource = GetType(Lordaren.Elevage.Objets.ManifElevage.Evenement)
        '
        'cmbManifestation
        '
        Me.cmbManifestation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbManifestation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbManifestation.Location = New System.Drawing.Point(234, 13)
        Me.cmbManifestation.Name = "cmbManifestation"
        Me.cmbManifestation.Size = New System.Drawing.Size(620, 22)
        Me.cmbManifestation.TabIndex = 2
        Me.cmbManifestation.Titre = "Manifestation"
        '
        'btnDernMajIC
        '
        Me.btnDernMajIC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDernMajIC.Location = New System.Drawing.Point(904, 10)
        Me.btnDernMajIC.Name = "btnDernMajIC"
        Me.btnDernMajIC.Size = New System.Drawing.Size(135, 26)
        Me.btnDernMajIC.TabIndex = 8
        Me.btnDernMajIC.Values.DropDownArrowColor = System.Drawing.Color.Empty
        Me.btnDernMajIC.Values.Image = CType(resources.GetObject("btnDernMajIC.Values.Image"), System.Drawing.Image)
        Me.btnDernMajIC.Values.Text = "Info. Màj Infocentre"
        '
        'GestBovinInscritManif
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1122, 796)
        Me.Controls.Add(Me.btnDernMajIC)
        Me.Controls.Add(Me.cmbManifestation)
        Me.Controls.Add(Me.Txt_Date_Manifestation)
        Me.Controls.Add(Me.hdrListeBovins)
        Me.Controls.Add(Me.ctlAnnee)
        Me.Controls.Add(Me.Pan_MajBovin)
        Me.Controls.Add(Me.Btn_Fermer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "GestBovinInscritManif"
        Me.ShowStatusStrip = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Concours - Gestion des animaux inscrits"
        Me.Controls.SetChildIndex(Me.Btn_Fermer, 0)
        Me.Controls.SetChildIndex(Me.Pan_MajBovin, 0)
        Me.Controls.SetChildIndex(Me.ctlAnnee, 0)
        Me.Controls.SetChildIndex(Me.hdrListeBovins, 0)
        Me.Controls.SetChildIndex(Me.Txt_Date_Manifestation, 0)
        Me.Controls.SetChildIndex(Me.cmbManifestation, 0)
        Me.Controls.SetChildIndex(Me.btnDernMajIC, 0)
        CType(Me.dGridBovins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dBindListeBovin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan_MajBovin.ResumeLayout(False)
        CType(Me.hdrAlertes.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hdrAlertes.Panel.ResumeLayout(False)
        CType(Me.hdrAlertes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dGridAlertes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dBindAlertes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dBindBovin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hdrPerformance.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hdrPerformance.Panel.ResumeLayout(False)
        CType(Me.hdrPerformance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPerfLaitieres.ResumeLayout(False)
        CType(Me.txtNbLaitMeilleurCtle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtPick_PerfLaitDtControle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNbPerfTA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNbPerfTB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNbPerfLait, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNbPerfDureeLact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNbPerfNumLact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTypePerfLaitiere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNbRangLactActuelle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCategorie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDivers.ResumeLayout(False)
        CType(Me.txtAgePremierVelage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtPick_DernierVelage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtPick_PremierVelage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtPick_DerniereIA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hdrDetenteur.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hdrDetenteur.Panel.ResumeLayout(False)
        Me.hdrDetenteur.Panel.PerformLayout()
        CType(Me.hdrDetenteur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uChep_DET_NumChep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hdrIdentite.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hdrIdentite.Panel.ResumeLayout(False)
        CType(Me.hdrIdentite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumTravail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSexe_Sujet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAge_Sujet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRace_Mere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRace_Pere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRace_Sujet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNom_Mere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNom_Pere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNom_Sujet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlBovin_Mere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlBovin_Pere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlBovin_Sujet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_ECB_NomGPM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtPick_ECB_DtNaiss, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlAnnee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hdrListeBovins.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hdrListeBovins.Panel.ResumeLayout(False)
        CType(Me.hdrListeBovins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.multiSelBovins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlBovin_LoadBovin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt_Date_Manifestation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dBindEvenement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbManifestation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class

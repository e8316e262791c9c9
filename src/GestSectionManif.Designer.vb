Imports Krypton.Toolkit
Imports GallaTor.Winforms.KryptonToolkit.Controls
Imports GallaTor.Winforms.KryptonToolkit.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class GestSectionManif
    Inherits BaseForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GestSectionManif))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Btn_New_Section = New Krypton.Toolkit.KryptonButton()
        Me.Btn_Effacer_Section = New Krypton.Toolkit.KryptonButton()
        Me.Btn_Supprimer_Section = New Krypton.Toolkit.KryptonButton()
        Me.Btn_Modifier_Section = New Krypton.Toolkit.KryptonButton()
        Me.Btn_Ajouter_Section = New Krypton.Toolkit.KryptonButton()
        Me.cmbSexe = New LabeledComboBox()
        Me.dBindSectionMaj = New System.Windows.Forms.BindingSource(Me.components)
        Me.Btn_Down_Section = New Krypton.Toolkit.KryptonButton()
        Me.Btn_Up_Section = New Krypton.Toolkit.KryptonButton()
        Me.cmbCategorie = New LabeledComboBox()
        Me.Txt_Description = New Krypton.Toolkit.KryptonTextBox()
        Me.dGridSections = New GallaTor.Winforms.KryptonToolkit.Controls.DataGridView()
        Me.Col_NumOrdre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Sexe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_CatTouteLettres = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumeroLactationMinimum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumeroLactationMaximum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAgeMinimum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAgeMaximum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NbBovinsAffectes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dBindListeSections = New System.Windows.Forms.BindingSource(Me.components)
        Me.Btn_Fermer = New Krypton.Toolkit.KryptonButton()
        Me.dBindManifestation = New System.Windows.Forms.BindingSource(Me.components)
        Me.dBindListeRaces = New System.Windows.Forms.BindingSource(Me.components)
        Me.ctlAnnee = New AnneeSelector()
        Me.DtPick_DateManifestation = New LabeledDateSelector()
        Me.Btn_New_Race = New Krypton.Toolkit.KryptonButton()
        Me.Btn_Effacer_Race = New Krypton.Toolkit.KryptonButton()
        Me.Btn_Supprimer_Race = New Krypton.Toolkit.KryptonButton()
        Me.Btn_Modifier_Race = New Krypton.Toolkit.KryptonButton()
        Me.Btn_Ajouter_Race = New Krypton.Toolkit.KryptonButton()
        Me.Btn_Down_Race = New Krypton.Toolkit.KryptonButton()
        Me.Btn_Up_Race = New Krypton.Toolkit.KryptonButton()
        Me.cmbRefRace = New LabeledComboBox()
        Me.dBindRaceMaj = New System.Windows.Forms.BindingSource(Me.components)
        Me.Txt_RaceLibelle = New Krypton.Toolkit.KryptonTextBox()
        Me.dGridRaces = New GallaTor.Winforms.KryptonToolkit.Controls.DataGridView()
        Me.Col_Ordre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CodeRace = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Libelle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDateEnvoiCatalogue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KryptonGroup1 = New Krypton.Toolkit.KryptonGroup()
        Me.cmbManifestation = New LabeledComboBox()
        Me.KryptonLabel1 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroup2 = New Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel2 = New Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroup3 = New Krypton.Toolkit.KryptonGroup()
        Me.btnAffecterBovins = New Krypton.Toolkit.KryptonButton()
        Me.txtNum_AgeMaximum = New DecimalTextBox()
        Me.txtNum_AgeMinimum = New DecimalTextBox()
        Me.txtNum_LactationMax = New DecimalTextBox()
        Me.txtNum_LactationMin = New DecimalTextBox()
        Me.Lbl_Tit_Sections = New Krypton.Toolkit.KryptonLabel()
        CType(Me.cmbSexe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dBindSectionMaj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCategorie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dGridSections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dBindListeSections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dBindManifestation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dBindListeRaces, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctlAnnee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtPick_DateManifestation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRefRace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dBindRaceMaj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dGridRaces, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        CType(Me.cmbManifestation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup2.Panel.SuspendLayout()
        CType(Me.KryptonGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup3.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup3.Panel.SuspendLayout()
        CType(Me.txtNum_AgeMaximum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNum_AgeMinimum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNum_LactationMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNum_LactationMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn_New_Section
        '
        Me.Btn_New_Section.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Btn_New_Section.Location = New System.Drawing.Point(6, 184)
        Me.Btn_New_Section.Name = "Btn_New_Section"
        Me.Btn_New_Section.Size = New System.Drawing.Size(24, 26)
        Me.Btn_New_Section.TabIndex = 2
        Me.Btn_New_Section.Values.DropDownArrowColor = New System.Nullable(Of System.Drawing.Color)(System.Drawing.Color.Empty)
        Me.Btn_New_Section.Values.Image = CType(resources.GetObject("Btn_New_Section.Values.Image"), System.Drawing.Image)
        Me.Btn_New_Section.Values.Text = ""
        '
        'Btn_Effacer_Section
        '
        Me.Btn_Effacer_Section.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Effacer_Section.Enabled = False
        Me.Btn_Effacer_Section.Location = New System.Drawing.Point(993, 184)
        Me.Btn_Effacer_Section.Name = "Btn_Effacer_Section"
        Me.Btn_Effacer_Section.Size = New System.Drawing.Size(24, 26)
        Me.Btn_Effacer_Section.TabIndex = 13
        Me.Btn_Effacer_Section.Values.DropDownArrowColor = New System.Nullable(Of System.Drawing.Color)(System.Drawing.Color.Empty)
        Me.Btn_Effacer_Section.Values.Image = CType(resources.GetObject("Btn_Effacer_Section.Values.Image"), System.Drawing.Image)
        Me.Btn_Effacer_Section.Values.Text = ""
        '
        'Btn_Supprimer_Section
        '
        Me.Btn_Supprimer_Section.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Supprimer_Section.Enabled = False
        Me.Btn_Supprimer_Section.Location = New System.Drawing.Point(960, 184)
        Me.Btn_Supprimer_Section.Name = "Btn_Supprimer_Section"
        Me.Btn_Supprimer_Section.Size = New System.Drawing.Size(24, 26)
        Me.Btn_Supprimer_Section.TabIndex = 12
        Me.Btn_Supprimer_Section.Values.DropDownArrowColor = New System.Nullable(Of System.Drawing.Color)(System.Drawing.Color.Empty)
        Me.Btn_Supprimer_Section.Values.Image = CType(resources.GetObject("Btn_Supprimer_Section.Values.Image"), System.Drawing.Image)
        Me.Btn_Supprimer_Section.Values.Text = ""
        '
        'Btn_Modifier_Section
        '
        Me.Btn_Modifier_Section.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Modifier_Section.Enabled = False
        Me.Btn_Modifier_Section.Location = New System.Drawing.Point(927, 184)
        Me.Btn_Modifier_Section.Name = "Btn_Modifier_Section"
        Me.Btn_Modifier_Section.Size = New System.Drawing.Size(24, 26)
        Me.Btn_Modifier_Section.TabIndex = 11
        Me.Btn_Modifier_Section.Values.DropDownArrowColor = New System.Nullable(Of System.Drawing.Color)(System.Drawing.Color.Empty)
        Me.Btn_Modifier_Section.Values.Image = CType(resources.GetObject("Btn_Modifier_Section.Values.Image"), System.Drawing.Image)
        Me.Btn_Modifier_Section.Values.Text = ""
        '
        'Btn_Ajouter_Section
        '
        Me.Btn_Ajouter_Section.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Ajouter_Section.Enabled = False
        Me.Btn_Ajouter_Section.Location = New System.Drawing.Point(896, 184)
        Me.Btn_Ajouter_Section.Name = "Btn_Ajouter_Section"
        Me.Btn_Ajouter_Section.Size = New System.Drawing.Size(24, 26)
        Me.Btn_Ajouter_Section.TabIndex = 10
        Me.Btn_Ajouter_Section.Values.DropDownArrowColor = New System.Nullable(Of System.Drawing.Color)(System.Drawing.Color.Empty)
        Me.Btn_Ajouter_Section.Values.Image = CType(resources.GetObject("Btn_Ajouter_Section.Values.Image"), System.Drawing.Image)
        Me.Btn_Ajouter_Section.Values.Text = ""
        '
        'cmbSexe
        '
        Me.cmbSexe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbSexe.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.AutoWinFormsControl
        Me.cmbSexe.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.dBindSectionMaj, "Sexe", True))
        Me.cmbSexe.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmbSexe.Location = New System.Drawing.Point(269, 186)
        Me.cmbSexe.Name = "cmbSexe"
        Me.cmbSexe.ShowLabel = False
        Me.cmbSexe.Size = New System.Drawing.Size(85, 19)
        Me.cmbSexe.TabIndex = 4
        Me.cmbSexe.Titre = "Sexe"
        '
        'dBindSectionMaj
        '
        Me.dBindSectionMaj.DataSource = GetType(Lordaren.Elevage.Objets.ManifElevage.Section)
        '
        'Btn_Down_Section
        '
        Me.Btn_Down_Section.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Down_Section.Location = New System.Drawing.Point(914, 92)
        Me.Btn_Down_Section.Name = "Btn_Down_Section"
        Me.Btn_Down_Section.Size = New System.Drawing.Size(90, 27)
        Me.Btn_Down_Section.TabIndex = 15
        Me.Btn_Down_Section.Values.DropDownArrowColor = New System.Nullable(Of System.Drawing.Color)(System.Drawing.Color.Empty)
        Me.Btn_Down_Section.Values.Image = CType(resources.GetObject("Btn_Down_Section.Values.Image"), System.Drawing.Image)
        Me.Btn_Down_Section.Values.Text = "Descendre"
        '
        'Btn_Up_Section
        '
        Me.Btn_Up_Section.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Up_Section.Location = New System.Drawing.Point(914, 59)
        Me.Btn_Up_Section.Name = "Btn_Up_Section"
        Me.Btn_Up_Section.Size = New System.Drawing.Size(90, 27)
        Me.Btn_Up_Section.TabIndex = 14
        Me.Btn_Up_Section.Values.DropDownArrowColor = New System.Nullable(Of System.Drawing.Color)(System.Drawing.Color.Empty)
        Me.Btn_Up_Section.Values.Image = CType(resources.GetObject("Btn_Up_Section.Values.Image"), System.Drawing.Image)
        Me.Btn_Up_Section.Values.Text = "Monter"
        '
        'cmbCategorie
        '
        Me.cmbCategorie.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbCategorie.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.AutoWinFormsControl
        Me.cmbCategorie.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.dBindSectionMaj, "CodeCategorie", True))
        Me.cmbCategorie.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmbCategorie.Location = New System.Drawing.Point(360, 186)
        Me.cmbCategorie.Name = "cmbCategorie"
        Me.cmbCategorie.ShowLabel = False
        Me.cmbCategorie.Size = New System.Drawing.Size(153, 19)
        Me.cmbCategorie.TabIndex = 5
        Me.cmbCategorie.Titre = "Categorie"
        '
        'Txt_Description
        '
        Me.Txt_Description.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Txt_Description.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindSectionMaj, "Description", True))
        Me.Txt_Description.Location = New System.Drawing.Point(36, 187)
        Me.Txt_Description.MaxLength = 60
        Me.Txt_Description.Name = "Txt_Description"
        Me.Txt_Description.Size = New System.Drawing.Size(227, 20)
        Me.Txt_Description.TabIndex = 3
        '
        'dGridSections
        '
        Me.dGridSections.AllowUserToAddRows = False
        Me.dGridSections.AllowUserToDeleteRows = False
        Me.dGridSections.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(198, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.White
        Me.dGridSections.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dGridSections.Anchor = CType((((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Top) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dGridSections.AutoGenerateColumns = False
        Me.dGridSections.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dGridSections.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_NumOrdre, Me.col_Description, Me.Col_Sexe, Me.col_CatTouteLettres, Me.NumeroLactationMinimum, Me.NumeroLactationMaximum, Me.colAgeMinimum, Me.colAgeMaximum, Me.NbBovinsAffectes})
        Me.dGridSections.DataSource = Me.dBindListeSections
        Me.dGridSections.DisableContextMenu = False
        Me.dGridSections.DisableTopLeftMenu = False
        Me.dGridSections.Location = New System.Drawing.Point(6, 25)
        Me.dGridSections.MultiSelect = False
        Me.dGridSections.Name = "dGridSections"
        Me.dGridSections.ReadOnly = True
        Me.dGridSections.RowHeadersWidth = 18
        Me.dGridSections.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dGridSections.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dGridSections.Size = New System.Drawing.Size(890, 153)
        Me.dGridSections.TabIndex = 1
        Me.dGridSections.TabStop = False
        '
        'Col_NumOrdre
        '
        Me.Col_NumOrdre.DataPropertyName = "NumOrdre"
        Me.Col_NumOrdre.FillWeight = 25.0!
        Me.Col_NumOrdre.HeaderText = "N°"
        Me.Col_NumOrdre.Name = "Col_NumOrdre"
        Me.Col_NumOrdre.ReadOnly = True
        Me.Col_NumOrdre.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_NumOrdre.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_NumOrdre.Width = 25
        '
        'col_Description
        '
        Me.col_Description.DataPropertyName = "Description"
        Me.col_Description.FillWeight = 220.0!
        Me.col_Description.HeaderText = "Titre de la section"
        Me.col_Description.MaxInputLength = 60
        Me.col_Description.Name = "col_Description"
        Me.col_Description.ReadOnly = True
        Me.col_Description.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_Description.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.col_Description.Width = 220
        '
        'Col_Sexe
        '
        Me.Col_Sexe.DataPropertyName = "SexeLibelle"
        Me.Col_Sexe.HeaderText = "Sexe"
        Me.Col_Sexe.Name = "Col_Sexe"
        Me.Col_Sexe.ReadOnly = True
        Me.Col_Sexe.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_Sexe.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'col_CatTouteLettres
        '
        Me.col_CatTouteLettres.DataPropertyName = "LibelleCategorie"
        Me.col_CatTouteLettres.FillWeight = 150.0!
        Me.col_CatTouteLettres.HeaderText = "Catégorie"
        Me.col_CatTouteLettres.Name = "col_CatTouteLettres"
        Me.col_CatTouteLettres.ReadOnly = True
        Me.col_CatTouteLettres.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.col_CatTouteLettres.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.col_CatTouteLettres.Width = 150
        '
        'NumeroLactationMinimum
        '
        Me.NumeroLactationMinimum.DataPropertyName = "LibelleNumeroLactationMinimum"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NumeroLactationMinimum.DefaultCellStyle = DataGridViewCellStyle12
        Me.NumeroLactationMinimum.HeaderText = "Lact. Min."
        Me.NumeroLactationMinimum.Name = "NumeroLactationMinimum"
        Me.NumeroLactationMinimum.ReadOnly = True
        Me.NumeroLactationMinimum.Width = 70
        '
        'NumeroLactationMaximum
        '
        Me.NumeroLactationMaximum.DataPropertyName = "LibelleNumeroLactationMaximum"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NumeroLactationMaximum.DefaultCellStyle = DataGridViewCellStyle13
        Me.NumeroLactationMaximum.HeaderText = "Lact. Max"
        Me.NumeroLactationMaximum.Name = "NumeroLactationMaximum"
        Me.NumeroLactationMaximum.ReadOnly = True
        Me.NumeroLactationMaximum.Width = 70
        '
        'colAgeMinimum
        '
        Me.colAgeMinimum.DataPropertyName = "LibelleAgeMinimum"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colAgeMinimum.DefaultCellStyle = DataGridViewCellStyle14
        Me.colAgeMinimum.HeaderText = "Age Min."
        Me.colAgeMinimum.Name = "colAgeMinimum"
        Me.colAgeMinimum.ReadOnly = True
        Me.colAgeMinimum.Width = 70
        '
        'colAgeMaximum
        '
        Me.colAgeMaximum.DataPropertyName = "LibelleAgeMaximum"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colAgeMaximum.DefaultCellStyle = DataGridViewCellStyle15
        Me.colAgeMaximum.HeaderText = "Age Max."
        Me.colAgeMaximum.Name = "colAgeMaximum"
        Me.colAgeMaximum.ReadOnly = True
        Me.colAgeMaximum.Width = 70
        '
        'NbBovinsAffectes
        '
        Me.NbBovinsAffectes.DataPropertyName = "NbBovinsAffectes"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NbBovinsAffectes.DefaultCellStyle = DataGridViewCellStyle16
        Me.NbBovinsAffectes.HeaderText = "Nb. bov."
        Me.NbBovinsAffectes.Name = "NbBovinsAffectes"
        Me.NbBovinsAffectes.ReadOnly = True
        Me.NbBovinsAffectes.Width = 70
        '
        'dBindListeSections
        '
        Me.dBindListeSections.AllowNew = False
        Me.dBindListeSections.DataSource = GetType(Lordaren.Elevage.Objets.ManifElevage.Section)
        '
        'Btn_Fermer
        '
        Me.Btn_Fermer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Fermer.Location = New System.Drawing.Point(948, 25)
        Me.Btn_Fermer.Name = "Btn_Fermer"
        Me.Btn_Fermer.Size = New System.Drawing.Size(69, 26)
        Me.Btn_Fermer.TabIndex = 4
        Me.Btn_Fermer.Values.DropDownArrowColor = New System.Nullable(Of System.Drawing.Color)(System.Drawing.Color.Empty)
        Me.Btn_Fermer.Values.Image = CType(resources.GetObject("Btn_Fermer.Values.Image"), System.Drawing.Image)
        Me.Btn_Fermer.Values.Text = "Fermer"
        '
        'dBindManifestation
        '
        Me.dBindManifestation.DataSource = GetType(Lordaren.Elevage.Objets.ManifElevage.Evenement)
        '
        'dBindListeRaces
        '
        Me.dBindListeRaces.DataSource = GetType(Lordaren.Elevage.Objets.ManifElevage.Groupe)
        '
        'ctlAnnee
        '
        Me.ctlAnnee.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.AutoWinFormsControl
        Me.ctlAnnee.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctlAnnee.Location = New System.Drawing.Point(6, 29)
        Me.ctlAnnee.Name = "ctlAnnee"
        Me.ctlAnnee.Size = New System.Drawing.Size(96, 19)
        Me.ctlAnnee.TabIndex = 0
        '
        'DtPick_DateManifestation
        '
        Me.DtPick_DateManifestation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DtPick_DateManifestation.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.AutoWinFormsControl
        Me.DtPick_DateManifestation.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindManifestation, "DateManifestation", True))
        Me.DtPick_DateManifestation.DateEnabled = False
        Me.DtPick_DateManifestation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtPick_DateManifestation.LabelText = "Date"
        Me.DtPick_DateManifestation.Location = New System.Drawing.Point(821, 29)
        Me.DtPick_DateManifestation.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.DtPick_DateManifestation.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.DtPick_DateManifestation.Name = "DtPick_DateManifestation"
        Me.DtPick_DateManifestation.Size = New System.Drawing.Size(121, 18)
        Me.DtPick_DateManifestation.TabIndex = 3
        Me.DtPick_DateManifestation.TabStop = False
        '
        'Btn_New_Race
        '
        Me.Btn_New_Race.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Btn_New_Race.Location = New System.Drawing.Point(6, 134)
        Me.Btn_New_Race.Name = "Btn_New_Race"
        Me.Btn_New_Race.Size = New System.Drawing.Size(24, 26)
        Me.Btn_New_Race.TabIndex = 2
        Me.Btn_New_Race.Values.DropDownArrowColor = New System.Nullable(Of System.Drawing.Color)(System.Drawing.Color.Empty)
        Me.Btn_New_Race.Values.Image = CType(resources.GetObject("Btn_New_Race.Values.Image"), System.Drawing.Image)
        Me.Btn_New_Race.Values.Text = ""
        '
        'Btn_Effacer_Race
        '
        Me.Btn_Effacer_Race.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Effacer_Race.Enabled = False
        Me.Btn_Effacer_Race.Location = New System.Drawing.Point(993, 134)
        Me.Btn_Effacer_Race.Name = "Btn_Effacer_Race"
        Me.Btn_Effacer_Race.Size = New System.Drawing.Size(24, 26)
        Me.Btn_Effacer_Race.TabIndex = 8
        Me.Btn_Effacer_Race.Values.DropDownArrowColor = New System.Nullable(Of System.Drawing.Color)(System.Drawing.Color.Empty)
        Me.Btn_Effacer_Race.Values.Image = CType(resources.GetObject("Btn_Effacer_Race.Values.Image"), System.Drawing.Image)
        Me.Btn_Effacer_Race.Values.Text = ""
        '
        'Btn_Supprimer_Race
        '
        Me.Btn_Supprimer_Race.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Supprimer_Race.Enabled = False
        Me.Btn_Supprimer_Race.Location = New System.Drawing.Point(960, 134)
        Me.Btn_Supprimer_Race.Name = "Btn_Supprimer_Race"
        Me.Btn_Supprimer_Race.Size = New System.Drawing.Size(24, 26)
        Me.Btn_Supprimer_Race.TabIndex = 7
        Me.Btn_Supprimer_Race.Values.DropDownArrowColor = New System.Nullable(Of System.Drawing.Color)(System.Drawing.Color.Empty)
        Me.Btn_Supprimer_Race.Values.Image = CType(resources.GetObject("Btn_Supprimer_Race.Values.Image"), System.Drawing.Image)
        Me.Btn_Supprimer_Race.Values.Text = ""
        '
        'Btn_Modifier_Race
        '
        Me.Btn_Modifier_Race.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Modifier_Race.Enabled = False
        Me.Btn_Modifier_Race.Location = New System.Drawing.Point(927, 134)
        Me.Btn_Modifier_Race.Name = "Btn_Modifier_Race"
        Me.Btn_Modifier_Race.Size = New System.Drawing.Size(24, 26)
        Me.Btn_Modifier_Race.TabIndex = 6
        Me.Btn_Modifier_Race.Values.DropDownArrowColor = New System.Nullable(Of System.Drawing.Color)(System.Drawing.Color.Empty)
        Me.Btn_Modifier_Race.Values.Image = CType(resources.GetObject("Btn_Modifier_Race.Values.Image"), System.Drawing.Image)
        Me.Btn_Modifier_Race.Values.Text = ""
        '
        'Btn_Ajouter_Race
        '
        Me.Btn_Ajouter_Race.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Ajouter_Race.Enabled = False
        Me.Btn_Ajouter_Race.Location = New System.Drawing.Point(896, 134)
        Me.Btn_Ajouter_Race.Name = "Btn_Ajouter_Race"
        Me.Btn_Ajouter_Race.Size = New System.Drawing.Size(24, 26)
        Me.Btn_Ajouter_Race.TabIndex = 5
        Me.Btn_Ajouter_Race.Values.DropDownArrowColor = New System.Nullable(Of System.Drawing.Color)(System.Drawing.Color.Empty)
        Me.Btn_Ajouter_Race.Values.Image = CType(resources.GetObject("Btn_Ajouter_Race.Values.Image"), System.Drawing.Image)
        Me.Btn_Ajouter_Race.Values.Text = ""
        '
        'Btn_Down_Race
        '
        Me.Btn_Down_Race.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Down_Race.Location = New System.Drawing.Point(914, 86)
        Me.Btn_Down_Race.Name = "Btn_Down_Race"
        Me.Btn_Down_Race.Size = New System.Drawing.Size(90, 27)
        Me.Btn_Down_Race.TabIndex = 10
        Me.Btn_Down_Race.Values.DropDownArrowColor = New System.Nullable(Of System.Drawing.Color)(System.Drawing.Color.Empty)
        Me.Btn_Down_Race.Values.Image = CType(resources.GetObject("Btn_Down_Race.Values.Image"), System.Drawing.Image)
        Me.Btn_Down_Race.Values.Text = "Descendre"
        '
        'Btn_Up_Race
        '
        Me.Btn_Up_Race.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Up_Race.Location = New System.Drawing.Point(914, 53)
        Me.Btn_Up_Race.Name = "Btn_Up_Race"
        Me.Btn_Up_Race.Size = New System.Drawing.Size(90, 27)
        Me.Btn_Up_Race.TabIndex = 9
        Me.Btn_Up_Race.Values.DropDownArrowColor = New System.Nullable(Of System.Drawing.Color)(System.Drawing.Color.Empty)
        Me.Btn_Up_Race.Values.Image = CType(resources.GetObject("Btn_Up_Race.Values.Image"), System.Drawing.Image)
        Me.Btn_Up_Race.Values.Text = "Monter"
        '
        'cmbRefRace
        '
        Me.cmbRefRace.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbRefRace.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.AutoWinFormsControl
        Me.cmbRefRace.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.dBindRaceMaj, "CodeRace", True))
        Me.cmbRefRace.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmbRefRace.Location = New System.Drawing.Point(37, 137)
        Me.cmbRefRace.Name = "cmbRefRace"
        Me.cmbRefRace.ShowLabel = False
        Me.cmbRefRace.Size = New System.Drawing.Size(240, 19)
        Me.cmbRefRace.TabIndex = 3
        Me.cmbRefRace.Titre = "Race"
        '
        'dBindRaceMaj
        '
        Me.dBindRaceMaj.DataSource = GetType(Lordaren.Elevage.Objets.ManifElevage.Groupe)
        '
        'Txt_RaceLibelle
        '
        Me.Txt_RaceLibelle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_RaceLibelle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dBindRaceMaj, "Titre", True))
        Me.Txt_RaceLibelle.Location = New System.Drawing.Point(283, 138)
        Me.Txt_RaceLibelle.MaxLength = 30
        Me.Txt_RaceLibelle.Name = "Txt_RaceLibelle"
        Me.Txt_RaceLibelle.Size = New System.Drawing.Size(431, 20)
        Me.Txt_RaceLibelle.TabIndex = 4
        '
        'dGridRaces
        '
        Me.dGridRaces.AllowUserToAddRows = False
        Me.dGridRaces.AllowUserToDeleteRows = False
        Me.dGridRaces.AllowUserToResizeRows = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(198, Byte), Integer))
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.White
        Me.dGridRaces.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Me.dGridRaces.Anchor = CType((((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Top) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dGridRaces.AutoGenerateColumns = False
        Me.dGridRaces.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dGridRaces.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Ordre, Me.Col_CodeRace, Me.Col_Libelle, Me.colDateEnvoiCatalogue})
        Me.dGridRaces.DataSource = Me.dBindListeRaces
        Me.dGridRaces.DisableContextMenu = False
        Me.dGridRaces.DisableTopLeftMenu = False
        Me.dGridRaces.Location = New System.Drawing.Point(6, 25)
        Me.dGridRaces.Name = "dGridRaces"
        Me.dGridRaces.ReadOnly = True
        Me.dGridRaces.RowHeadersWidth = 20
        Me.dGridRaces.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dGridRaces.Size = New System.Drawing.Size(890, 104)
        Me.dGridRaces.TabIndex = 1
        '
        'Col_Ordre
        '
        Me.Col_Ordre.DataPropertyName = "Ordre"
        Me.Col_Ordre.FillWeight = 30.0!
        Me.Col_Ordre.HeaderText = "N°"
        Me.Col_Ordre.Name = "Col_Ordre"
        Me.Col_Ordre.ReadOnly = True
        Me.Col_Ordre.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_Ordre.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_Ordre.Width = 30
        '
        'Col_CodeRace
        '
        Me.Col_CodeRace.DataPropertyName = "RaceLibelleDetaille"
        Me.Col_CodeRace.FillWeight = 160.0!
        Me.Col_CodeRace.HeaderText = "Race"
        Me.Col_CodeRace.Name = "Col_CodeRace"
        Me.Col_CodeRace.ReadOnly = True
        Me.Col_CodeRace.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_CodeRace.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_CodeRace.Width = 230
        '
        'Col_Libelle
        '
        Me.Col_Libelle.DataPropertyName = "Titre"
        Me.Col_Libelle.HeaderText = "Titre"
        Me.Col_Libelle.Name = "Col_Libelle"
        Me.Col_Libelle.ReadOnly = True
        Me.Col_Libelle.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_Libelle.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_Libelle.Width = 430
        '
        'colDateEnvoiCatalogue
        '
        Me.colDateEnvoiCatalogue.DataPropertyName = "DateEnvoiCatalogue"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colDateEnvoiCatalogue.DefaultCellStyle = DataGridViewCellStyle18
        Me.colDateEnvoiCatalogue.HeaderText = "Dt. envoi catalogue"
        Me.colDateEnvoiCatalogue.Name = "colDateEnvoiCatalogue"
        Me.colDateEnvoiCatalogue.ReadOnly = True
        Me.colDateEnvoiCatalogue.Width = 150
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbManifestation)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ctlAnnee)
        Me.KryptonGroup1.Panel.Controls.Add(Me.Btn_Fermer)
        Me.KryptonGroup1.Panel.Controls.Add(Me.DtPick_DateManifestation)
        Me.KryptonGroup1.Size = New System.Drawing.Size(1030, 62)
        Me.KryptonGroup1.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup1.StateCommon.Border.Rounding = 7.0!
        Me.KryptonGroup1.TabIndex = 0
        '
        'cmbManifestation
        '
        Me.cmbManifestation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbManifestation.BackStyleType = GallaTor.Winforms.KryptonToolkit.Controls.BackStyleType.AutoWinFormsControl
        Me.cmbManifestation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbManifestation.Location = New System.Drawing.Point(126, 29)
        Me.cmbManifestation.Name = "cmbManifestation"
        Me.cmbManifestation.Size = New System.Drawing.Size(689, 19)
        Me.cmbManifestation.TabIndex = 11
        Me.cmbManifestation.Titre = "Manifestation"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(155, 16)
        Me.KryptonLabel1.TabIndex = 8
        Me.KryptonLabel1.Values.Text = "Sélection de la manifestation"
        '
        'KryptonGroup2
        '
        Me.KryptonGroup2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonGroup2.Location = New System.Drawing.Point(1, 78)
        Me.KryptonGroup2.Name = "KryptonGroup2"
        '
        'KryptonGroup2.Panel
        '
        Me.KryptonGroup2.Panel.Controls.Add(Me.Btn_New_Race)
        Me.KryptonGroup2.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup2.Panel.Controls.Add(Me.Btn_Effacer_Race)
        Me.KryptonGroup2.Panel.Controls.Add(Me.dGridRaces)
        Me.KryptonGroup2.Panel.Controls.Add(Me.Btn_Supprimer_Race)
        Me.KryptonGroup2.Panel.Controls.Add(Me.Txt_RaceLibelle)
        Me.KryptonGroup2.Panel.Controls.Add(Me.Btn_Modifier_Race)
        Me.KryptonGroup2.Panel.Controls.Add(Me.cmbRefRace)
        Me.KryptonGroup2.Panel.Controls.Add(Me.Btn_Ajouter_Race)
        Me.KryptonGroup2.Panel.Controls.Add(Me.Btn_Up_Race)
        Me.KryptonGroup2.Panel.Controls.Add(Me.Btn_Down_Race)
        Me.KryptonGroup2.Size = New System.Drawing.Size(1030, 171)
        Me.KryptonGroup2.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup2.StateCommon.Border.Rounding = 7.0!
        Me.KryptonGroup2.TabIndex = 3
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(145, 16)
        Me.KryptonLabel2.TabIndex = 0
        Me.KryptonLabel2.Values.Text = "Liste des races présentées"
        '
        'KryptonGroup3
        '
        Me.KryptonGroup3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Top) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonGroup3.Location = New System.Drawing.Point(1, 255)
        Me.KryptonGroup3.Name = "KryptonGroup3"
        '
        'KryptonGroup3.Panel
        '
        Me.KryptonGroup3.Panel.Controls.Add(Me.btnAffecterBovins)
        Me.KryptonGroup3.Panel.Controls.Add(Me.txtNum_AgeMaximum)
        Me.KryptonGroup3.Panel.Controls.Add(Me.txtNum_AgeMinimum)
        Me.KryptonGroup3.Panel.Controls.Add(Me.txtNum_LactationMax)
        Me.KryptonGroup3.Panel.Controls.Add(Me.txtNum_LactationMin)
        Me.KryptonGroup3.Panel.Controls.Add(Me.Btn_New_Section)
        Me.KryptonGroup3.Panel.Controls.Add(Me.Lbl_Tit_Sections)
        Me.KryptonGroup3.Panel.Controls.Add(Me.Btn_Effacer_Section)
        Me.KryptonGroup3.Panel.Controls.Add(Me.dGridSections)
        Me.KryptonGroup3.Panel.Controls.Add(Me.Btn_Supprimer_Section)
        Me.KryptonGroup3.Panel.Controls.Add(Me.Txt_Description)
        Me.KryptonGroup3.Panel.Controls.Add(Me.Btn_Modifier_Section)
        Me.KryptonGroup3.Panel.Controls.Add(Me.cmbCategorie)
        Me.KryptonGroup3.Panel.Controls.Add(Me.Btn_Ajouter_Section)
        Me.KryptonGroup3.Panel.Controls.Add(Me.Btn_Up_Section)
        Me.KryptonGroup3.Panel.Controls.Add(Me.cmbSexe)
        Me.KryptonGroup3.Panel.Controls.Add(Me.Btn_Down_Section)
        Me.KryptonGroup3.Size = New System.Drawing.Size(1030, 225)
        Me.KryptonGroup3.StateCommon.Border.DrawBorders = CType((((Krypton.Toolkit.PaletteDrawBorders.Top Or Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or Krypton.Toolkit.PaletteDrawBorders.Right), Krypton.Toolkit.PaletteDrawBorders)
        Me.KryptonGroup3.StateCommon.Border.Rounding = 7.0!
        Me.KryptonGroup3.TabIndex = 2
        '
        'btnAffecterBovins
        '
        Me.btnAffecterBovins.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAffecterBovins.Location = New System.Drawing.Point(914, 135)
        Me.btnAffecterBovins.Name = "btnAffecterBovins"
        Me.btnAffecterBovins.Size = New System.Drawing.Size(90, 27)
        Me.btnAffecterBovins.TabIndex = 16
        Me.btnAffecterBovins.Values.DropDownArrowColor = New System.Nullable(Of System.Drawing.Color)(System.Drawing.Color.Empty)
        Me.btnAffecterBovins.Values.Image = CType(resources.GetObject("btnAffecterBovins.Values.Image"), System.Drawing.Image)
        Me.btnAffecterBovins.Values.Text = "Voir bovins"
        '
        'txtNum_AgeMaximum
        '
        Me.txtNum_AgeMaximum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtNum_AgeMaximum.ContentBackColor = System.Drawing.Color.Empty
        Me.txtNum_AgeMaximum.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindSectionMaj, "AgeMaximum", True))
        Me.txtNum_AgeMaximum.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtNum_AgeMaximum.ErrorTextColor = System.Drawing.Color.Red
        Me.txtNum_AgeMaximum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNum_AgeMaximum.Location = New System.Drawing.Point(733, 186)
        Me.txtNum_AgeMaximum.MaximumDecimales = 0
        Me.txtNum_AgeMaximum.MaximumValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtNum_AgeMaximum.MaxLength = 3
        Me.txtNum_AgeMaximum.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtNum_AgeMaximum.Name = "txtNum_AgeMaximum"
        Me.txtNum_AgeMaximum.Size = New System.Drawing.Size(68, 20)
        Me.txtNum_AgeMaximum.TabIndex = 9
        Me.txtNum_AgeMaximum.TextColor = System.Drawing.Color.Empty
        Me.txtNum_AgeMaximum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtNum_AgeMinimum
        '
        Me.txtNum_AgeMinimum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtNum_AgeMinimum.ContentBackColor = System.Drawing.Color.Empty
        Me.txtNum_AgeMinimum.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindSectionMaj, "AgeMinimum", True))
        Me.txtNum_AgeMinimum.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtNum_AgeMinimum.ErrorTextColor = System.Drawing.Color.Red
        Me.txtNum_AgeMinimum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNum_AgeMinimum.Location = New System.Drawing.Point(659, 186)
        Me.txtNum_AgeMinimum.MaximumDecimales = 0
        Me.txtNum_AgeMinimum.MaximumValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtNum_AgeMinimum.MaxLength = 3
        Me.txtNum_AgeMinimum.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtNum_AgeMinimum.Name = "txtNum_AgeMinimum"
        Me.txtNum_AgeMinimum.Size = New System.Drawing.Size(68, 20)
        Me.txtNum_AgeMinimum.TabIndex = 8
        Me.txtNum_AgeMinimum.TextColor = System.Drawing.Color.Empty
        Me.txtNum_AgeMinimum.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtNum_LactationMax
        '
        Me.txtNum_LactationMax.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtNum_LactationMax.ContentBackColor = System.Drawing.Color.Empty
        Me.txtNum_LactationMax.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindSectionMaj, "NumeroLactationMaximum", True))
        Me.txtNum_LactationMax.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtNum_LactationMax.ErrorTextColor = System.Drawing.Color.Red
        Me.txtNum_LactationMax.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNum_LactationMax.Location = New System.Drawing.Point(585, 186)
        Me.txtNum_LactationMax.MaximumDecimales = 0
        Me.txtNum_LactationMax.MaximumValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtNum_LactationMax.MaxLength = 2
        Me.txtNum_LactationMax.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtNum_LactationMax.Name = "txtNum_LactationMax"
        Me.txtNum_LactationMax.Size = New System.Drawing.Size(68, 20)
        Me.txtNum_LactationMax.TabIndex = 7
        Me.txtNum_LactationMax.TextColor = System.Drawing.Color.Empty
        Me.txtNum_LactationMax.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'txtNum_LactationMin
        '
        Me.txtNum_LactationMin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtNum_LactationMin.ContentBackColor = System.Drawing.Color.Empty
        Me.txtNum_LactationMin.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.dBindSectionMaj, "NumeroLactationMinimum", True))
        Me.txtNum_LactationMin.ErrorContentBackColor = System.Drawing.Color.LightSalmon
        Me.txtNum_LactationMin.ErrorTextColor = System.Drawing.Color.Red
        Me.txtNum_LactationMin.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNum_LactationMin.Location = New System.Drawing.Point(519, 186)
        Me.txtNum_LactationMin.MaximumDecimales = 0
        Me.txtNum_LactationMin.MaximumValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtNum_LactationMin.MaxLength = 2
        Me.txtNum_LactationMin.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtNum_LactationMin.Name = "txtNum_LactationMin"
        Me.txtNum_LactationMin.Size = New System.Drawing.Size(60, 20)
        Me.txtNum_LactationMin.TabIndex = 6
        Me.txtNum_LactationMin.TextColor = System.Drawing.Color.Empty
        Me.txtNum_LactationMin.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Lbl_Tit_Sections
        '
        Me.Lbl_Tit_Sections.Location = New System.Drawing.Point(3, 3)
        Me.Lbl_Tit_Sections.Name = "Lbl_Tit_Sections"
        Me.Lbl_Tit_Sections.Size = New System.Drawing.Size(100, 16)
        Me.Lbl_Tit_Sections.TabIndex = 0
        Me.Lbl_Tit_Sections.Values.Text = "Liste des sections"
        '
        'GestSectionManif
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1033, 503)
        Me.Controls.Add(Me.KryptonGroup3)
        Me.Controls.Add(Me.KryptonGroup2)
        Me.Controls.Add(Me.KryptonGroup1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(654, 537)
        Me.Name = "GestSectionManif"
        Me.ShowStatusStrip = True
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Concours - Paramètrage des sections"
        Me.Controls.SetChildIndex(Me.KryptonGroup1, 0)
        Me.Controls.SetChildIndex(Me.KryptonGroup2, 0)
        Me.Controls.SetChildIndex(Me.KryptonGroup3, 0)
        CType(Me.cmbSexe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dBindSectionMaj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCategorie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dGridSections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dBindListeSections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dBindManifestation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dBindListeRaces, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctlAnnee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtPick_DateManifestation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRefRace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dBindRaceMaj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dGridRaces, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbManifestation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup2.Panel.ResumeLayout(False)
        Me.KryptonGroup2.Panel.PerformLayout()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroup3.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup3.Panel.ResumeLayout(False)
        Me.KryptonGroup3.Panel.PerformLayout()
        CType(Me.KryptonGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNum_AgeMaximum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNum_AgeMinimum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNum_LactationMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNum_LactationMin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Fermer As KryptonButton
    Friend WithEvents Txt_Description As KryptonTextBox
    Friend WithEvents cmbCategorie As LabeledComboBox
    Friend WithEvents Btn_Down_Section As KryptonButton
    Friend WithEvents Btn_Up_Section As KryptonButton
    Friend WithEvents dBindManifestation As BindingSource
    Friend WithEvents dBindListeRaces As BindingSource
    Friend WithEvents dBindListeSections As BindingSource
    Friend WithEvents dGridSections As GallaTor.Winforms.KryptonToolkit.Controls.DataGridView
    Friend WithEvents dGridRaces As GallaTor.Winforms.KryptonToolkit.Controls.DataGridView
    Friend WithEvents dBindSectionMaj As BindingSource
    Friend WithEvents dBindRaceMaj As BindingSource
    Friend WithEvents Txt_RaceLibelle As KryptonTextBox
    Friend WithEvents cmbRefRace As LabeledComboBox
    Friend WithEvents Btn_Down_Race As KryptonButton
    Friend WithEvents Btn_Up_Race As KryptonButton
    Friend WithEvents DtPick_DateManifestation As LabeledDateSelector
    Friend WithEvents cmbSexe As LabeledComboBox
    Friend WithEvents Btn_New_Race As KryptonButton
    Friend WithEvents Btn_Effacer_Race As KryptonButton
    Friend WithEvents Btn_Supprimer_Race As KryptonButton
    Friend WithEvents Btn_Modifier_Race As KryptonButton
    Friend WithEvents Btn_Ajouter_Race As KryptonButton
    Friend WithEvents Btn_Effacer_Section As KryptonButton
    Friend WithEvents Btn_Supprimer_Section As KryptonButton
    Friend WithEvents Btn_Modifier_Section As KryptonButton
    Friend WithEvents Btn_Ajouter_Section As KryptonButton
    Friend WithEvents Btn_New_Section As KryptonButton
    Friend WithEvents ctlAnnee As AnneeSelector
    Friend WithEvents KryptonGroup1 As KryptonGroup
    Friend WithEvents KryptonGroup2 As KryptonGroup
    Friend WithEvents KryptonGroup3 As KryptonGroup
    Friend WithEvents KryptonLabel1 As KryptonLabel
    Friend WithEvents KryptonLabel2 As KryptonLabel
    Friend WithEvents Lbl_Tit_Sections As KryptonLabel
    Friend WithEvents txtNum_LactationMax As DecimalTextBox
    Friend WithEvents txtNum_LactationMin As DecimalTextBox
    Friend WithEvents cmbManifestation As LabeledComboBox
    Friend WithEvents txtNum_AgeMaximum As DecimalTextBox
    Friend WithEvents txtNum_AgeMinimum As DecimalTextBox
    Friend WithEvents btnAffecterBovins As KryptonButton
    Friend WithEvents Col_Ordre As DataGridViewTextBoxColumn
    Friend WithEvents Col_CodeRace As DataGridViewTextBoxColumn
    Friend WithEvents Col_Libelle As DataGridViewTextBoxColumn
    Friend WithEvents colDateEnvoiCatalogue As DataGridViewTextBoxColumn
    Friend WithEvents Col_NumOrdre As DataGridViewTextBoxColumn
    Friend WithEvents col_Description As DataGridViewTextBoxColumn
    Friend WithEvents Col_Sexe As DataGridViewTextBoxColumn
    Friend WithEvents col_CatTouteLettres As DataGridViewTextBoxColumn
    Friend WithEvents NumeroLactationMinimum As DataGridViewTextBoxColumn
    Friend WithEvents NumeroLactationMaximum As DataGridViewTextBoxColumn
    Friend WithEvents colAgeMinimum As DataGridViewTextBoxColumn
    Friend WithEvents colAgeMaximum As DataGridViewTextBoxColumn
    Friend WithEvents NbBovinsAffectes As DataGridViewTextBoxColumn
End Class

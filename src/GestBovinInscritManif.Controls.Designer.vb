Imports GallaTor.Winforms.KryptonToolkit.Forms
Imports Lordaren.Elevage.Winforms.KryptonToolkit
Partial Public NotInheritable Class GestBovinInscritManif
    Inherits GallaTor.Winforms.KryptonToolkit.Forms.BaseForm

    Private WithEvents InfoBulle As ToolTip
    Private WithEvents Btn_PrintPanneauBovin As Krypton.Toolkit.KryptonButton
    Private WithEvents dGridBovins As GallaTor.Winforms.KryptonToolkit.Controls.DataGridView
    Private WithEvents dBindEvenement As BindingSource
    ' Panel Modification BOVIN
    Private WithEvents dBindBovin As BindingSource
    Private WithEvents Pan_MajBovin As Panel
    Private WithEvents Btn_Fermer As Krypton.Toolkit.KryptonButton
    Private WithEvents Txt_DET_Adresse2 As Krypton.Toolkit.KryptonTextBox
    Private WithEvents Txt_DET_Ville As Krypton.Toolkit.KryptonTextBox
    Private WithEvents Txt_DET_CPostal As Krypton.Toolkit.KryptonTextBox
    Private WithEvents uChep_DET_NumChep As Lordaren.Winforms.KryptonToolkit.Controls.TiersSelector
    Private WithEvents Txt_DET_NomEleveur As Krypton.Toolkit.KryptonTextBox
    Private WithEvents Txt_DET_Adresse1 As Krypton.Toolkit.KryptonTextBox
    Private WithEvents DtPick_ECB_DtNaiss As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDateSelector
    Private WithEvents Btn_SupprimerBovin As Krypton.Toolkit.KryptonButton
    Private WithEvents Btn_ModifierBovin As Krypton.Toolkit.KryptonButton
    Private WithEvents Btn_AjouterBovin As Krypton.Toolkit.KryptonButton
    Private WithEvents Btn_EffacerBovin As Krypton.Toolkit.KryptonButton
    Private WithEvents btnAddBovin As Krypton.Toolkit.KryptonButton
    Private WithEvents Btn_RechargeAdresse As Krypton.Toolkit.KryptonButton
    Private WithEvents dBindListeBovin As BindingSource
    Private WithEvents ctlAnnee As GallaTor.Winforms.KryptonToolkit.Controls.AnneeSelector
    Private WithEvents hdrIdentite As Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents hdrDetenteur As Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents hdrPerformance As Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents hdrListeBovins As Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents Txt_Date_Manifestation As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDateSelector
    Private WithEvents grpDivers As GroupBox
    Private WithEvents DtPick_DerniereIA As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDateSelector
    Private WithEvents txt_ECB_NomGPM As GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
    Private WithEvents DtPick_PremierVelage As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDateSelector
    Private WithEvents btnActualiserCategorie As Krypton.Toolkit.KryptonButton
    Private WithEvents ctlBovin_Sujet As Lordaren.Elevage.Winforms.KryptonToolkit.Controls.Arsoe.LabeledBovinSelector
    Private WithEvents ctlBovin_Mere As Lordaren.Elevage.Winforms.KryptonToolkit.Controls.Arsoe.LabeledBovinSelector
    Private WithEvents ctlBovin_Pere As Lordaren.Elevage.Winforms.KryptonToolkit.Controls.Arsoe.LabeledBovinSelector
    Private WithEvents txtNom_Mere As GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
    Private WithEvents txtNom_Pere As GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
    Private WithEvents txtNom_Sujet As GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
    Private WithEvents txtRace_Mere As GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
    Private WithEvents txtRace_Pere As GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
    Private WithEvents txtRace_Sujet As GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
    Private WithEvents txtAge_Sujet As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
    Private WithEvents cmbSexe_Sujet As GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox
    Private WithEvents ctlBovin_LoadBovin As Lordaren.Elevage.Winforms.KryptonToolkit.Controls.Arsoe.LabeledBovinSelector
    Private WithEvents cmbManifestation As GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox
    Private WithEvents txtNumTravail As GallaTor.Winforms.KryptonToolkit.Controls.LabeledTextBox
    Private WithEvents cmbCategorie As GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox
    Private WithEvents txtNbRangLactActuelle As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
    Private WithEvents grpPerfLaitieres As GroupBox
    Private WithEvents txtNbPerfTA As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
    Private WithEvents txtNbPerfTB As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
    Private WithEvents txtNbPerfLait As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
    Private WithEvents txtNbPerfDureeLact As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
    Private WithEvents txtNbPerfNumLact As GallaTor.Winforms.KryptonToolkit.Controls.LabeledDecimalTextBox
End Class

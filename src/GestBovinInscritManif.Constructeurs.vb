' Declares the form's event-bound controls and wires its load, close and button handlers. On load
' it fills the year selector, resets the bovine loader and fills the category, dairy performance
' type and sex combos, then calls ResetMajBovin; closing calls ResetMajBovin again. One button
' builds a report of the latest infocentre load date per local table, keeping the most recent date
' when a table name repeats. Another copies a herd's mailing address into the current bound
' BovinPresente, trying Cheptel first and then CheptelVosgienne.
#Region " Imports "

Option Explicit On
Option Strict On

Imports System.Text
Imports GallaTor.Extensions
Imports GallaTor.UI.Core
Imports GallaTor.UI.Specialized
Imports GallaTor.Winforms.KryptonToolkit.Controls
Imports Lordaren.Elevage.Objets.Arsoe
Imports Lordaren.Elevage.Objets.ManifElevage
Imports Lordaren.Elevage.UI
Imports Lordaren.InterServices.Objets
Imports MAJIC = Lordaren.Elevage.Objets.MajIC
Imports REF = Lordaren.Elevage.Objets.References

#End Region

Partial Public NotInheritable Class GestBovinInscritManif
    Inherits GallaTor.Winforms.KryptonToolkit.Forms.BaseForm

#Disable Warning IDE1006 ' Styles d'affectation de noms
    Private WithEvents cmbTypePerfLaitiere As LabeledComboBox
    Private WithEvents hdrAlertes As Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents DtPick_DernierVelage As LabeledDateSelector
    Private WithEvents DtPick_PerfLaitDtControle As LabeledDateSelector
    Private WithEvents btnDernMajIC As Krypton.Toolkit.KryptonButton
    Private WithEvents dBindAlertes As BindingSource
    Private WithEvents dGridAlertes As GallaTor.Winforms.KryptonToolkit.Controls.DataGridView
    Private WithEvents btnDetailAlerte As Krypton.Toolkit.KryptonButton
    Private WithEvents btnLeverAlerte As Krypton.Toolkit.KryptonButton
    Private WithEvents btnReactiverAlerte As Krypton.Toolkit.KryptonButton
    Private WithEvents btnMajIdentite As Krypton.Toolkit.KryptonButton
    Private WithEvents btnActualiserListe As Krypton.Toolkit.KryptonButton
    Private WithEvents multiSelBovins As MultiSelect
    Private WithEvents CodeAlerte As DataGridViewTextBoxColumn
    Private WithEvents Libelle As DataGridViewTextBoxColumn
    Private WithEvents DateLevee As DataGridViewTextBoxColumn
    Private WithEvents UtilisateurLevee As DataGridViewTextBoxColumn
    Private WithEvents btnActualiserPerfLait As Krypton.Toolkit.KryptonButton
    Private WithEvents txtNbLaitMeilleurCtle As LabeledDecimalTextBox
    Private WithEvents txtAgePremierVelage As LabeledDecimalTextBox
    Private WithEvents colIDBovin As DataGridViewTextBoxColumn
    Private WithEvents colSelected As DataGridViewCheckBoxColumn
    Private WithEvents colAlerteIcon As DataGridViewImageColumn
    Private WithEvents col_Bovin As DataGridViewTextBoxColumn
    Private WithEvents colNomBovin As DataGridViewTextBoxColumn
    Private WithEvents colRaceSujet As DataGridViewTextBoxColumn
    Private WithEvents colAgeMois As DataGridViewTextBoxColumn
    Private WithEvents colCategorie As DataGridViewTextBoxColumn
    Private WithEvents colTypePerformanceLaitiere As DataGridViewTextBoxColumn
    Private WithEvents colNumeroCheptelDetenteur As DataGridViewTextBoxColumn
    Private WithEvents NomComplet As DataGridViewTextBoxColumn
    Private WithEvents colDateMaj As DataGridViewTextBoxColumn
    Private WithEvents colUserMaj As DataGridViewTextBoxColumn
    Private WithEvents Btn_SavePanneauBovin As Krypton.Toolkit.KryptonButton
#Enable Warning IDE1006 ' Styles d'affectation de noms

#Region " Constructeurs "

    ''' <summary>
    ''' The base form receives the service provider before InitializeComponent creates the controls,
    ''' so the base is set up first.
    ''' </summary>
    Public Sub New(services As System.IServiceProvider)
        MyBase.New(services)
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs on every close, whatever its cause, including the close done by Btn_Fermer.
    ''' </summary>
    Private Sub For_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ResetMajBovin()
    End Sub

    Private Sub For_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Initialisation des param�tres par d�faut
        ctlAnnee.FillAnnees(2006)
        ' Clears the bovine loader so the form opens with no animal selected.
        ctlBovin_LoadBovin.ResetBovin()

        'Initialisation de la cat�gorie du bovin pr�sent� dans le panneau sup�rieur
        Dim vcolCategoriesBovinPresente As New StringComboItemCollection
        ' The With block loads the category collection once; each code/label pair becomes one
        ' combo item.
        With CategorieBovinPresenteCollection.Load()
            For Each vCat As CategorieBovinPresente In .AsEnumerable
                vcolCategoriesBovinPresente.Add(vCat.Code, vCat.Libelle)
            Next
        End With
        cmbCategorie.Initialize(vcolCategoriesBovinPresente)

        Dim vCol As New RefDiversComboItemCollection
        ' Only references of the "MAETPL" group are listed, and each RefEdeDivers is added whole
        ' rather than as a code/label pair.
        For Each vRef As REF.RefEdeDivers In REF.RefEdeDiversCollection.Load("MAETPL")
            vCol.Add(vRef)
        Next
        cmbTypePerfLaitiere.Initialize(vCol)

        'Initialisation du sexe du sujet pr�sent�
        Dim vcolSujetSexe As New SexeComboItemCollection From {
            {Sexe.Male, "M�le"},
            {Sexe.Femelle, "Femelle"}
        }
        ' Only the two sex values declared above are offered.
        cmbSexe_Sujet.Initialize(vcolSujetSexe)

        ' Called last, after every combo has its items, so the reset runs on fully initialized
        ' controls.
        ResetMajBovin()

    End Sub

#End Region

    Private Sub Btn_Fermer_Click(sender As Object, e As EventArgs) Handles Btn_Fermer.Click
        Me.Close()
    End Sub

    Private Sub btnDernMajIC_Click(sender As Object, e As EventArgs) Handles btnDernMajIC.Click

        ' Keyed on the trimmed local table name; when several rows share a name, the latest
        ' DateMajOk wins. Example: rows for the same table with an earlier and a later date leave
        ' the later one in the dictionary.
        Dim vDic As New Generic.Dictionary(Of String, Date)
        For Each vTable As MAJIC.Table In MAJIC.TableCollection.Load
            ' Trimming keeps names with trailing spaces from making separate keys, which the exact
            ' literal lookups below would miss.
            If Not vDic.ContainsKey(vTable.NomTableLocale.Trim) Then
                vDic.Add(vTable.NomTableLocale.Trim, vTable.DateMajOk)
            Else
                If vDic(vTable.NomTableLocale.Trim) < vTable.DateMajOk Then
                    vDic(vTable.NomTableLocale.Trim) = vTable.DateMajOk
                End If
            End If
        Next

        ' The report has two sections, each line showing a short date ({0:d}) or "[Jamais]" when
        ' no row for that table was loaded.
        Dim vstr As New System.Text.StringBuilder
        vstr.AppendLine("Date de derni�re mise � jour de l'infocentre par table : ")
        vstr.AppendLine()
        vstr.AppendLine("==== ALSACE ====")
        ' Lookups use the dictionary's default string comparer, so the names must match exactly,
        ' case included.
        If vDic.ContainsKey("arsoe.BOV") Then
            vstr.AppendLine("- Bovin : {0:d}".ToFormat(vDic("arsoe.BOV")))
        Else
            vstr.AppendLine("- Bovin : [Jamais]")
        End If
        If vDic.ContainsKey("arsoe.FG") Then
            vstr.AppendLine("- Fins de gestation (Tout) : {0:d}".ToFormat(vDic("arsoe.FG")))
        Else
            vstr.AppendLine("- Fins de gestation (Tout) : [Jamais]")
        End If
        If vDic.ContainsKey("arsoe.FG_DERNIER_MOIS") Then
            vstr.AppendLine("- Fins de gestation (Dernier mois) : {0:d}".ToFormat(vDic("arsoe.FG_DERNIER_MOIS")))
        Else
            vstr.AppendLine("- Fins de gestation (Dernier mois) : [Jamais]")
        End If
        If vDic.ContainsKey("arsoe.GEN") Then
            vstr.AppendLine("- G�n�alogie : {0:d}".ToFormat(vDic("arsoe.GEN")))
        Else
            vstr.AppendLine("- G�n�alogie : [Jamais]")
        End If
        If vDic.ContainsKey("arsoe.MVT") Then
            vstr.AppendLine("- Mouvements IPG : {0:d}".ToFormat(vDic("arsoe.MVT")))
        Else
            vstr.AppendLine("- Mouvements IPG : [Jamais]")
        End If
        If vDic.ContainsKey("arsoe.ADR") Then
            vstr.AppendLine("- Cheptels : {0:d}".ToFormat(vDic("arsoe.ADR")))
        Else
            vstr.AppendLine("- Cheptels : [Jamais]")
        End If
        If vDic.ContainsKey("arsoe.CL_LACT") Then
            vstr.AppendLine("- Lactations : {0:d}".ToFormat(vDic("arsoe.CL_LACT")))
        Else
            vstr.AppendLine("- Lactations : [Jamais]")
        End If
        If vDic.ContainsKey("arsoe.CL_OBSV") Then
            vstr.AppendLine("- Observations : {0:d}".ToFormat(vDic("arsoe.CL_OBSV")))
        Else
            vstr.AppendLine("- Observations : [Jamais]")
        End If
        If vDic.ContainsKey("arsoe.EVTREPRO") Then
            vstr.AppendLine("- IA/TE/MN/ME : {0:d}".ToFormat(vDic("arsoe.EVTREPRO")))
        Else
            vstr.AppendLine("- IA/TE/MN/ME : [Jamais]")
        End If
        vstr.AppendLine()
        ' This section repeats similar labels but reads the RVG_ keys, so each section can have
        ' dates the other lacks.
        vstr.AppendLine("==== RACE VOSGIENNE ====")
        If vDic.ContainsKey("arsoe.RVG_BOVIDE") Then
            vstr.AppendLine("- Bovin : {0:d}".ToFormat(vDic("arsoe.RVG_BOVIDE")))
        Else
            vstr.AppendLine("- Bovin : [Jamais]")
        End If
        If vDic.ContainsKey("arsoe.RVG_BOFIGE") Then
            vstr.AppendLine("- Fins de gestation : {0:d}".ToFormat(vDic("arsoe.RVG_BOFIGE")))
        Else
            vstr.AppendLine("- Fins de gestation : [Jamais]")
        End If
        If vDic.ContainsKey("arsoe.RVG_BOVIGE") Then
            vstr.AppendLine("- G�n�alogie : {0:d}".ToFormat(vDic("arsoe.RVG_BOVIGE")))
        Else
            vstr.AppendLine("- G�n�alogie : [Jamais]")
        End If
        If vDic.ContainsKey("arsoe.RVG_IPGMOU") Then
            vstr.AppendLine("- Mouvements IPG : {0:d}".ToFormat(vDic("arsoe.RVG_IPGMOU")))
        Else
            vstr.AppendLine("- Mouvements IPG : [Jamais]")
        End If
        If vDic.ContainsKey("arsoe.RVG_CHEPCO") Then
            vstr.AppendLine("- Cheptels : {0:d}".ToFormat(vDic("arsoe.RVG_CHEPCO")))
        Else
            vstr.AppendLine("- Cheptels : [Jamais]")
        End If
        If vDic.ContainsKey("arsoe.RVG_LACT") Then
            vstr.AppendLine("- Lactations : {0:d}".ToFormat(vDic("arsoe.RVG_LACT")))
        Else
            vstr.AppendLine("- Lactations : [Jamais]")
        End If
        ' The whole report is shown at once in one information dialog.
        UserMessage.MessageInformation("Derniers chargements Infocentre", vstr.ToString())
    End Sub

    Private Sub Btn_RechargeAdresse_Click(sender As Object, e As EventArgs) Handles Btn_RechargeAdresse.Click
        ' TryCast yields Nothing when there is no current item or it is not a BovinPresente; the
        ' handler then does nothing and shows no message.
        Dim vBovin As BovinPresente = TryCast(dBindBovin.Current, BovinPresente)
        If vBovin IsNot Nothing Then
            ' The herd number comes from the uChep_DET_NumChep control, not from the bound bovine,
            ' so it reloads whatever herd the user typed.
            Dim vObj As Tiers = Lordaren.Elevage.Objets.Arsoe.Cheptel.Load(New IdentifiantCheptel(uChep_DET_NumChep.NumeroTiers))
            If vObj Is Nothing Then
                ' Second lookup only when the first returns Nothing, so a herd found by Cheptel is
                ' never looked up again.
                vObj = Lordaren.Elevage.Objets.Arsoe.CheptelVosgienne.Load(New IdentifiantCheptel(uChep_DET_NumChep.NumeroTiers))
            End If
            ' A herd that loads but has no AdresseCourrier gets the same warning as one not found;
            ' the copied fields are read from the herd object itself.
            If vObj IsNot Nothing AndAlso vObj.AdresseCourrier IsNot Nothing Then
                vBovin.NomCheptelDetenteur = vObj.Destinataire1
                vBovin.Adr1CheptelDetenteur = vObj.AdresseVoie
                vBovin.Adr2CheptelDetenteur = vObj.DistributionSpeciale
                vBovin.CodePostalCheptelDetenteur = vObj.CodePostal
                vBovin.VilleCheptelDetenteur = vObj.Commune
                ' ResetBindings(False) pushes the new values to the bound controls without
                ' signalling a schema change.
                dBindBovin.ResetBindings(False)
            Else
                ' The message shows the number as typed and formatted by the control, which helps
                ' the user spot a mistyped herd.
                UserMessage.MessageWarning("Cheptel non trouv�", "L'adresse du cheptel '" & uChep_DET_NumChep.FormattedNumeroTiersSaisi & "' n'a pas p� �tre charg�e.")
            End If
        End If
    End Sub

End Class

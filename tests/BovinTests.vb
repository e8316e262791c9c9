Imports System.Globalization
Imports GallaTor.UI.Core
Imports GallaTor.Winforms.KryptonToolkit.Controls
Imports Lordaren.Elevage.Objets.ManifElevage
Imports Lordaren.Elevage.Winforms.KryptonToolkit.Controls.Arsoe
Imports Lordaren.InterServices.Objets
Imports Lordaren.Winforms.KryptonToolkit.Controls

''' <summary>Registered animals of a show (GestBovinInscritManif, MajAlerte) and the animal data they come from.</summary>
Public Class BovinTests
    Inherits FormTestBase

    ''' <summary>A show dated today, with one rule: cows in lactation need a best test-day of 45 kg.</summary>
    Private Shared Function NewShow(Optional titre As String = "Foire") As Integer
        ' The show takes the current date and year, so Register, which loads the current year's
        ' events, finds it. The new id comes back through RETURNING.
        Dim id = CInt(DbScalar("INSERT INTO manif.evenement (titre, date_manifestation, annee) VALUES (@p0, current_date, extract(year from current_date)) RETURNING id_evenement", titre))
        ' This rule later raises "lait meilleur contrôle < 45" on animal 4, whose best test-day is
        ' 41.2.
        DbScalar("INSERT INTO manif.critere_participation (code_evenement, code_race, code_categorie, lait_meilleur_controle_minimum) VALUES (@p0, 'TT', 'VL', 45)", id)
        Return id
    End Function

    ''' <summary>Registers an animal of the sample through the extractor, as the Add button does.</summary>
    Private Shared Function Register(show As Integer, numero As String) As BovinPresente
        ' First throws if the id is not among the current year's events. NewShow dates every show
        ' today, so it is found.
        Dim evt = EvenementCollection.Load(New GallaTor.Objets.References.Annee(Date.Today.Year)).First(Function(e) e.IdEvenement = show)
        Dim bov = BovinPresenteExtractor.ExtraireBovin(evt, New IdentifiantBovin("FR", numero))
        Assert.That(bov.SaveToDatabase(), [Is].True)
        Return bov
    End Function

    Private Function OpenGest() As GestBovinInscritManif
        Return OpenScreen(Of GestBovinInscritManif)()
    End Function

    Private Shared Function Current(f As Form) As BovinPresente
        ' dBindBovin holds the animal loaded in the editor, a separate object from the listed one,
        ' as the kept alert in ModifyDeleteAndClearWithPrompt shows.
        Return DirectCast(Ctl(Of BindingSource)(f, "dBindBovin").Current, BovinPresente)
    End Function

    Private Shared Function Listed(f As Form) As BovinPresenteCollection
        Return DirectCast(Ctl(Of BindingSource)(f, "dBindListeBovin").DataSource, BovinPresenteCollection)
    End Function

    ''' <summary>Opens the animal of row i of the list for editing (double-click).</summary>
    Private Shared Sub Edit(f As Form, i As Integer)
        Ctl(Of BindingSource)(f, "dBindListeBovin").Position = i
        ' The list position is set first, then the double-click handler is called directly for
        ' column 1 of row i.
        Invoke(f, "dGridBovins_CellDoubleClick", Ctl(Of DataGridView)(f, "dGridBovins"), New DataGridViewCellEventArgs(1, i))
    End Sub

    Private Shared Sub AddNumber(f As Form, numero As String)
        ' Every number is taken with country code FR.
        Ctl(Of LabeledBovinSelector)(f, "ctlBovin_LoadBovin").Bovin = New IdentifiantBovin("FR", numero)
        Click(f, "btnAddBovin")
    End Sub

    <Test>
    Public Sub ShowListsItsAnimalsWithCounts()
        Dim first = NewShow("A")
        Dim second = NewShow("B")
        Register(first, "6712340001")
        Register(first, "6712340002")
        Register(second, "6712340003")
        Dim f = OpenGest()
        Ctl(Of LabeledComboBox)(f, "cmbManifestation").SelectedValue = first
        Pump()
        Assert.That(Listed(f).Select(Function(b) b.NomBovin), [Is].EquivalentTo({"ROCKY", "PEPITE"}))
        ' The second count in the status is the number of selected animals, which stays 0 until
        ' something is selected, as SelectAllAndNone shows.
        Assert.That(f.StatusText, Does.Match("^Nb bovins : 2  -  .* : 0$"))
        Ctl(Of LabeledComboBox)(f, "cmbManifestation").SelectedValue = second
        Pump()
        Assert.That(Listed(f).Single().NomBovin, [Is].EqualTo("OPALE"))
    End Sub

    <Test>
    Public Sub AddByNumberFillsFromAnimalDataAndRefusesTwin()
        NewShow()
        Dim f = OpenGest()
        ' Adding by number loads the animal into the editor without saving it. The table stays
        ' empty until Btn_AjouterBovin succeeds.
        AddNumber(f, "6712340004")
        Dim bov = Current(f)
        Assert.That(bov.NomBovin, [Is].EqualTo("MIRABELLE"))
        Assert.That(Ctl(Of LabeledComboBox)(f, "cmbCategorie").SelectedValue, [Is].EqualTo("VL"))
        ' A blank category blocks the save with a warning and writes nothing.
        bov.CodeCategorie = Nothing
        Click(f, "Btn_AjouterBovin")
        Assert.That(Messages.Last(), Does.StartWith("Warning|").And.EndsWith("La catégorie du bovin est obligatoire."))
        Assert.That(DbScalar("SELECT count(*) FROM manif.bovin_presente"), [Is].EqualTo(0))
        bov.CodeCategorie = "VL"
        Click(f, "Btn_AjouterBovin")
        ' The stored fields come from the animal data: parents, holder and town, category VL with
        ' lactation 3, and a best test-day of 41.2.
        Assert.That(DbScalar("SELECT nom_mere || '/' || nom_pere || '/' || nom_grand_pere_maternel || '/' || nom_cheptel_detenteur || '/' || ville_cheptel_detenteur || '/' || code_categorie || numero_lactation_en_cours || '/' || type_performance_laitiere || '/' || perf_lait_prod_meilleur_controle FROM manif.bovin_presente"),
                    [Is].EqualTo("NIVEAU/ALTON/ALTON/GAEC DE LA THUR/CERNAY/VL3/MC/41.2"))
        Assert.That(DbScalar("SELECT count(*) FROM manif.bovin_presente WHERE perf_lait_production_305_jours IS NULL AND age_mois > 70"), [Is].EqualTo(1))
        ' 41.2 is below the 45 kg of NewShow's rule, so saving raises that alert.
        Assert.That(DbScalar("SELECT libelle FROM manif.alerte_bovin_presente"), Does.Contain("lait meilleur contrôle < 45"))
        Assert.That(Listed(f).Count, [Is].EqualTo(1))

        ' A second add of the same number is refused with a critical message naming it, and no row
        ' is added.
        AddNumber(f, "6712340004")
        Assert.That(Messages.Last(), Does.StartWith("Critical|Bovin d").And.Contains("FR 6712340004"))
        Assert.That(DbScalar("SELECT count(*) FROM manif.bovin_presente"), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub ModifyDeleteAndClearWithPrompt()
        Dim show = NewShow()
        Register(show, "6712340001")
        Register(show, "6712340002")
        Register(show, "6712340004")
        Dim f = OpenGest()
        ' Row 1 is animal 2, PEPITE, renamed here.
        Edit(f, 1)
        Dim nom = Ctl(Of LabeledTextBox)(f, "txtNom_Sujet")
        nom.Text = "PEPITA"
        ' Setting Text does not validate the control, so WriteValue pushes the new name to the
        ' bound object before the save.
        nom.DataBindings(0).WriteValue()
        Click(f, "Btn_ModifierBovin")
        Assert.That(DbScalar("SELECT nom_bovin FROM manif.bovin_presente WHERE numero_national = '6712340002'"), [Is].EqualTo("PEPITA"))
        Assert.That(Listed(f)(1).NomBovin, [Is].EqualTo("PEPITA"))

        ' Recomputing the category on the edited copy clears its alerts; answering No drops the copy and the listed animal keeps its stored alert.
        Edit(f, 2)
        Click(f, "btnActualiserCategorie")
        Answers.Enqueue(UserMessageResponse.No)
        Click(f, "Btn_EffacerBovin")
        Assert.That(Messages.Last(), Does.StartWith("Question|"))
        Assert.That(Listed(f)(2).Alertes.Single().IdAlerte, [Is].Not.EqualTo(0))

        ' The first row deleted, the row the grid shows as current is the one a double-click loads.
        Dim grid = Ctl(Of DataGridView)(f, "dGridBovins")
        Dim doubleClick = Sub(row As Integer)
                              ClickCell(grid, row, "colNomBovin")
                              Invoke(f, "dGridBovins_CellDoubleClick", grid, New DataGridViewCellEventArgs(grid.Columns("colNomBovin").Index, row))
                          End Sub
        ' Deleting row 0 removes animal 1. The grid's current row afterwards is animal 2, PEPITA,
        ' and double-clicking it must load that same animal.
        doubleClick(0)
        Click(f, "Btn_SupprimerBovin")
        doubleClick(grid.CurrentCell.RowIndex)
        Assert.That(Current(f).NomBovin, [Is].EqualTo(grid.CurrentRow.Cells("colNomBovin").Value).And.EqualTo("PEPITA"))

        Edit(f, 1)
        ' Row 1 is now animal 4. Deleting it also deletes its alert, and animal 2, a heifer, has
        ' none, so no alert rows remain.
        Click(f, "Btn_SupprimerBovin")
        Assert.That(DbScalar("SELECT string_agg(nom_bovin, ',') FROM manif.bovin_presente"), [Is].EqualTo("PEPITA"))
        Assert.That(DbScalar("SELECT count(*) FROM manif.alerte_bovin_presente"), [Is].EqualTo(0))
        Assert.That(Listed(f).Count, [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub RefreshIdentityCategoryMilkAndHolderAddress()
        Dim show = NewShow()
        Register(show, "6712340004")
        ' Changes in the source data: a new name, a drying-off five days ago, and a 305-day figure
        ' of 10100 for lactation 3.
        DbScalar("UPDATE arsoe.bov SET nom = 'MIRABELLE II' WHERE numero_national = '6712340004'")
        DbScalar("INSERT INTO arsoe.tarissement VALUES ('FR', '6712340004', current_date - 5)")
        DbScalar("UPDATE arsoe.cl_lact SET type_performance = '305', lait_305_jours = 10100 WHERE numero_national = '6712340004' AND numero_lactation = 3")
        Dim f = OpenGest()
        Edit(f, 0)
        Click(f, "btnMajIdentite")
        Click(f, "btnActualiserCategorie")
        ' With the drying-off, the recomputed category turns from VL to VT.
        Assert.That(Ctl(Of LabeledComboBox)(f, "cmbCategorie").SelectedValue, [Is].EqualTo("VT"))
        Click(f, "btnActualiserPerfLait")
        ' The refreshed figure is of the 305-day type, which carries no test-day date.
        Assert.That(Current(f).PerfLaitDateControle, [Is].Null)

        ' The holder found only in the Vosgienne herd book; then one without an address is refused.
        Dim chep = Ctl(Of TiersSelector)(f, "uChep_DET_NumChep")
        chep.NumeroTiers = "88123456"
        Click(f, "Btn_RechargeAdresse")
        Assert.That(Ctl(Of TextBox)(f, "Txt_DET_Ville").Text, [Is].EqualTo("GERARDMER"))
        chep.NumeroTiers = "67999999"
        Click(f, "Btn_RechargeAdresse")
        Assert.That(Messages.Last(), Does.StartWith("Warning|").And.Contains("'67999999'"))

        ' The refused holder leaves the one loaded from 88123456 in place, so its name is saved
        ' with the refreshed identity, category and milk figures.
        Click(f, "Btn_ModifierBovin")
        Assert.That(DbScalar("SELECT nom_bovin || '/' || code_categorie || '/' || type_performance_laitiere || '/' || perf_lait_production_305_jours || '/' || nom_cheptel_detenteur FROM manif.bovin_presente"),
                    [Is].EqualTo("MIRABELLE II/VT/305/10100/GAEC DES HAUTES CHAUMES"))
    End Sub

    <Test>
    Public Sub LiftReactivateAndEditAlert()
        Dim show = NewShow()
        Register(show, "6712340004")
        Dim f = OpenGest()
        Edit(f, 0)
        Click(f, "btnLeverAlerte")
        ' Lifting records Environment.UserName and a date; reactivating clears both the flag and
        ' the date.
        Assert.That(DbScalar("SELECT est_levee AND utilisateur_levee = @p0 AND date_levee IS NOT NULL FROM manif.alerte_bovin_presente", Environment.UserName), [Is].True)
        Click(f, "btnReactiverAlerte")
        Assert.That(DbScalar("SELECT est_levee OR date_levee IS NOT NULL FROM manif.alerte_bovin_presente"), [Is].False)

        OnDialog(Of MajAlerte)(Sub() Click(f, "btnDetailAlerte"),
            Sub(dlg)
                ' Keys are typed into the inner _text box of the labelled text box, as a user
                ' would, before Valider saves the comment.
                TypeKeys(Ctl(Of TextBox)(Ctl(Of LabeledTextBox)(dlg, "txtCommentaire"), "_text"), "vu avec l'éleveur")
                Click(dlg, "btnValider")
            End Sub)
        Assert.That(DbScalar("SELECT commentaire FROM manif.alerte_bovin_presente"), [Is].EqualTo("vu avec l'éleveur"))

        ' Closing with a pending edit asks; No drops the edit.
        Answers.Enqueue(UserMessageResponse.No)
        OnDialog(Of MajAlerte)(Sub() Click(f, "btnDetailAlerte"),
            Sub(dlg)
                Ctl(Of LabeledTextBox)(dlg, "txtCommentaire").Text = "autre"
                Click(dlg, "Btn_Fermer")
            End Sub)
        ' The dropped edit leaves the earlier comment both on the editor's alert object and in the
        ' stored row.
        Assert.That(Current(f).Alertes.Single().Commentaire, [Is].EqualTo("vu avec l'éleveur"))
        Assert.That(DbScalar("SELECT commentaire FROM manif.alerte_bovin_presente"), [Is].EqualTo("vu avec l'éleveur"))
    End Sub

    <Test>
    Public Sub BatchRefreshReportsModifiedAndUnchanged()
        Dim show = NewShow()
        Register(show, "6712340002")
        Register(show, "6712340004")
        Register(show, "6712340005")
        ' The new arsoe.fg row changes animal 2's computed category to GL on refresh. Animals 4
        ' and 5 get no new data and stay as they were.
        DbScalar("INSERT INTO arsoe.fg VALUES ('FR', '6712340002', current_date - 3)")
        Dim f = OpenGest()
        ' The handler is called directly with a null sender and selects every listed animal.
        Invoke(f, "multiSelBovins_SelectAll", Nothing, EventArgs.Empty)
        Click(f, "btnActualiserListe")
        Assert.That(Messages.Last(), Does.Contain("1 bovin(s) modifi").And.Contains("2 bovin(s) non modifi").And.Contains("0 bovin(s) en erreur"))
        Assert.That(DbScalar("SELECT code_categorie FROM manif.bovin_presente WHERE numero_national = '6712340002'"), [Is].EqualTo("GL"))
        ' After the batch, the selection is cleared.
        Assert.That(Listed(f).NombreTotalSelectionne, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub LastLoadDatesOfTheAnimalData()
        Dim f = OpenGest()
        Click(f, "btnDernMajIC")
        Dim text = Messages.Last()
        ' The latest of two loads; a name logged with spaces; a table never loaded.
        Assert.That(text, Does.Contain("- Bovin : " & Date.Today.AddDays(-1).ToString("d")))
        Assert.That(text, Does.Contain("- Cheptels : " & Date.Today.AddDays(-15).ToString("d")))
        Assert.That(text, Does.Contain("- Mouvements IPG : [Jamais]"))
    End Sub

    <Test>
    Public Sub SelectAllAndNone()
        Dim show = NewShow()
        Register(show, "6712340001")
        Register(show, "6712340002")
        Dim f = OpenGest()
        Invoke(f, "multiSelBovins_SelectAll", Nothing, EventArgs.Empty)
        ' The status ends with the selected count. Refreshing the list is enabled only while
        ' something is selected.
        Assert.That(f.StatusText, Does.Match(": 2$"))
        Assert.That(Ctl(Of Button)(f, "btnActualiserListe").Enabled, [Is].True)
        Invoke(f, "multiSelBovins_SelectNone", Nothing, EventArgs.Empty)
        Assert.That(f.StatusText, Does.Match(": 0$"))
        Assert.That(Ctl(Of Button)(f, "btnActualiserListe").Enabled, [Is].False)
    End Sub

    <Test>
    Public Sub ExtractionGivesCategoryMilkFiguresAndHolder()
        NewShow()
        Dim evt = EvenementCollection.Load(New GallaTor.Objets.References.Annee(Date.Today.Year)).Single()
        Dim summary = Function(numero As String)
                         Dim b = BovinPresenteExtractor.ExtraireBovin(evt, New IdentifiantBovin("FR", numero))
                         ' InvariantCulture keeps a dot as the decimal separator, as in 29.8. A
                         ' missing figure leaves nothing between slashes, so the male and heifer,
                         ' with no milk figures, read "MA/////" and "GE/////".
                         Return String.Format(CultureInfo.InvariantCulture, "{0}/{1}/{2}/{3}/{4}/{5}", b.CodeCategorieComplet, b.TypePerformanceLaitiere,
                                              b.PerfLaitProduction305Jours, b.PerfLaitProdMeilleurControle, b.AgePremierVelage, b.NomCheptelDetenteur)
                     End Function
        Assert.That(summary("6712340001"), [Is].EqualTo("MA/////EARL DU MOULIN"))
        Assert.That(summary("6712340002"), [Is].EqualTo("GE/////EARL DU MOULIN"))
        Assert.That(summary("6712340003"), [Is].EqualTo("GL/MCM//29.8/26/EARL DU MOULIN"))
        Assert.That(summary("6712340005"), [Is].EqualTo("VT2/305/9620//26/M. MULLER PAUL"))
        Assert.That(summary("8812340006"), [Is].EqualTo("VL2/MC//23.0/23/GAEC DES HAUTES CHAUMES"))
        ' An unknown number gives Nothing with a warning instead of an exception.
        Assert.That(BovinPresenteExtractor.ExtraireBovin(evt, New IdentifiantBovin("FR", "9999999999")), [Is].Null)
        Assert.That(Messages.Last(), Does.StartWith("Warning|"))
    End Sub

    <Test>
    Public Sub AlertsFollowTheRulesThatConcernTheAnimal()
        Dim show = NewShow()
        ' Concerns PH cows in lactation and fails (age); other breed; other lactation rank.
        DbScalar("INSERT INTO manif.critere_participation (code_evenement, code_race, code_categorie, age_maximum) VALUES (@p0, 'PH', 'VL', 24)", show)
        DbScalar("INSERT INTO manif.critere_participation (code_evenement, code_race, code_categorie, age_maximum) VALUES (@p0, 'VO', 'TT', 24)", show)
        DbScalar("INSERT INTO manif.critere_participation (code_evenement, code_race, code_categorie, numero_lactation, tb_minimum) VALUES (@p0, 'TT', 'VL', 1, 99)", show)
        ' Together with NewShow's 45 kg rule, two alerts result: one for the best test-day of 41.2
        ' and one for the age.
        Dim bov = Register(show, "6712340004")
        Assert.That(bov.Alertes.Select(Function(a) a.Libelle), [Is].EquivalentTo({"Critère de participation non rempli : lait meilleur contrôle < 45",
                                                                                  "Critère de participation non rempli : âge (mois) > 24"}))
        ' A lifted alert stays lifted and no twin is added.
        bov.Alertes(0).LeverAlerte()
        bov.EvaluateAlertes()
        Assert.That(bov.Alertes.Count, [Is].EqualTo(2))
        Assert.That(bov.Alertes(0).EstLevee, [Is].True)
        ' Cleared alerts are deleted with the animal's save.
        bov.ClearAlertes()
        Assert.That(bov.SaveToDatabase(), [Is].True)
        Assert.That(DbScalar("SELECT count(*) FROM manif.alerte_bovin_presente"), [Is].EqualTo(0))
    End Sub

End Class

Imports GallaTor.UI.Core
Imports GallaTor.Winforms.KryptonToolkit.Controls
Imports Lordaren.Elevage.Objets.ManifElevage
Imports Lordaren.Elevage.UI
Imports Lordaren.InterServices.Objets

''' <summary>Placing a show's registered animals in the sections of their group (AffectationSection).</summary>
Public Class AffectationTests
    Inherits ShowsTestBase

    ''' <summary>Section, catalogue number of each animal by the last digit of its number (1 male, 2 heifer, 3 first
    ''' lactation, 4 and 5 cows with 3 and 2 lactations: Holstein; 6 Vosgienne).</summary>
    Private Const Placed As String = "SELECT string_agg(right(b.numero_national, 1) || ':' || coalesce(s.description, '-') || " &
        "coalesce(' ' || b.numero_ordre, ''), ',' ORDER BY b.numero_national) FROM manif.bovin_presente b LEFT JOIN manif.section s ON s.id_section = b.code_section " &
        "WHERE b.code_pays = 'FR'"

    ''' <summary>
    ''' Prepare creates this show afresh for each test. Its IdEvenement ties the groups to it and is
    ''' passed to the raw inserts of the renumbering test.
    ''' </summary>
    Private _Show As Evenement
    Private _Holstein As Groupe
    ''' <summary>
    ''' Held in section order: index 0 is Génisses, 1 Vaches and 2 Jeunes, with NumOrdre 1 to 3. The
    ''' tests address sections by these indexes, and one test moves Jeunes to NumOrdre 0 to change
    ''' the first-fit order.
    ''' </summary>
    Private _Sections As Section()
    Private _Toutes As Section
    ''' <summary>
    ''' Keyed by the last digit of each national number. The six sample numbers end in 1 to 6, so
    ''' each key is distinct and matches the digits that the Placed query and Rows report.
    ''' </summary>
    Private _Bovins As Dictionary(Of Char, BovinPresente)

    ''' <summary>A show today with the six sample animals, a Holstein group with the sections Génisses (GE, females,
    ''' 12-24 months), Vaches (females, lactation 2 and more), Jeunes (up to 24 months), a Vosgienne group with Toutes.</summary>
    <SetUp>
    Public Sub Prepare()
        _Show = New Evenement With {.Titre = "Foire", .DateManifestation = Date.Today}
        ' Each save is asserted, so a failed insert stops the test in setup instead of showing up
        ' later as a wrong list.
        Assert.That(_Show.SaveToDatabase())
        _Bovins = New Dictionary(Of Char, BovinPresente)
        For Each n In {"6712340001", "6712340002", "6712340003", "6712340004", "6712340005", "8812340006"}
            _Bovins(n.Last()) = BovinPresenteExtractor.ExtraireBovin(_Show, New IdentifiantBovin("FR", n))
            Assert.That(_Bovins(n.Last()).SaveToDatabase())
        Next
        ' Groups need the saved show's IdEvenement and sections need the saved group's IdGroupe,
        ' so the show, then the groups, then the sections must be written in this order.
        _Holstein = NewGroupe("PH", "Holstein", 1)
        ' Nothing leaves a bound open. No section here sets a lactation maximum, so Vaches takes
        ' any female from her second lactation up.
        _Sections = {NewSec(_Holstein, "Génisses", 1, "GE", Sexe.Femelle, 12, 24, Nothing),
                     NewSec(_Holstein, "Vaches", 2, "TT", Sexe.Femelle, Nothing, Nothing, 2),
                     NewSec(_Holstein, "Jeunes", 3, "TT", Sexe.Tous, Nothing, 24, Nothing)}
        ' _Toutes.CodeGroupe is the Vosgienne group's id, which the tests use as the value of the
        ' cmbRace combo.
        _Toutes = NewSec(NewGroupe("VO", "Vosgiennes", 2), "Toutes", 1, "TT", Sexe.Tous, Nothing, Nothing, Nothing)
    End Sub

    Private Function NewGroupe(race As String, titre As String, ordre As Integer) As Groupe
        Dim g As New Groupe With {.CodeEvenement = _Show.IdEvenement, .CodeRace = race, .Titre = titre, .Ordre = ordre}
        Assert.That(g.SaveToDatabase())
        Return g
    End Function

    Private Shared Function NewSec(g As Groupe, description As String, ordre As Integer, categorie As String, sexe As Sexe,
                                   ageMin As Decimal?, ageMax As Decimal?, lactMin As Decimal?) As Section
        Dim s As New Section With {.CodeGroupe = g.IdGroupe, .Description = description, .NumOrdre = ordre, .CodeCategorie = categorie,
            .Sexe = sexe, .AgeMinimum = ageMin, .AgeMaximum = ageMax, .NumeroLactationMinimum = lactMin}
        Assert.That(s.SaveToDatabase())
        Return s
    End Function

    ''' <summary>Places an animal by object, with a catalogue number.</summary>
    Private Sub Place(bovin As Char, section As Section, Optional numero As String = Nothing)
        ' Passing no number stores Nothing, so placing an animal also clears any catalogue number
        ' it had before.
        _Bovins(bovin).IntegrerSection(section)
        _Bovins(bovin).NumeroOrdre = numero
        Assert.That(_Bovins(bovin).SaveToDatabase())
    End Sub

    ''' <summary>The animals a grid shows, by the last digit of their number.</summary>
    Private Shared Function Rows(f As Form, grid As String) As String
        ' The available grid holds the animal number in column 0, and the assigned grid holds it
        ' in column 1, after its N° column. Each row gives the last character of that number, so
        ' animals 1, 2, 3 and 5 read as "1235".
        Return String.Concat(Ctl(Of DataGridView)(f, grid).Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(If(grid = "dGridDispo", 0, 1)).Value).Last()))
    End Function

    Private Shared Sub SelectIn(f As Form, combo As String, id As Integer)
        Ctl(Of LabeledComboBox)(f, combo).SelectedValue = id
        Pump()
    End Sub

    ''' <summary>True when the grid's formatting handler paints the cell red.</summary>
    Private Shared Function Red(f As Form, grid As String, row As Integer, column As Integer) As Boolean
        ' The handler is called directly with a null value and a blank style, so the returned
        ' style reflects only what the handler sets for that row and column. Both colours must
        ' match; a red back colour alone does not count.
        Dim e As New DataGridViewCellFormattingEventArgs(column, row, Nothing, GetType(String), New DataGridViewCellStyle())
        Invoke(f, "dGrids_CellFormatting", Ctl(Of DataGridView)(f, grid), e)
        Return e.CellStyle.BackColor = Color.FromArgb(200, 100, 100) AndAlso e.CellStyle.SelectionBackColor = Color.FromArgb(255, 0, 0)
    End Function

    <Test>
    Public Sub ListsTheAnimalsWithoutAValidSectionAndThoseAssignedWithInvalidCellsRed()
        ' Animal 1, a male, is placed in Génisses, where it does not fit. Animal 4, a cow with 3
        ' lactations, goes in Vaches, where it does.
        Place("1"c, _Sections(0))
        Place("4"c, _Sections(1))
        Dim f = OpenScreen(Of AffectationSection)()
        Assert.That({"txtCategorieSection", "txtSexeSection", "txtAgeMinSection", "txtAgeMaxSection", "txtLactMinSection"}.Select(Function(c) Ctl(Of Control)(f, c).Text),
                    [Is].EqualTo({"Génisse", "Femelle", "12", "24", "[Tous]"}))
        ' The screen opens on Génisses. The available list holds the Holstein animals without a
        ' valid section, so the misplaced male 1 shows here as well as among the assigned. Animal
        ' 4, validly in Vaches, and 6, a Vosgienne, do not appear.
        Assert.That(Rows(f, "dGridDispo"), [Is].EqualTo("1235"))
        Assert.That(Rows(f, "dGridAffecte"), [Is].EqualTo("1"))
        Assert.That(f.StatusText, [Is].EqualTo("Nb de bovins non affectés : 4 - Nb de bovins affectés : 1"))
        ' The male in Génisses: age fits, category and sex don't (the assigned grid has the N° column first).
        Assert.That({2, 3, 4}.Select(Function(c) Red(f, "dGridAffecte", 0, c)), [Is].EqualTo({False, True, True}))
        ' Row 3 of "1235" is animal 5, a cow. In the available grid, columns 1 to 3 hold the age,
        ' category and sex checks, so she fails age and category for Génisses but passes sex.
        Assert.That({1, 2, 3}.Select(Function(c) Red(f, "dGridDispo", 3, c)), [Is].EqualTo({True, True, False}))
        ' Header cells are formatted with row -1.
        Assert.That(Red(f, "dGridAffecte", -1, 2), [Is].False)

        SelectIn(f, "cmbSection", _Sections(1).IdSection)
        ' Selecting Vaches refreshes the assigned list to its one animal, 4.
        Assert.That(Rows(f, "dGridAffecte"), [Is].EqualTo("4"))
        ' A lower row selected, then a shorter list: the grids show the new lists.
        ClickCell(Ctl(Of DataGridView)(f, "dGridDispo"), 3, "colSexeLibelleCourt1")
        SelectIn(f, "cmbRace", _Toutes.CodeGroupe)
        ' The Vosgienne group's section Toutes holds none of the animals, so only animal 6 is
        ' available. Row 3, selected before, is past the end of this one-row list.
        Assert.That(Rows(f, "dGridDispo"), [Is].EqualTo("6"))
        Assert.That(Rows(f, "dGridAffecte"), [Is].EqualTo(""))
        ' A year without shows empties the lists below it.
        SetYear(f, 2024)
        ' Both combos are empty, so no section is left to list animals for.
        Assert.That({"cmbRace", "cmbSection"}.Select(Function(c) Ctl(Of LabeledComboBox)(f, c).Count), [Is].EqualTo({0, 0}))
        Assert.That(Rows(f, "dGridDispo"), [Is].EqualTo(""))
    End Sub

    <Test>
    Public Sub AssignsAndTakesOutOneOrAllFromTheSectionOpenedInGestSectionManif()
        ' Animal 2, a heifer, fits Génisses and carries catalogue number 07. The dialog below is
        ' opened from GestSectionManif for the current year's show.
        Place("2"c, _Sections(0), "07")
        Dim g = OpenScreen(Of GestSectionManif)()
        SetYear(g, Date.Today.Year)
        OnDialog(Of AffectationSection)(
            Sub() Click(g, "btnAffecterBovins"),
            Sub(f)
                ' Held to the section it was opened with.
                Assert.That(Ctl(Of LabeledComboBox)(f, "cmbSection").SelectedValue, [Is].EqualTo(_Sections(0).IdSection))
                Assert.That(Ctl(Of LabeledComboBox)(f, "cmbRace").ListeEnabled, [Is].False)
                ' Animal 2 is the only valid occupant of Génisses, so the other four Holstein
                ' animals are available.
                Assert.That(Rows(f, "dGridDispo"), [Is].EqualTo("1345"))
                Assert.That(Rows(f, "dGridAffecte"), [Is].EqualTo("2"))
                ' Add takes the current available row, animal 1 here, into Génisses. The male is
                ' written to the database at once, with no catalogue number.
                Click(f, "btnAddSection")
                Assert.That(Rows(f, "dGridDispo"), [Is].EqualTo("345"))
                Assert.That(Rows(f, "dGridAffecte"), [Is].EqualTo("21"))
                Assert.That(DbScalar(Placed), [Is].EqualTo("1:Génisses,2:Génisses 07,3:-,4:-,5:-,6:-"))

                ' Taken out before the catalogue is sent: the number goes too.
                Click(f, "btnRemoveSection")
                Assert.That(Rows(f, "dGridAffecte"), [Is].EqualTo("1"))
                Assert.That(Rows(f, "dGridDispo"), [Is].EqualTo("3452"))
                Assert.That(DbScalar(Placed), [Is].EqualTo("1:Génisses,2:-,3:-,4:-,5:-,6:-"))

                ' All: no eligibility check, the misfits stay in the available list too.
                Click(f, "btnAddAllSection")
                ' Animals 1 to 5 all land in Génisses. Animal 6 belongs to the other group and
                ' stays out.
                Assert.That(DbScalar(Placed), [Is].EqualTo("1:Génisses,2:Génisses,3:Génisses,4:Génisses,5:Génisses,6:-"))
                Assert.That(Rows(f, "dGridDispo"), [Is].EqualTo("1345"))
                Click(f, "btnRemoveAllSection")
                Assert.That(Rows(f, "dGridAffecte"), [Is].EqualTo(""))
                ' With the assigned list empty, there is nothing left to remove and the button is
                ' disabled.
                Assert.That(Ctl(Of Control)(f, "btnRemoveSection").Enabled, [Is].False)
                ' Position 1 of the available list is animal 2 here, as the final query shows.
                ' Adding it leaves one animal in the section when the dialog closes.
                Ctl(Of BindingSource)(f, "dBindBovinsDispos").Position = 1
                Click(f, "btnAddSection")
            End Sub)
        Assert.That(DbScalar(Placed), [Is].EqualTo("1:-,2:Génisses,3:-,4:-,5:-,6:-"))
        ' Once the dialog has closed, the section grid of GestSectionManif counts the one animal
        ' left in Génisses.
        Assert.That(Cell(g, "dGridSections", 0, "NbBovinsAffectes"), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub PlacesAutomaticallyByFirstFitAndRenumbersThenTakesEveryAnimalOut()
        Place("1"c, _Sections(0), "09")
        Place("6"c, _Toutes)
        Dim f = OpenScreen(Of AffectationSection)()
        ' The queued No answers the run's question, so the first click changes nothing. The second
        ' click has no queued answer, and the run goes ahead.
        Answers.Enqueue(UserMessageResponse.No)
        Click(f, "btnAffectationAuto")
        Assert.That(DbScalar(Placed), [Is].EqualTo("1:Génisses 09,2:-,3:-,4:-,5:-,6:Toutes"))

        ' The male leaves Génisses for Jeunes; the heifer fits Génisses and Jeunes and takes the first; the first-lactation
        ' cow (32 months) fits none; numbers run 01.. in section order.
        Click(f, "btnAffectationAuto")
        ' Génisses gets 2 as 01, Vaches gets 4 and 5 as 02 and 03, and Jeunes gets 1 as 04, all
        ' with two digits. Animal 6, in the Vosgienne group, keeps Toutes without a number.
        Assert.That(DbScalar(Placed), [Is].EqualTo("1:Jeunes 04,2:Génisses 01,3:-,4:Vaches 02,5:Vaches 03,6:Toutes"))
        Assert.That(Messages.Last(), Does.StartWith("Information|Affectation automatique terminée"))
        ' The screen is still on Génisses. Animal 3 fits no section and stays available, and only
        ' the heifer 2 is assigned.
        Assert.That(Rows(f, "dGridDispo"), [Is].EqualTo("3"))
        Assert.That(Rows(f, "dGridAffecte"), [Is].EqualTo("2"))
        Assert.That(Cell(f, "dGridAffecte", 0, "colNumeroOrdre2"), [Is].EqualTo("01"))

        Click(f, "btnRemoveAllSections")
        Assert.That(DbScalar(Placed), [Is].EqualTo("1:-,2:-,3:-,4:-,5:-,6:Toutes"))
        ' All five Holstein animals come back to the available list, while the Vosgienne placement
        ' of 6 is untouched.
        Assert.That(Rows(f, "dGridDispo"), [Is].EqualTo("12345"))

        ' First fit follows the section order: with Jeunes first, the heifer goes there.
        _Sections(2).NumOrdre = 0
        ' The screen is not reopened, yet the next run follows the new order. Jeunes now comes
        ' first and takes 1 and 2 as 01 and 02, then Vaches takes 4 and 5 as 03 and 04.
        Assert.That(_Sections(2).SaveToDatabase())
        Click(f, "btnAffectationAuto")
        Assert.That(DbScalar(Placed), [Is].EqualTo("1:Jeunes 01,2:Jeunes 02,3:-,4:Vaches 03,5:Vaches 04,6:Toutes"))
    End Sub

    <Test>
    Public Sub RenumbersBySectionOrderWithAWidthByTheGroupCount()
        Place("5"c, _Sections(1), "3")
        Place("4"c, _Sections(1), "7")
        Place("1"c, _Sections(2), "1")
        Place("2"c, _Sections(0), "9")
        Dim f = OpenScreen(Of AffectationSection)()
        Click(f, "btnRenumeroter")
        ' Génisses gets 2 as 01, Vaches gets 5 and 4 as 02 and 03, and Jeunes gets 1 as 04. All
        ' are two digits with five Holstein animals registered.
        Assert.That(DbScalar(Placed), [Is].EqualTo("1:Jeunes 04,2:Génisses 01,3:-,4:Vaches 03,5:Vaches 02,6:-"))
        Assert.That(Messages.Last(), [Is].EqualTo("Information|Renumérotation terminée|La renumérotation de 5 bovin(s) s'est terminée avec succès."))

        ' 99, 100 and 1000 registered Holstein animals (the placed ones among them): 2, 3 and 4 digits.
        Dim added = 0
        For Each n In {94, 1, 900}
            ' The added animals use country code ZZ, so the Placed query, limited to FR, ignores
            ' them. Each series starts at added + 1, so no national number repeats. They have no
            ' section, so string_agg below still sees only four numbers.
            DbScalar("INSERT INTO manif.bovin_presente (code_evenement, code_pays, numero_national, code_race_sujet) SELECT @p0, 'ZZ', g::text, 'PH' FROM generate_series(@p1, @p2) g",
                     _Show.IdEvenement, added + 1, added + n)
            added += n
            Click(f, "btnRenumeroter")
            ' The width follows the count of registered Holstein animals, the 5 FR ones plus those
            ' added. A count of 99 gives 2 digits and "01", 100 gives 3 digits and "001", and 1000
            ' gives 4 digits and "0001".
            Dim zeros = New String("0"c, CStr(added + 5).Length - 1)
            Assert.That(DbScalar("SELECT string_agg(numero_ordre, ',' ORDER BY numero_ordre) FROM manif.bovin_presente"),
                        [Is].EqualTo(zeros & "1," & zeros & "2," & zeros & "3," & zeros & "4"))
        Next
    End Sub

    <Test>
    Public Sub SendsTheCatalogueAfterALastRenumberingAndLocksTheGroupUntilCancelled()
        Place("2"c, _Sections(0), "5")
        Place("4"c, _Sections(1))
        Dim f = OpenScreen(Of AffectationSection)()
        ' Sending renumbers first: animal 2's old "5" becomes 01, and the unnumbered 4 in Vaches
        ' gets 02.
        Click(f, "btnEnvoyerCatalogue")
        Assert.That(DbScalar(Placed), [Is].EqualTo("1:-,2:Génisses 01,3:-,4:Vaches 02,5:-,6:-"))
        Assert.That(DbScalar("SELECT catalogue_envoye AND date_envoi_catalogue = current_date FROM manif.groupe WHERE code_race = 'PH'"), [Is].True)
        Assert.That(Ctl(Of LabeledDateSelector)(f, "dtPickDtEnvoiCatalogue").Value, [Is].EqualTo(Date.Today))
        ' A button counts as usable only when Visible AndAlso Enabled. Once the catalogue is sent,
        ' the cancel button is the only usable one of these five.
        Assert.That({"btnEnvoyerCatalogue", "btnAnnulerEnvoiCatalogue", "btnRenumeroter", "btnAffectationAuto", "btnRemoveAllSections"}.
                    Select(Function(b) Ctl(Of Control)(f, b).Visible AndAlso Ctl(Of Control)(f, b).Enabled), [Is].EqualTo({False, True, False, False, False}))
        ' Taken out once sent: the number stays.
        Click(f, "btnRemoveSection")
        Assert.That(DbScalar(Placed), [Is].EqualTo("1:-,2:- 01,3:-,4:Vaches 02,5:-,6:-"))

        ' Another screen on the group finds it locked too.
        Assert.That(Ctl(Of Control)(OpenScreen(Of AffectationSection)(), "btnAffectationAuto").Enabled, [Is].False)

        Click(f, "btnAnnulerEnvoiCatalogue")
        ' Cancelling clears both the sent flag and the sent date of the group.
        Assert.That(DbScalar("SELECT catalogue_envoye OR date_envoi_catalogue IS NOT NULL FROM manif.groupe WHERE code_race = 'PH'"), [Is].False)
        Assert.That({"btnEnvoyerCatalogue", "btnAnnulerEnvoiCatalogue", "btnRenumeroter", "btnAffectationAuto", "btnRemoveAllSections"}.
                    Select(Function(b) Ctl(Of Control)(f, b).Visible AndAlso Ctl(Of Control)(f, b).Enabled), [Is].EqualTo({True, False, True, True, True}))
    End Sub

    <Test>
    Public Sub ARunWhoseSaveFailsMidwayIsRolledBackWhole()
        Place("1"c, _Sections(0), "09")
        DbScalar("ALTER TABLE manif.bovin_presente ADD CONSTRAINT pas_03 CHECK (numero_ordre <> '03')")
        Dim f = OpenScreen(Of AffectationSection)()
        ' Placements and the first two numbers are written, the third number fails: nothing stays.
        Click(f, "btnAffectationAuto")
        ' The failure undoes the earlier writes too. Animal 1 stays in Génisses with 09, and no
        ' other animal is placed, in the database or in the assigned grid.
        Assert.That(DbScalar(Placed), [Is].EqualTo("1:Génisses 09,2:-,3:-,4:-,5:-,6:-"))
        Assert.That(Messages.Last(), Does.StartWith("Critical|Affectation automatique en erreur"))
        Assert.That(Rows(f, "dGridAffecte"), [Is].EqualTo("1"))

        ' The renumbering alone, in its own transaction.
        Place("4"c, _Sections(1), "5")
        Place("5"c, _Sections(1), "6")
        ' Renumbering gives 1 the number 01, 4 the number 02 and 5 the number 03, which the
        ' constraint refuses. All three therefore keep their old numbers 09, 5 and 6.
        Click(f, "btnRenumeroter")
        Assert.That(DbScalar(Placed), [Is].EqualTo("1:Génisses 09,2:-,3:-,4:Vaches 5,5:Vaches 6,6:-"))
        Assert.That(Messages.Last(), Does.StartWith("Critical|Renumérotation en erreur"))
    End Sub

    <Test>
    Public Sub EachCheckAcceptsAllAndEmptyBoundsAndKeepsToItsRange()
        Dim heifer As New BovinPresente With {.AgeMois = 20, .CodeCategorie = "GE", .Sexe = Sexe.Femelle}
        Dim cow As New BovinPresente With {.AgeMois = 60, .CodeCategorie = "VL", .Sexe = Sexe.Femelle, .NumeroLactationEnCours = 3}
        Dim male As New BovinPresente With {.CodeCategorie = "MA", .Sexe = Sexe.Male}
        Dim open As New Section With {.CodeCategorie = CategorieBovinPresente.ToutesCategories.Code, .Sexe = Sexe.Tous}
        ' With all categories, any sex and no bounds, the section accepts each of the three
        ' animals, even the male with no age.
        Assert.That({heifer, cow, male}.Select(Function(b) b.EstValideSection(open)), [Is].All.True)

        ' Age, category, sex, all four: the bounds are inclusive, an unknown age fails a bound.
        Dim vaches As New Section With {.CodeCategorie = "VL", .Sexe = Sexe.Femelle, .AgeMinimum = 20, .AgeMaximum = 60,
                                        .NumeroLactationMinimum = 2, .NumeroLactationMaximum = 3}
        ' The digits stand for age, category, sex and overall. The heifer at 20 months passes age
        ' and sex but not category VL, the cow meets all four, and the male fails each.
        Assert.That({heifer, cow, male}.Select(Function(b) String.Concat({b.EstValideSectionAge(vaches), b.EstValideSectionCategorie(vaches),
                    b.EstValideSectionSexe(vaches), b.EstValideSection(vaches)}.Select(Function(ok) If(ok, 1, 0)))), [Is].EqualTo({"1010", "1111", "0000"}))

        ' The lactation range (no lactation counts as 0).
        Assert.That(New Decimal?() {Nothing, 1, 2, 3, 4}.Select(Function(n)
                                                                    ' cow is changed inside the Select, so each value is
                                                                    ' tried as NUnit enumerates. Nothing and 1 fall
                                                                    ' below the minimum of 2, 4 exceeds the maximum of
                                                                    ' 3, and cow keeps 4 afterwards.
                                                                    cow.NumeroLactationEnCours = n
                                                                    Return cow.EstValideSection(vaches)
                                                                End Function), [Is].EqualTo({False, False, True, True, False}))
    End Sub

End Class

Imports GallaTor.Winforms.KryptonToolkit.Controls
Imports Lordaren.Elevage.Objets.ManifElevage

''' <summary>Set-up and input helpers of the show, group and section tests.</summary>
Public MustInherit Class ShowsTestBase
    Inherits FormTestBase

    Protected Shared Function NewShow(titre As String, jour As String) As Integer
        ' The date is parsed with the invariant culture so strings such as "2024-04-20" read the
        ' same on any machine. The year column is taken from that parsed date, so annee always
        ' agrees with date_manifestation (here 2024).
        Dim d = Date.Parse(jour, Globalization.CultureInfo.InvariantCulture)
        ' RETURNING makes the insert yield the new key as its scalar result. NewGroup and
        ' NewAnimal then use that key to attach rows to the show.
        Return CInt(DbScalar("INSERT INTO manif.evenement (titre, date_manifestation, annee) VALUES (@p0, @p1, @p2) RETURNING id_evenement", titre, d, d.Year))
    End Function

    Protected Shared Function NewGroup(show As Integer, race As String, titre As String, ordre As Integer) As Integer
        Return CInt(DbScalar("INSERT INTO manif.groupe (code_evenement, code_race, titre, ordre) VALUES (@p0, @p1, @p2, @p3) RETURNING id_groupe", show, race, titre, ordre))
    End Function

    Protected Shared Function NewSection(groupe As Integer, description As String, ordre As Integer) As Integer
        ' Every section made here gets category 'TT'. Tests that need another category create
        ' their sections through the screen instead.
        Return CInt(DbScalar("INSERT INTO manif.section (code_groupe, description, num_ordre, code_categorie) VALUES (@p0, @p1, @p2, 'TT') RETURNING id_section", groupe, description, ordre))
    End Function

    ''' <summary>Registers an animal for the show, in a section or none.</summary>
    Protected Shared Sub NewAnimal(show As Integer, Optional section As Integer? = Nothing)
        ' The national number is the first 10 characters of a new GUID, so repeated calls never
        ' register the same animal twice. When section is Nothing, code_section stays null: the
        ' animal is registered for the show but assigned to no section.
        DbScalar("INSERT INTO manif.bovin_presente (code_evenement, code_pays, numero_national, code_section) VALUES (@p0, 'FR', @p1, @p2)",
                 show, Guid.NewGuid().ToString("N").Substring(0, 10), section)
    End Sub

    Protected Shared Sub SetYear(f As Form, year As Integer)
        ' The selector takes a year object built from January 1 of that year. Pump lets the form
        ' react and reload that year's shows before the test reads any grid.
        Ctl(Of AnneeSelector)(f, "ctlAnnee").Annee = New GallaTor.TimeDateHelpers.Annee(New Date(year, 1, 1))
        Pump()
    End Sub

    ''' <summary>Types a value into a bound control and writes it to the bound object, as leaving the field does.</summary>
    Protected Shared Sub Enter(owner As Form, name As String, value As Object)
        Dim c = Ctl(Of Control)(owner, name)
        ' Only the first binding of the control is used, so the control must be data-bound or this
        ' indexer throws.
        Dim b = c.DataBindings(0)
        ' The bound property is set late-bound by its name. The same helper therefore serves text
        ' boxes, combo boxes and decimal boxes, whatever property each one binds.
        CallByName(c, b.PropertyName, CallType.Let, value)
        ' WriteValue pushes the new value into the bound object at once, without waiting for
        ' validation or a change of focus.
        b.WriteValue()
        Pump()
    End Sub

    Protected Shared Function Cell(owner As Form, grid As String, row As Integer, column As String) As Object
        Return Ctl(Of DataGridView)(owner, grid).Rows(row).Cells(column).Value
    End Function

    ''' <summary>Double-clicks a row of a grid (its designer-wired handler).</summary>
    Protected Shared Sub DoubleClickRow(owner As Form, source As String, grid As String, row As Integer)
        ' The row is made current first, so the binding source points at the same item the event
        ' arguments name.
        Ctl(Of BindingSource)(owner, source).Position = row
        Pump()
        ' The handler is private designer code, so it is called by name. The arguments give column
        ' 1 and the same row index that was set as the position.
        Invoke(owner, grid & "_CellDoubleClick", Ctl(Of DataGridView)(owner, grid), New DataGridViewCellEventArgs(1, row))
    End Sub

End Class

''' <summary>Shows of a year and their participation rules (MajEvenement, MajCriteres).</summary>
Public Class EvenementTests
    Inherits ShowsTestBase

    <Test>
    Public Sub ListsTheShowsOfTheYearWithTheirCriteriaCount()
        ' Only the two 2024 shows should be listed; "Ancien" falls in 2023 and is filtered out by
        ' the year selector.
        Dim spring = NewShow("Printemps", "2024-04-20")
        NewShow("Automne", "2024-10-05")
        NewShow("Ancien", "2023-05-01")
        ' Two VALUES rows share @p0, so the spring show gets two rules and the autumn show none.
        ' That gives the expected counts of 2 and 0.
        DbScalar("INSERT INTO manif.critere_participation (code_evenement, code_race, code_categorie) VALUES (@p0, 'MO', 'VL'), (@p0, 'TT', 'TT')", spring)
        Dim f = OpenScreen(Of MajEvenement)()
        SetYear(f, 2024)
        Assert.That(Ctl(Of DataGridView)(f, "dGridManifestations").Rows.Count, [Is].EqualTo(2))
        Assert.That(Cell(f, "dGridManifestations", 0, "colNom"), [Is].EqualTo("Printemps"))
        Assert.That(Cell(f, "dGridManifestations", 0, "NombreCriteres"), [Is].EqualTo(2))
        Assert.That(Cell(f, "dGridManifestations", 1, "NombreCriteres"), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub CreatesAShowAndRefusesAnEmptyTitle()
        Dim f = OpenScreen(Of MajEvenement)()
        SetYear(f, 2024)
        Click(f, "btnNewManif")
        ' Only a date is entered, with no title. The Add click must be refused with exactly one
        ' warning, and nothing may be inserted.
        Enter(f, "txtDtManifestation", #2024-06-15#)
        Click(f, "btnAddManif")
        Assert.That(Messages.Single(), Does.StartWith("Warning|"))
        Assert.That(DbScalar("SELECT count(*) FROM manif.evenement"), [Is].EqualTo(0))

        Enter(f, "txtNomManifestation", "Concours d'été")
        Click(f, "btnAddManif")
        ' The columns are concatenated so one scalar checks them all together. It covers the
        ' title, the date, the year derived from the date, and user_creation filled with the OS
        ' user name.
        Assert.That(DbScalar("SELECT titre || ' ' || date_manifestation || ' ' || annee || ' ' || user_creation FROM manif.evenement"),
                    [Is].EqualTo("Concours d'été 2024-06-15 2024 " & Environment.UserName))
        Assert.That(Cell(f, "dGridManifestations", 0, "colNom"), [Is].EqualTo("Concours d'été"))
    End Sub

    <Test>
    Public Sub ModifiesAShowThenDeletesItWithItsRules()
        Dim id = NewShow("Printemps", "2024-04-20")
        DbScalar("INSERT INTO manif.critere_participation (code_evenement, code_race, code_categorie) VALUES (@p0, 'MO', 'VL')", id)
        Dim f = OpenScreen(Of MajEvenement)()
        SetYear(f, 2024)
        ' The double click loads the show into the edit fields, so that Modif works on that show.
        DoubleClickRow(f, "dBindListeManifestations", "dGridManifestations", 0)
        Enter(f, "txtNomManifestation", "Printemps régional")
        Enter(f, "txtDtManifestation", #2024-04-27#)
        Click(f, "btnModifManif")
        Assert.That(DbScalar("SELECT titre || ' ' || date_manifestation || ' ' || user_maj FROM manif.evenement"),
                    [Is].EqualTo("Printemps régional 2024-04-27 " & Environment.UserName))
        Assert.That(Cell(f, "dGridManifestations", 0, "colNom"), [Is].EqualTo("Printemps régional"))

        ' After the grid reloads, the show is selected again before Suppr.
        DoubleClickRow(f, "dBindListeManifestations", "dGridManifestations", 0)
        Click(f, "btnSupprManif")
        Assert.That(DbScalar("SELECT count(*) FROM manif.evenement"), [Is].EqualTo(0))
        ' Deleting the show also removes its participation rule. No orphan criteria may remain.
        Assert.That(DbScalar("SELECT count(*) FROM manif.critere_participation"), [Is].EqualTo(0))
        Assert.That(Ctl(Of DataGridView)(f, "dGridManifestations").Rows.Count, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub AShowInUseKeepsItsDateAndCannotBeDeleted()
        ' Two ways a show can be in use are set up here. One show has a group and the other has a
        ' registered animal. The form case is checked on row 0, the show with the group.
        Dim withGroup = NewShow("Groupes", "2024-04-20")
        NewGroup(withGroup, "MO", "Montbéliardes", 1)
        Dim withAnimal = NewShow("Inscrits", "2024-05-20")
        NewAnimal(withAnimal)
        Dim f = OpenScreen(Of MajEvenement)()
        SetYear(f, 2024)
        DoubleClickRow(f, "dBindListeManifestations", "dGridManifestations", 0)
        Assert.That(Ctl(Of Control)(f, "btnSupprManif").Enabled, [Is].False)
        Assert.That(Ctl(Of Control)(f, "txtDtManifestation").Enabled, [Is].False)
        ' The title stays editable while the date and Suppr are locked.
        Assert.That(Ctl(Of Control)(f, "txtNomManifestation").Enabled, [Is].True)

        ' The rule holds on the object too: Delete leaves a show with animals as it is.
        Dim evt = EvenementCollection.Load(New GallaTor.Objets.References.Annee(2024)).Single(Function(e) e.IdEvenement = withAnimal)
        ' On a show with an animal, Delete is ignored. DataState stays None, SaveToDatabase still
        ' reports success, and both shows remain in the table.
        evt.Delete()
        Assert.That(evt.DataState, [Is].EqualTo(GallaTor.Objets.Core.DataState.None))
        Assert.That(evt.SaveToDatabase(), [Is].True)
        Assert.That(DbScalar("SELECT count(*) FROM manif.evenement"), [Is].EqualTo(2))
    End Sub

    <Test>
    Public Sub AddsModifiesAndDeletesParticipationRules()
        NewShow("Printemps", "2024-04-20")
        Dim f = OpenScreen(Of MajEvenement)()
        SetYear(f, 2024)
        Dim grid = Ctl(Of DataGridView)(f, "dGridManifestations")
        ' Clicking column 3 of row 0 is what opens the rules dialog. The lambda is reused so that
        ' both dialogs open the same way.
        Dim openRules = Sub() Invoke(f, "dGridManifestations_CellClick", grid, New DataGridViewCellEventArgs(3, 0))
        ' A dialog opened and closed first: the next one edits the same rule list.
        OnDialog(Of MajCriteres)(openRules, Sub(dlg) Pump())
        OnDialog(Of MajCriteres)(openRules,
            Sub(dlg)
                Click(dlg, "btnNewCritere")
                Enter(dlg, "cmbRace", "MO")
                Enter(dlg, "cmbCategorie", "VL")
                ' Numeric boxes are given Decimal values (D suffix), as with every bound decimal
                ' field in these tests.
                Enter(dlg, "txtAgeMinimum", 30D)
                Click(dlg, "btnAddCritere")
                ' The second rule is started without choosing a race or category again. Only its
                ' TB minimum is typed.
                Click(dlg, "btnNewCritere")
                Enter(dlg, "txtTbMinimum", 38.5D)
                ' Typed key by key over the maximum (20000), then Ajouter: the box goes back to the value it had.
                Dim lait = Ctl(Of TextBox)(Ctl(Of LabeledDecimalTextBox)(dlg, "txtLaitMinimum"), "_box")
                ' Typing key by key drives the inner text box the way a user would. Moving focus
                ' to the button then triggers the bound control's validation, and Pump lets it run
                ' before the box is checked.
                TypeKeys(lait, "25000")
                Ctl(Of Button)(dlg, "btnAddCritere").Focus()
                Pump()
                Assert.That(lait.Text, [Is].Empty)
                Click(dlg, "btnAddCritere")
                ' coalesce turns the null lait_minimum into -1. This shows the refused 25000 was
                ' never saved with the TB rule.
                Assert.That(DbScalar("SELECT coalesce(lait_minimum, -1) FROM manif.critere_participation WHERE tb_minimum = 38.5"), [Is].EqualTo(-1))
                ' The grid shows the breed label, not the code "MO" that was entered.
                Assert.That(Cell(dlg, "dGridCriteres", 0, "colCodeRace"), [Is].EqualTo("Montbéliarde"))
                Assert.That(Cell(dlg, "dGridCriteres", 0, "colLibelleAgeMinimum"), [Is].EqualTo("30"))

                ' Row 0 (the MO/VL rule, age 30) gets a milk minimum. Row 1, the TB-only rule, is
                ' then deleted.
                DoubleClickRow(dlg, "dBindListeCriteres", "dGridCriteres", 0)
                Enter(dlg, "txtLaitMinimum", 6000D)
                Click(dlg, "btnModifCritere")
                DoubleClickRow(dlg, "dBindListeCriteres", "dGridCriteres", 1)
                Click(dlg, "btnSupprCritere")
                Assert.That(Ctl(Of DataGridView)(dlg, "dGridCriteres").Rows.Count, [Is].EqualTo(1))
            End Sub)
        ' In PostgreSQL, || with a null yields null. The null tb_minimum is therefore coalesced to
        ' 0 so the one remaining rule still prints as "MOVL 30 6000 0".
        Assert.That(DbScalar("SELECT string_agg(code_race || code_categorie || ' ' || age_minimum || ' ' || lait_minimum || ' ' || coalesce(tb_minimum, 0), ';') FROM manif.critere_participation"),
                    [Is].EqualTo("MOVL 30 6000 0"))
        ' After the dialog closes, the show grid reflects the new rule count.
        Assert.That(Cell(f, "dGridManifestations", 0, "NombreCriteres"), [Is].EqualTo(1))
    End Sub

End Class

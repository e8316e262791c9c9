Imports GallaTor.Objets.Core
Imports Lordaren.Elevage.Objets.ManifElevage
Imports Lordaren.Elevage.UI

''' <summary>Breed groups of a show and their sections (GestSectionManif).</summary>
Public Class SectionTests
    Inherits ShowsTestBase

    ''' <summary>
    ''' The ordered aggregate joins each title with its order, so one scalar checks both names and
    ''' sequence. An example is "Montbéliardes1,Holstein2".
    ''' </summary>
    Private Const Groupes As String = "SELECT string_agg(titre || ordre, ',' ORDER BY ordre) FROM manif.groupe"
    ''' <summary>
    ''' The same check is made for sections, by num_ordre, across every group in the table.
    ''' </summary>
    Private Const Sections As String = "SELECT string_agg(description || num_ordre, ',' ORDER BY num_ordre) FROM manif.section"

    Private Shared Sub AddGroup(f As Form, race As String, titre As String)
        Click(f, "Btn_New_Race")
        Enter(f, "cmbRefRace", race)
        Enter(f, "Txt_RaceLibelle", titre)
        Click(f, "Btn_Ajouter_Race")
    End Sub

    ''' <summary>
    ''' The Ajouter click is left to the caller, so extra bounds can be entered before the section
    ''' is saved.
    ''' </summary>
    Private Shared Sub AddSection(f As Form, description As String, categorie As String)
        Click(f, "Btn_New_Section")
        Enter(f, "Txt_Description", description)
        Enter(f, "cmbCategorie", categorie)
    End Sub

    <Test>
    Public Sub AddsModifiesDeletesAndMovesGroups()
        NewShow("Printemps", "2024-04-20")
        Dim f = OpenScreen(Of GestSectionManif)()
        SetYear(f, 2024)
        AddGroup(f, "MO", "Montbéliardes")
        AddGroup(f, "PH", "Holstein")
        AddGroup(f, "BR", "Brunes")
        ' Groups take orders 1, 2, 3 in the order they are added. The grid shows the breed label
        ' ("Brune") for code BR.
        Assert.That(DbScalar(Groupes), [Is].EqualTo("Montbéliardes1,Holstein2,Brunes3"))
        Assert.That(Cell(f, "dGridRaces", 2, "Col_CodeRace"), [Is].EqualTo("Brune"))

        DoubleClickRow(f, "dBindListeRaces", "dGridRaces", 1)
        Enter(f, "Txt_RaceLibelle", "Prim'Holstein")
        Click(f, "Btn_Modifier_Race")
        DoubleClickRow(f, "dBindListeRaces", "dGridRaces", 0)
        ' Deleting the first group renumbers the rest, leaving Prim'Holstein at 1 and Brunes at 2.
        Click(f, "Btn_Supprimer_Race")
        Assert.That(DbScalar(Groupes), [Is].EqualTo("Prim'Holstein1,Brunes2"))

        ' Selecting row 1 and moving it up swaps the two orders, in the table and in the grid.
        Ctl(Of BindingSource)(f, "dBindListeRaces").Position = 1
        Pump()
        Click(f, "Btn_Up_Race")
        Assert.That(DbScalar(Groupes), [Is].EqualTo("Brunes1,Prim'Holstein2"))
        Assert.That(Cell(f, "dGridRaces", 0, "Col_Libelle"), [Is].EqualTo("Brunes"))
    End Sub

    <Test>
    Public Sub AddsModifiesDeletesAndMovesSectionsWithTheirBounds()
        NewGroup(NewShow("Printemps", "2024-04-20"), "MO", "Montbéliardes", 1)
        Dim f = OpenScreen(Of GestSectionManif)()
        SetYear(f, 2024)
        AddSection(f, "Génisses", "GE")
        Enter(f, "cmbSexe", Sexe.Femelle)
        Enter(f, "txtNum_AgeMinimum", 12D)
        Enter(f, "txtNum_AgeMaximum", 18D)
        Click(f, "Btn_Ajouter_Section")
        AddSection(f, "Primipares", "GL")
        Click(f, "Btn_Ajouter_Section")
        AddSection(f, "Vaches", "VL")
        Enter(f, "txtNum_LactationMin", 2D)
        Click(f, "Btn_Ajouter_Section")
        Assert.That(DbScalar(Sections), [Is].EqualTo("Génisses1,Primipares2,Vaches3"))
        ' Bounds that were not entered show as "[Tous]". Ages and lactation numbers are shown as
        ' strings.
        Assert.That({"col_CatTouteLettres", "Col_Sexe", "colAgeMinimum", "colAgeMaximum", "NumeroLactationMinimum"}.Select(Function(c) Cell(f, "dGridSections", 0, c)),
                    [Is].EqualTo({"Génisse", "Femelle", "12", "18", "[Tous]"}))
        Assert.That({"Col_Sexe", "NumeroLactationMinimum", "NumeroLactationMaximum"}.Select(Function(c) Cell(f, "dGridSections", 2, c)),
                    [Is].EqualTo({"[Tous]", "2", "[Tous]"}))

        DoubleClickRow(f, "dBindListeSections", "dGridSections", 0)
        Enter(f, "txtNum_AgeMinimum", 6D)
        Click(f, "Btn_Modifier_Section")
        ' Only the minimum age changes, from 12 to 6. The maximum of 18 is kept, and Femelle is
        ' stored as 2.
        Assert.That(DbScalar("SELECT age_minimum || '-' || age_maximum || ' ' || sexe FROM manif.section WHERE description = 'Génisses'"), [Is].EqualTo("6-18 2"))

        DoubleClickRow(f, "dBindListeSections", "dGridSections", 1)
        ' Removing Primipares, the middle section, renumbers Vaches from 3 to 2.
        Click(f, "Btn_Supprimer_Section")
        Assert.That(DbScalar(Sections), [Is].EqualTo("Génisses1,Vaches2"))
        Ctl(Of BindingSource)(f, "dBindListeSections").Position = 1
        Pump()
        Click(f, "Btn_Up_Section")
        Assert.That(DbScalar(Sections), [Is].EqualTo("Vaches1,Génisses2"))
        Assert.That(Cell(f, "dGridSections", 0, "col_Description"), [Is].EqualTo("Vaches"))
    End Sub

    <Test>
    Public Sub AShowWithoutGroupsShowsNoSectionsThenTakesSectionsInItsFirstGroup()
        Dim other = NewShow("Automne", "2024-10-05")
        NewSection(NewGroup(other, "PH", "Holstein", 1), "Vaches", 1)
        Dim show = NewShow("Printemps", "2024-04-20")
        Dim f = OpenScreen(Of GestSectionManif)()
        SetYear(f, 2024)
        ' The show with a section is selected first, then the new show. The section grid must then
        ' empty out, because the new show has no groups.
        For Each id In {other, show}
            Ctl(Of GallaTor.Winforms.KryptonToolkit.Controls.LabeledComboBox)(f, "cmbManifestation").SelectedValue = id
            Pump()
        Next
        Assert.That(Ctl(Of DataGridView)(f, "dGridSections").Rows.Count, [Is].EqualTo(0))
        AddGroup(f, "MO", "Montbéliardes")
        AddSection(f, "Génisses", "GE")
        Click(f, "Btn_Ajouter_Section")
        ' The new group and its section belong to the selected show, and the section takes order
        ' 1.
        Assert.That(DbScalar("SELECT g.titre || ' ' || s.description || s.num_ordre FROM manif.section s JOIN manif.groupe g ON g.id_groupe = s.code_groupe WHERE g.code_evenement = @p0", show),
                    [Is].EqualTo("Montbéliardes Génisses1"))
    End Sub

    <Test>
    Public Sub GroupsAndSectionsWithAssignedAnimalsCannotBeDeleted()
        Dim show = NewShow("Printemps", "2024-04-20")
        Dim used = NewGroup(show, "MO", "Montbéliardes", 1)
        ' Génisses gets one assigned animal, while Vaches gets none. NewAnimal(show) below
        ' registers an animal with no section, so Holstein has no assigned animals.
        NewAnimal(show, NewSection(used, "Génisses", 1))
        NewSection(used, "Vaches", 2)
        NewGroup(show, "PH", "Holstein", 2)
        NewAnimal(show)
        Dim f = OpenScreen(Of GestSectionManif)()
        SetYear(f, 2024)
        DoubleClickRow(f, "dBindListeRaces", "dGridRaces", 0)
        Assert.That(Ctl(Of Control)(f, "Btn_Supprimer_Race").Enabled, [Is].False)
        Assert.That(Cell(f, "dGridSections", 0, "NbBovinsAffectes"), [Is].EqualTo(1))
        DoubleClickRow(f, "dBindListeSections", "dGridSections", 0)
        Assert.That(Ctl(Of Control)(f, "Btn_Supprimer_Section").Enabled, [Is].False)
        DoubleClickRow(f, "dBindListeSections", "dGridSections", 1)
        ' Vaches, with no animals, can still be deleted, leaving only Génisses.
        Click(f, "Btn_Supprimer_Section")
        Assert.That(DbScalar(Sections), [Is].EqualTo("Génisses1"))

        ' On the objects: Delete leaves a group in use as it is; a group with registered animals but none
        ' assigned to its sections may go.
        Dim groups = GroupeCollection.Load(EvenementCollection.Load(New GallaTor.Objets.References.Annee(2024)).Single())
        ' groups(0) has an assigned animal and stays unchanged. groups(1), Holstein, only shares
        ' the show with a registered animal, so it is marked Deleted.
        groups(0).Delete()
        groups(1).Delete()
        Assert.That(groups.Select(Function(g) g.DataState), [Is].EqualTo({DataState.None, DataState.Deleted}))
    End Sub

    <Test>
    Public Sub GroupsAndSectionsAreValidated()
        ' A title of spaces fails like an empty description. Each failed Validate shows one
        ' message and the valid section shows none, hence 2 messages in all.
        Assert.That(New Groupe With {.CodeRace = "MO", .Titre = " "}.Validate(), [Is].False)
        Assert.That(New Section With {.Description = ""}.Validate(), [Is].False)
        Assert.That(New Section With {.Description = "Vaches"}.Validate(), [Is].True)
        Assert.That(Messages.Count, [Is].EqualTo(2))
    End Sub

End Class

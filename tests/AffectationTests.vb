Imports GallaTor.Winforms.KryptonToolkit.Controls
Imports Lordaren.Elevage.Objets.ManifElevage
Imports Lordaren.Elevage.UI
Imports Lordaren.InterServices.Objets

''' <summary>Jobs 8-12: placing a show's registered animals in the sections of their group (AffectationSection).</summary>
Public Class AffectationTests
    Inherits ShowsTestBase

    ''' <summary>Section, catalogue number of each animal by the last digit of its number (1 male, 2 heifer, 3 first
    ''' lactation, 4 and 5 cows with 3 and 2 lactations: Holstein; 6 Vosgienne).</summary>
    Private Const Placed As String = "SELECT string_agg(right(b.numero_national, 1) || ':' || coalesce(s.description, '-') || " &
        "coalesce(' ' || b.numero_ordre, ''), ',' ORDER BY b.numero_national) FROM manif.bovin_presente b LEFT JOIN manif.section s ON s.id_section = b.code_section"

    Private _Show As Evenement
    Private _Holstein As Groupe
    Private _Sections As Section()
    Private _Bovins As Dictionary(Of Char, BovinPresente)

    ''' <summary>A show today with the six sample animals, a Holstein group with the sections Génisses (GE, females,
    ''' 12-24 months), Vaches (females, lactation 2 and more), Jeunes (up to 24 months), a Vosgienne group with Toutes.</summary>
    <SetUp>
    Public Sub Prepare()
        _Show = New Evenement With {.Titre = "Foire", .DateManifestation = Date.Today}
        Assert.That(_Show.SaveToDatabase())
        _Bovins = New Dictionary(Of Char, BovinPresente)
        For Each n In {"6712340001", "6712340002", "6712340003", "6712340004", "6712340005", "8812340006"}
            _Bovins(n.Last()) = BovinPresenteExtractor.ExtraireBovin(_Show, New IdentifiantBovin("FR", n))
            Assert.That(_Bovins(n.Last()).SaveToDatabase())
        Next
        _Holstein = NewGroupe("PH", "Holstein", 1)
        _Sections = {NewSec(_Holstein, "Génisses", 1, "GE", Sexe.Femelle, 12, 24, Nothing),
                     NewSec(_Holstein, "Vaches", 2, "TT", Sexe.Femelle, Nothing, Nothing, 2),
                     NewSec(_Holstein, "Jeunes", 3, "TT", Sexe.Tous, Nothing, 24, Nothing)}
        NewSec(NewGroupe("VO", "Vosgiennes", 2), "Toutes", 1, "TT", Sexe.Tous, Nothing, Nothing, Nothing)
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
        _Bovins(bovin).IntegerSection(section)
        _Bovins(bovin).NumeroOrdre = numero
        Assert.That(_Bovins(bovin).SaveToDatabase())
    End Sub

    ''' <summary>The animals a grid shows, by the last digit of their number.</summary>
    Private Shared Function Rows(f As Form, grid As String) As String
        Return String.Concat(Ctl(Of DataGridView)(f, grid).Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(If(grid = "dGridDispo", 0, 1)).Value).Last()))
    End Function

    Private Shared Sub SelectIn(f As Form, combo As String, id As Integer)
        Ctl(Of LabeledComboBox)(f, combo).SelectedValue = id
        Pump()
    End Sub

    ''' <summary>True when the grid's formatting paints the cell red.</summary>
    Private Shared Function Red(f As Form, grid As String, row As Integer, column As Integer) As Boolean
        Dim e As New DataGridViewCellFormattingEventArgs(column, row, Nothing, GetType(String), New DataGridViewCellStyle())
        Invoke(f, "dGrids_CellFormatting", Ctl(Of DataGridView)(f, grid), e)
        Return e.CellStyle.BackColor = Color.FromArgb(200, 100, 100)
    End Function

    <Test>
    Public Sub ListsTheAnimalsWithoutAValidSectionAndThoseAssignedWithInvalidCellsRed()
        Place("1"c, _Sections(0))
        Place("4"c, _Sections(1))
        Dim f = OpenScreen(Of AffectationSection)()
        For Each g In {"dGridDispo", "dGridAffecte"}
            Dim dg = Ctl(Of DataGridView)(f, g)
            TestContext.Progress.WriteLine(g & " rows=" & dg.Rows.Count & " bs=" & Ctl(Of BindingSource)(f, If(g = "dGridDispo", "dBindBovinsDispos", "dBindBovinsAffectes")).Count & " " & String.Join(";", dg.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) "" & c.Value)))))
        Next
        Assert.That(Ctl(Of LabeledComboBox)(f, "cmbSection").SelectedModel, [Is].InstanceOf(Of Section))
        Assert.That(Rows(f, "dGridDispo"), [Is].EqualTo("1235"))
        Assert.That(Rows(f, "dGridAffecte"), [Is].EqualTo("1"))
        Assert.That(f.StatusText, [Is].EqualTo("Nb de bovins non affectés : 4 - Nb de bovins affectés : 1"))
        ' The male in Génisses: age fits, category and sex don't (the assigned grid has the N° column first).
        Assert.That({2, 3, 4}.Select(Function(c) Red(f, "dGridAffecte", 0, c)), [Is].EqualTo({False, True, True}))
        Assert.That({1, 2, 3}.Select(Function(c) Red(f, "dGridDispo", 3, c)), [Is].EqualTo({True, True, False}))

        SelectIn(f, "cmbSection", _Sections(1).IdSection)
        Assert.That(Rows(f, "dGridAffecte"), [Is].EqualTo("4"))
        Assert.That(Rows(f, "dGridDispo"), [Is].EqualTo("1235"))
        SelectIn(f, "cmbRace", _Holstein.IdGroupe + 1)
        Assert.That(Rows(f, "dGridDispo"), [Is].EqualTo("6"))
        Assert.That(Rows(f, "dGridAffecte"), [Is].EqualTo(""))
    End Sub

End Class

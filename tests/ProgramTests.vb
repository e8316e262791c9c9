Imports GallaTor.Winforms.KryptonToolkit.Controls
Imports Lordaren.Elevage.Objets.ManifElevage

''' <summary>The program starts on the screen named on the command line, its lists filled from the database.</summary>
Public Class ProgramTests
    Inherits FormTestBase

    <Test>
    Public Sub EachScreenOpensByItsNameWithTheYearsShowsFromTheDatabase()
        ' The show is saved through the object, dated today. Each screen's default year should
        ' then list it.
        Dim evt As New Evenement With {.Titre = "Comice", .DateManifestation = Date.Today, .Annee = New GallaTor.Objets.References.Annee(Date.Today.Year)}
        Assert.That(evt.SaveToDatabase(), [Is].True)
        ' "gestbovininscritmanif" is given in lower case, so CreateScreen must find screens by
        ' name regardless of case.
        For Each screen In {"gestbovininscritmanif", "GestSectionManif", "AffectationSection", "ImpressionPanneaux", "GestExtractions"}
            Dim f = ShowForm(Program.CreateScreen(Services, screen))
            ' ImpressionPanneaux names its show combo cmbEvenement; the other screens use
            ' cmbManifestation.
            Dim shows = Ctl(Of LabeledComboBox)(f, If(screen = "ImpressionPanneaux", "cmbEvenement", "cmbManifestation"))
            Assert.That(shows.SelectedModel, [Is].InstanceOf(Of Evenement), screen)
            Assert.That(DirectCast(shows.SelectedModel, Evenement).Titre, [Is].EqualTo("Comice"), screen)
        Next
        ' MajEvenement has no show combo. Its grid must list the one show instead.
        Dim events = ShowForm(Program.CreateScreen(Services, "MajEvenement"))
        Assert.That(Ctl(Of DataGridView)(events, "dGridManifestations").Rows.Count, [Is].EqualTo(1))
    End Sub

End Class

Imports System.IO
Imports DocumentFormat.OpenXml.Packaging
Imports GallaTor.Winforms.KryptonToolkit.Controls
Imports S = DocumentFormat.OpenXml.Spreadsheet
Imports W = DocumentFormat.OpenXml.Wordprocessing

''' <summary>The catalogue of a group exported from GestExtractions to Word, Excel and CSV.</summary>
Public Class ExtractionTests
    Inherits FormTestBase

    ''' <summary>GestExtractions on a new show (PanneauTests.NewShowWithSections) and the group named, or the all-groups entry.</summary>
    Private Function OpenOn(groupe As String) As GestExtractions
        ' Each call builds a new show with its sections, so every test starts from the same
        ' animals and catalogue numbers.
        Dim show = PanneauTests.NewShowWithSections()
        Dim f = OpenScreen(Of GestExtractions)()
        Ctl(Of LabeledComboBox)(f, "cmbManifestation").SelectedValue = show
        Pump()
        ' A group title is resolved to its id. With Nothing, the first entry of the combo is
        ' selected instead.
        If groupe IsNot Nothing Then Ctl(Of LabeledComboBox)(f, "cmbRace").SelectedValue = PanneauTests.IdGroupe(groupe) Else Ctl(Of LabeledComboBox)(f, "cmbRace").SelectFirstItem()
        Pump()
        Return f
    End Function

    ''' <summary>
    ''' Clicks an export button and answers the save dialog (Mono draws it as a form of its own): types file and saves,
    ''' or cancels when file is Nothing. Returns the file name the dialog suggested.
    ''' </summary>
    Private Shared Function SaveAs(f As Form, button As String, file As String) As String
        Dim suggested As String = Nothing
        ' The export click blocks in the save dialog's modal loop. A 50 ms timer, whose ticks
        ' still run inside that loop, polls the open forms until the dialog appears and then
        ' drives it.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dlg = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso x.GetType().Name = "DialogForm")
                                   If dlg Is Nothing Then Return
                                   ' The timer is stopped before anything else, so no further tick
                                   ' can re-enter while the dialog is being filled and closed.
                                   timer.Stop()
                                   Pump()
                                   Dim all = Descendants(dlg).ToList()
                                   ' The file-name box is taken to be the control of exact type
                                   ' ComboBox whose text is not a "(*." filter pattern. Derived
                                   ' combo types are skipped by the exact type test.
                                   Dim nom = all.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso Not c.Text.Contains("(*."))
                                   suggested = nom.Text
                                   If file IsNot Nothing Then nom.Text = file
                                   ' The button is picked by its text: Cancel when no file is
                                   ' given, Save otherwise.
                                   all.OfType(Of Button)().First(Function(b) b.Text = If(file Is Nothing, "Cancel", "Save")).PerformClick()
                               End Sub
        timer.Start()
        Click(f, button)
        ' Click returns only once the dialog has closed. If no dialog was ever found, suggested is
        ' still Nothing and the assert fails with "no save dialog".
        timer.Dispose()
        Assert.That(suggested, [Is].Not.Null, "no save dialog")
        Return suggested
    End Function

    <OneTimeTearDown>
    Public Sub RemoveFolders()
        PanneauTests.RemoveFolders()
    End Sub

    ''' <summary>
    ''' Walks depth-first, yielding each control before its own children, so nested dialog controls
    ''' are reached too.
    ''' </summary>
    Private Shared Iterator Function Descendants(c As Control) As IEnumerable(Of Control)
        For Each x As Control In c.Controls
            Yield x
            For Each y In Descendants(x)
                Yield y
            Next
        Next
    End Function

    <Test>
    Public Sub GroupCatalogueToWordExcelAndCsv()
        Dim f = OpenOn("Holstein")
        Dim dir = PanneauTests.NewFolder()

        ' Cancelling returns the suggested name, built from the show title and group, and writes
        ' nothing to the folder.
        Assert.That(SaveAs(f, "btnExportOther", Nothing), [Is].EqualTo("Catalogue Foire - Holstein.csv"))
        Assert.That(Directory.GetFiles(dir), [Is].Empty)

        SaveAs(f, "btnExportOther", Path.Combine(dir, "c.csv"))
        Dim csv = File.ReadAllLines(Path.Combine(dir, "c.csv"))
        ' Rows follow section order before catalogue number: Vaches 02 and 03 come before Jeunes
        ' 01. The header row comes first.
        Assert.That(csv, [Is].EqualTo({"Section;N°;Numéro;Nom;Race;Catégorie;Détenteur;Commune",
                                       "Vaches;02;FR 6712340002;PEPITE;PH;Génisse;EARL DU MOULIN;OBERNAI",
                                       "Vaches;03;FR 6712340004;MIRABELLE;PH;Vache en lactation;GAEC DE LA THUR;CERNAY",
                                       "Jeunes;01;FR 6712340001;ROCKY;PH;Mâle;EARL DU MOULIN;OBERNAI"}))
        ' All CSV cells, header included, are flattened row by row. The Word and Excel exports
        ' must hold the same values in the same order.
        Dim cells = csv.SelectMany(Function(l) l.Split(";"c)).ToList()

        Assert.That(SaveAs(f, "btnExportWord", Path.Combine(dir, "c.docx")), [Is].EqualTo("Catalogue Foire - Holstein.docx"))
        Using d = WordprocessingDocument.Open(Path.Combine(dir, "c.docx"), False)
            Dim texts = d.MainDocumentPart.Document.Body.Descendants(Of W.Text)().Select(Function(t) t.Text).ToList()
            ' The Word body holds the title text first, then every cell of the table in reading
            ' order.
            Assert.That(texts, [Is].EqualTo({"Catalogue Foire - Holstein"}.Concat(cells)))
        End Using

        SaveAs(f, "btnExportExcel", Path.Combine(dir, "c.xlsx"))
        Using d = SpreadsheetDocument.Open(Path.Combine(dir, "c.xlsx"), False)
            Dim sheet = d.WorkbookPart.WorksheetParts.Single().Worksheet
            ' There are 4 rows: one header row plus the three Holstein animals.
            Assert.That(sheet.Descendants(Of S.Row)().Count(), [Is].EqualTo(4))
            Assert.That(sheet.Descendants(Of S.Cell)().Select(Function(c) c.InnerText), [Is].EqualTo(cells))
        End Using
        ' The status bar names the last file written.
        Assert.That(f.StatusText, [Is].EqualTo("Fichier créé : " & Path.Combine(dir, "c.xlsx")))
    End Sub

    <Test>
    Public Sub AllGroupsCatalogueListsTheShowByGroupThenSectionThenNumber()
        Dim f = OpenOn(Nothing)
        Dim csv = Path.Combine(PanneauTests.NewFolder(), "tous.csv")
        SaveAs(f, "btnExportOther", csv)
        ' Section order beats catalogue number; animals without a section come last.
        Assert.That(File.ReadAllLines(csv).Skip(1).Select(Function(l) l.Split(";"c)(3)), [Is].EqualTo({"PEPITE", "MIRABELLE", "ROCKY", "BRUYERE", "LUNE"}))
    End Sub

End Class

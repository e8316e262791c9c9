Imports System.IO
Imports DocumentFormat.OpenXml.Packaging
Imports GallaTor.Objets.Editions
Imports GallaTor.Winforms.KryptonToolkit.Controls
Imports Lordaren.Elevage.Editions.Publipostages
Imports Lordaren.Elevage.Objets.ManifElevage
Imports Lordaren.Elevage.Winforms.KryptonToolkit.Controls.Arsoe
Imports Lordaren.InterServices.Objets
Imports W = DocumentFormat.OpenXml.Wordprocessing

''' <summary>Animal signs printed on the sign printer (CUPS queue Panneaux) or saved as Word files.</summary>
Public Class PanneauTests
    Inherits FormTestBase

    ''' <summary>
    ''' A show of today with ROCKY, PEPITE, MIRABELLE, LUNE and BRUYERE registered; group Holstein (PH) has sections
    ''' Vaches (PEPITE 02, MIRABELLE 03) then Jeunes (ROCKY 01); group Vosgienne has Vosgiennes (BRUYERE 04); LUNE has no section.
    ''' </summary>
    Friend Shared Function NewShowWithSections() As Integer
        ' The show is dated today, so loading the current year's shows on the next line finds it.
        Dim show = CInt(DbScalar("INSERT INTO manif.evenement (titre, date_manifestation, annee) VALUES ('Foire', current_date, extract(year from current_date)) RETURNING id_evenement"))
        Dim evt = EvenementCollection.Load(New GallaTor.Objets.References.Annee(Date.Today.Year)).First(Function(e) e.IdEvenement = show)
        For Each n In {"6712340001", "6712340002", "6712340004", "6712340005", "8812340006"}
            ' Each animal is registered through the extractor and must save. 6712340003 is left
            ' out on purpose; ListBuiltByNumberAndBySectionWithoutDuplicates uses it as an unknown
            ' number.
            Assert.That(BovinPresenteExtractor.ExtraireBovin(evt, New IdentifiantBovin("FR", n)).SaveToDatabase(), [Is].True)
        Next
        ' One batch does three things. It creates the two groups (Holstein order 1, Vosgienne
        ' order 2). It creates sections, matched to their group by race code from the VALUES list.
        ' It then assigns sections and catalogue numbers by national number. 6712340005, LUNE, is
        ' in no list and so keeps a null section.
        DbScalar("INSERT INTO manif.groupe (code_evenement, code_race, titre, ordre) VALUES (@p0, 'PH', 'Holstein', 1), (@p0, 'VO', 'Vosgienne', 2);
                  INSERT INTO manif.section (code_groupe, description, num_ordre, code_categorie)
                  SELECT id_groupe, d, n, 'VL' FROM manif.groupe, (VALUES ('Vaches', 1, 'PH'), ('Jeunes', 2, 'PH'), ('Vosgiennes', 1, 'VO')) v(d, n, r) WHERE code_race = r;
                  UPDATE manif.bovin_presente b SET code_section = s.id_section, numero_ordre = v.o FROM manif.section s,
                  (VALUES ('6712340002', 'Vaches', '02'), ('6712340004', 'Vaches', '03'), ('6712340001', 'Jeunes', '01'), ('8812340006', 'Vosgiennes', '04')) v(n, d, o)
                  WHERE b.numero_national = v.n AND s.description = v.d", show)
        Return show
    End Function

    Friend Shared Function IdGroupe(titre As String) As Integer
        Return CInt(DbScalar("SELECT id_groupe FROM manif.groupe WHERE titre = @p0", titre))
    End Function

    Friend Shared Function NewFolder() As String
        ' Each folder gets a GUID name under one shared root, so RemoveFolders can delete every
        ' test's output in one call.
        Dim d = Path.Combine(Path.GetTempPath(), "lordaren-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    <OneTimeTearDown>
    Public Shared Sub RemoveFolders()
        ' Deletes the whole root recursively, if any test created it.
        If Directory.Exists(Path.Combine(Path.GetTempPath(), "lordaren-tests")) Then Directory.Delete(Path.Combine(Path.GetTempPath(), "lordaren-tests"), True)
    End Sub

    ''' <summary>Jobs of the sign printer queue, kept by CUPS.</summary>
    Private Shared Function PrintJobs() As Integer
        ' lpstat with "-W all -o Panneaux" lists both completed and pending jobs of the queue, one
        ' per line. The line count is therefore the number of jobs the queue keeps.
        Using p = Process.Start(New ProcessStartInfo("lpstat", "-W all -o Panneaux") With {.RedirectStandardOutput = True, .UseShellExecute = False})
            ' Standard output is read to the end before waiting, so the child cannot block on a
            ' full pipe.
            Dim lines = p.StandardOutput.ReadToEnd().Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries).Length
            p.WaitForExit()
            Return lines
        End Using
    End Function

    ''' <summary>The lines of the newest job the print queue keeps (PostScript to PDF to text: Ghostscript, Poppler).</summary>
    Private Shared Function LastPrintedLines() As List(Of String)
        ' CUPS keeps job data in spool files whose names start with "d". The last one by name is
        ' taken as the newest job.
        Dim ps = New DirectoryInfo("/var/spool/cups").GetFiles("d*").OrderBy(Function(x) x.Name).Last().FullName
        Dim pdf = Path.GetTempFileName()
        ' Ghostscript writes a PDF to a temp file. pdftotext with "-" prints its text to standard
        ' output. Splitting on line feeds and form feeds drops page breaks and blank lines.
        Process.Start("ps2pdf", ps & " " & pdf).WaitForExit()
        Using p = Process.Start(New ProcessStartInfo("pdftotext", pdf & " -") With {.RedirectStandardOutput = True, .UseShellExecute = False})
            Return p.StandardOutput.ReadToEnd().Split({ControlChars.Lf, ControlChars.FormFeed}, StringSplitOptions.RemoveEmptyEntries).ToList()
        End Using
    End Function

    Private Shared Function WordTexts(file As String) As List(Of String)
        Using d = WordprocessingDocument.Open(file, False)
            Return d.MainDocumentPart.Document.Body.Descendants(Of W.Text)().Select(Function(t) t.Text).ToList()
        End Using
    End Function

    Private Shared Function Names(f As Form) As IEnumerable(Of String)
        ' Names are read from the bound collection, in list order, not from the grid cells.
        Return DirectCast(Ctl(Of BindingSource)(f, "dBindListeBovins").DataSource, BovinPresenteCollection).Select(Function(b) b.NomBovin).ToList()
    End Function

    Private Shared Sub AddNumber(f As Form, numero As String)
        ' The animal is chosen in the selector before the add click, which reads it from there.
        Ctl(Of BovinSelector)(f, "Ubov").Bovin = New IdentifiantBovin("FR", numero)
        Click(f, "Btn_AjouterBovin")
    End Sub

    ''' <summary>ImpressionPanneaux on the show, with the Holstein group's animals listed (all sections: LUNE too).</summary>
    Private Function OpenWithHolstein(show As Integer) As ImpressionPanneaux
        Dim f = OpenScreen(Of ImpressionPanneaux)()
        Ctl(Of LabeledComboBox)(f, "cmbEvenement").SelectedValue = show
        Ctl(Of LabeledComboBox)(f, "cmbGroupe").SelectedValue = IdGroupe("Holstein")
        ' The first section entry covers every section of the group, which is why LUNE is listed
        ' too.
        Ctl(Of LabeledComboBox)(f, "cmbSection").SelectFirstItem()
        Pump()
        Click(f, "Btn_AjouterGrp")
        Return f
    End Function

    Private Shared Sub SelectAll(f As Form)
        ' The private link handler of the multi-select control is called by name to tick every
        ' row.
        Invoke(Ctl(Of MultiSelect)(f, "MultiSelectBovins"), "_all_LinkClicked", Nothing, Nothing)
    End Sub

    <Test>
    Public Sub CurrentAnimalSignPrintedThenSavedAsWord()
        Dim show = NewShowWithSections()
        Dim f = OpenScreen(Of GestBovinInscritManif)()
        Ctl(Of LabeledComboBox)(f, "cmbManifestation").SelectedValue = show
        Pump()
        ' PEPITE's index in the bound list is used both as the position and as the event row, so
        ' the two agree.
        Dim i = DirectCast(Ctl(Of BindingSource)(f, "dBindListeBovin").DataSource, BovinPresenteCollection).ToList().FindIndex(Function(b) b.NomBovin = "PEPITE")
        Ctl(Of BindingSource)(f, "dBindListeBovin").Position = i
        Invoke(f, "dGridBovins_CellDoubleClick", Ctl(Of DataGridView)(f, "dGridBovins"), New DataGridViewCellEventArgs(1, i))

        ' The job count is taken before printing, because the queue keeps earlier jobs. Only the
        ' difference of one is checked.
        Dim jobs = PrintJobs()
        OnDialog(Of ChoosePanneauDialog)(Sub() Click(f, "Btn_PrintPanneauBovin"),
                                         Sub(dlg)
                                             ' The dialog preselects the sign printer queue.
                                             Assert.That(Ctl(Of LabeledComboBox)(dlg, "cmbPrinter").SelectedModel, [Is].EqualTo("Panneaux"))
                                             Click(dlg, "Btn_OK")
                                         End Sub)
        Assert.That(PrintJobs(), [Is].EqualTo(jobs + 1))
        ' A sign reads, line by line: catalogue number, name, national number, breed and category,
        ' section, holder and town.
        Assert.That(LastPrintedLines(), [Is].EqualTo({"02", "PEPITE", "FR 6712340002", "PH - Génisse", "Vaches", "EARL DU MOULIN", "OBERNAI"}))

        Dim dir = NewFolder()
        OnDialog(Of ChoosePanneauDialog)(Sub() Click(f, "Btn_SavePanneauBovin"),
                                         Sub(dlg)
                                             Ctl(Of LabeledTextBox)(dlg, "txtFolder").Text = dir
                                             Click(dlg, "Btn_OK")
                                         End Sub)
        Dim file = Directory.GetFiles(dir).Single()
        ' The file name is built from the catalogue number, the name and the national number.
        Assert.That(Path.GetFileName(file), [Is].EqualTo("02 PEPITE FR 6712340002.docx"))
        Assert.That(WordTexts(file), [Is].EqualTo({"02", "PEPITE", "FR 6712340002", "PH - Génisse", "Vaches", "EARL DU MOULIN", "OBERNAI"}))
    End Sub

    <Test>
    Public Sub ListBuiltByNumberAndBySectionWithoutDuplicates()
        Dim show = NewShowWithSections()
        Dim f = OpenScreen(Of ImpressionPanneaux)()
        Ctl(Of LabeledComboBox)(f, "cmbEvenement").SelectedValue = show
        Pump()
        ' 6712340003 was never registered, so it is refused with a critical message.
        AddNumber(f, "6712340003")
        Assert.That(Messages.Last(), Does.StartWith("Critical|Bovin non trouvé !"))
        AddNumber(f, "6712340005")
        AddNumber(f, "6712340002")
        Ctl(Of LabeledComboBox)(f, "cmbGroupe").SelectedValue = IdGroupe("Holstein")
        Ctl(Of LabeledComboBox)(f, "cmbSection").SelectedValue = CInt(DbScalar("SELECT id_section FROM manif.section WHERE description = 'Vaches'"))
        Pump()
        Click(f, "Btn_AjouterGrp")
        ' By holder herd (67123456, 67999999, 68111222), PEPITE listed once.
        Assert.That(Names(f), [Is].EqualTo({"PEPITE", "LUNE", "MIRABELLE"}))

        Ctl(Of LabeledComboBox)(f, "cmbSection").SelectFirstItem()
        Pump()
        Click(f, "Btn_AjouterGrp")
        ' Then by catalogue number within a herd: ROCKY 01 before PEPITE 02.
        Assert.That(Names(f), [Is].EqualTo({"ROCKY", "PEPITE", "LUNE", "MIRABELLE"}))

        ' Position 2 is LUNE. After removal, adding it again by number puts it back in its
        ' herd-sorted place.
        Ctl(Of BindingSource)(f, "dBindListeBovins").Position = 2
        Click(f, "Btn_Supprimer")
        Assert.That(Names(f), [Is].EqualTo({"ROCKY", "PEPITE", "MIRABELLE"}))
        AddNumber(f, "6712340005")
        Assert.That(Names(f), [Is].EqualTo({"ROCKY", "PEPITE", "LUNE", "MIRABELLE"}))

        SelectAll(f)
        ' The status text has two spaces around the dash. Both counts must match exactly.
        Assert.That(f.StatusText, [Is].EqualTo("Nb bovins : 4  -  Nb bovins sélectionnés : 4"))
        Invoke(Ctl(Of MultiSelect)(f, "MultiSelectBovins"), "_none_LinkClicked", Nothing, Nothing)
        Assert.That(f.StatusText, [Is].EqualTo("Nb bovins : 4  -  Nb bovins sélectionnés : 0"))
        ' With no row ticked, printing is disabled.
        Assert.That(Ctl(Of Button)(f, "Btn_Print").Enabled, [Is].False)
    End Sub

    ''' <summary>The lines of the last message shown.</summary>
    Private Function Report() As String()
        ' The message is split into lines. Its first line carries kind, title and text separated
        ' by "|".
        Return Messages.Last().Split({Environment.NewLine}, StringSplitOptions.None)
    End Function

    <Test>
    Public Sub TickedSignsPrintedThenSavedLeaveTheList()
        Dim f = OpenWithHolstein(NewShowWithSections())
        SelectAll(f)
        ' After ticking all, MIRABELLE is unticked, which leaves 3 of 4 selected.
        ClickCell(Ctl(Of DataGridView)(f, "dGridListeBovins"), Names(f).ToList().IndexOf("MIRABELLE"), "Col_Select")
        Assert.That(f.StatusText, [Is].EqualTo("Nb bovins : 4  -  Nb bovins sélectionnés : 3"))
        Dim jobs = PrintJobs()
        OnDialog(Of ChoosePanneauDialog)(Sub() Click(f, "Btn_Print"), Sub(dlg) Click(dlg, "Btn_OK"))
        ' One print job is queued per ticked sign, so 3 are added.
        Assert.That(PrintJobs(), [Is].EqualTo(jobs + 3))
        Assert.That(Report(), [Is].EqualTo({"Information|Impression des panneaux terminée|L'impression des panneaux est terminée.",
                                             "Nombre de panneaux traités : 3", "Nombre de panneaux imprimés : 3"}))
        ' Printed signs leave the list; only the unticked one stays.
        Assert.That(Names(f), [Is].EqualTo({"MIRABELLE"}))

        Dim dir = NewFolder()
        SelectAll(f)
        OnDialog(Of ChoosePanneauDialog)(Sub() Click(f, "Btn_Save"),
                                         Sub(dlg)
                                             Ctl(Of LabeledTextBox)(dlg, "txtFolder").Text = dir
                                             Click(dlg, "Btn_OK")
                                         End Sub)
        Assert.That(Directory.GetFiles(dir).Select(Function(x) Path.GetFileName(x)), [Is].EqualTo({"03 MIRABELLE FR 6712340004.docx"}))
        ' Skip(1) drops the kind and title line. The save report counts one sign and names the
        ' folder.
        Assert.That(Report().Skip(1), [Is].EqualTo({"Nombre de panneaux traités : 1", "Nombre de panneaux enregistrés : 1", "Dossier de stockage des panneaux : " & dir}))
        ' Saving, like printing, removes the handled signs, which empties the list.
        Assert.That(Names(f), [Is].Empty)
    End Sub

    <Test>
    Public Sub PrintToAMissingPrinterWarnsAndPrintsNothing()
        NewShowWithSections()
        ' The first show of the year, its first group and that group's first animal. The fixture
        ' makes sure such an animal exists.
        Dim bov = BovinPresenteCollection.Load(GroupeCollection.Load(EvenementCollection.Load(New GallaTor.Objets.References.Annee(Date.Today.Year)).First()).First()).First()
        Using pub As New PanneauBovinA4Paysage
            bov.Selected = True
            pub.AjouterElement(bov)
            Dim printed = 0
            AddHandler pub.RecordPrinted, Sub(s, e) printed += 1
            ' "Absente" names no queue. The sign counts as processed but not printed,
            ' RecordPrinted never fires, and exactly one warning is shown.
            pub.Print(False, False, New ChoosePrinterEventArgs With {.PrinterName = "Absente"})
            Assert.That({pub.NombreElementProcessed, pub.NombreElementPrinted, printed}, [Is].EqualTo({1, 0, 0}))
            Assert.That(Messages.Single(), Does.StartWith("Warning|Panneaux en erreur"))
        End Using
    End Sub

End Class

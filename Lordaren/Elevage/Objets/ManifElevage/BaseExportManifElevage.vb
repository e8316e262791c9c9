' Exports of a show's data (listed in GestExtractions): a table of lines written to Word, Excel or CSV.
Imports System.IO
Imports System.Text
Imports DocumentFormat.OpenXml.Packaging
Imports Lordaren.Elevage.Editions
Imports S = DocumentFormat.OpenXml.Spreadsheet

Namespace Lordaren.Elevage.Objets.ManifElevage

    ''' <summary>The file name asked of the user before an export: NomFichier (suggested, then chosen) and Cancel.</summary>
    Public Class ExportManifestationSaveDialogEventArgs
        Inherits EventArgs
        Public Sub New(nomFichier As String)
            Me.NomFichier = nomFichier
        End Sub
        Public Property NomFichier As String
        Public Property Cancel As Boolean
    End Class

    ''' <summary>
    ''' An export: a derived class gives its lines for a group (Lignes, the first one being the header); each export
    ''' first raises ShowSaveFileDialog (FileExtension, Filter and DialogTitle then describe the format being
    ''' exported) and writes nothing when it is cancelled.
    ''' </summary>
    Public MustInherit Class BaseExportManifElevage
        Inherits ObjetBase
        Implements IBaseFormEventsSource

        ''' <summary>
        ''' The order matters: values 0, 1 and 2 index the arrays in FileExtension, Filter and
        ''' DialogTitle.
        ''' </summary>
        Private Enum FormatExport
            Word
            Excel
            Autre
        End Enum

        ''' <summary>Blank placeholder picture for the ticks of the grid.</summary>
        Private Shared ReadOnly _Coche As Image = New Bitmap(16, 16)
        ''' <summary>
        ''' Set at the start of each export, so the three format properties describe the export
        ''' under way. Before any export it is Word (0).
        ''' </summary>
        Private _Format As FormatExport

        Public Event StatusInfo As EventHandler(Of StatusInfoEventArgs) Implements IBaseFormEventsSource.StatusInfo
        Public Event ProgressInitialize As EventHandler(Of ProgressEventArgs) Implements IBaseFormEventsSource.ProgressInitialize
        Public Event ProgressValue As EventHandler(Of ProgressEventArgs) Implements IBaseFormEventsSource.ProgressValue
        Public Event StatusReset As EventHandler Implements IBaseFormEventsSource.StatusReset
        ''' <summary>
        ''' The handler reads the suggested NomFichier and may replace it or set Cancel. Exporter
        ''' then uses whatever the handler left.
        ''' </summary>
        Public Event ShowSaveFileDialog As EventHandler(Of ExportManifestationSaveDialogEventArgs)

        Public MustOverride ReadOnly Property Titre As String
        Public MustOverride ReadOnly Property Description As String
        ''' <summary>Heading of the document, also the suggested file name.</summary>
        Protected MustOverride Function TitreDocument(groupe As Groupe) As String
        ''' <summary>The lines of the export, the header first.</summary>
        Protected MustOverride Function Lignes(groupe As Groupe) As List(Of String())

        Public Overridable ReadOnly Property CanExportWord As Boolean = True
        Public Overridable ReadOnly Property CanExportExcel As Boolean = True
        Public Overridable ReadOnly Property CanExportOther As Boolean = True

        Public ReadOnly Property SelectedImage As Image
            Get
                ' The grid shows the tick picture for a selected export and no picture otherwise.
                Return If(Selected, _Coche, Nothing)
            End Get
        End Property
        Public ReadOnly Property CanExportWordImage As Image
            Get
                Return If(CanExportWord, _Coche, Nothing)
            End Get
        End Property
        Public ReadOnly Property CanExportExcelImage As Image
            Get
                Return If(CanExportExcel, _Coche, Nothing)
            End Get
        End Property
        Public ReadOnly Property CanExportOtherImage As Image
            Get
                Return If(CanExportOther, _Coche, Nothing)
            End Get
        End Property

        Public ReadOnly Property FileExtension As String
            Get
                ' Indexed by the enum: Word gives docx, Excel gives xlsx and Autre gives csv.
                Return {"docx", "xlsx", "csv"}(_Format)
            End Get
        End Property
        Public ReadOnly Property Filter As String
            Get
                Return {"Document Word (*.docx)|*.docx", "Classeur Excel (*.xlsx)|*.xlsx", "Fichier CSV (*.csv)|*.csv"}(_Format)
            End Get
        End Property
        Public ReadOnly Property DialogTitle As String
            Get
                Return {"Exporter vers Word", "Exporter vers Excel", "Exporter au format CSV"}(_Format)
            End Get
        End Property

        Public Sub ExportWord(groupe As Groupe)
            Exporter(groupe, FormatExport.Word)
        End Sub
        Public Sub ExportExcel(groupe As Groupe)
            Exporter(groupe, FormatExport.Excel)
        End Sub
        ''' <summary>CSV, semicolon-separated, UTF-8.</summary>
        Public Sub ExportOtherFormat(groupe As Groupe)
            Exporter(groupe, FormatExport.Autre)
        End Sub

        Private Sub Exporter(groupe As Groupe, format As FormatExport)
            ' Stored before the dialog event, so a handler reading FileExtension, Filter or
            ' DialogTitle sees this format.
            _Format = format
            Dim titreDoc = TitreDocument(groupe)
            Dim nom = titreDoc
            ' Characters not allowed in file names become underscores: a title "Catalogue A/B"
            ' gives "Catalogue A_B".
            For Each c In Path.GetInvalidFileNameChars()
                nom = nom.Replace(c, "_"c)
            Next
            ' The suggestion is the cleaned title plus the format's extension, e.g. "Catalogue
            ' A_B.docx".
            Dim e As New ExportManifestationSaveDialogEventArgs(nom & "." & FileExtension)
            RaiseEvent ShowSaveFileDialog(Me, e)
            ' A cancel or a blank name ends the export before Lignes is called. No file is written
            ' and no status event is raised.
            If e.Cancel OrElse String.IsNullOrWhiteSpace(e.NomFichier) Then Return
            Try
                RaiseEvent StatusInfo(Me, New StatusInfoEventArgs(FormIcons.Processing, "Export en cours : " & titreDoc))
                ' Progress is initialised to the line count and only set to full once the file is
                ' written, with no steps in between.
                Dim l = Lignes(groupe)
                RaiseEvent ProgressInitialize(Me, New ProgressEventArgs(l.Count))
                ' An existing file is overwritten. A failure here, in Lignes or while writing is
                ' handled by the Catch below.
                Using flux = File.Create(e.NomFichier)
                    Select Case format
                        Case FormatExport.Word
                            ' The Word export is always landscape: a 14 pt bold heading, then the
                            ' table with its header line bold.
                            DocumentWord.Ecrire(flux, True, {DocumentWord.Paragraphe(titreDoc, 14, True), DocumentWord.Tableau(l)})
                        Case FormatExport.Excel
                            EcrireExcel(flux, l)
                        Case Else
                            EcrireCsv(flux, l)
                    End Select
                End Using
                RaiseEvent ProgressValue(Me, New ProgressEventArgs(l.Count))
                RaiseEvent StatusReset(Me, EventArgs.Empty)
                RaiseEvent StatusInfo(Me, New StatusInfoEventArgs(FormIcons.Information, "Fichier créé : " & e.NomFichier))
            Catch ex As Exception
                ' On failure the status is reset and the file name and message are shown. The
                ' exception is not passed on to the caller.
                RaiseEvent StatusReset(Me, EventArgs.Empty)
                UserMessage.MessageCritical("Export impossible", "Le fichier {0} n'a pas pu être écrit : {1}", e.NomFichier, ex.Message)
            End Try
        End Sub

        Private Sub EcrireExcel(flux As Stream, lignes As List(Of String()))
            ' The workbook holds a single worksheet, linked to the workbook by its part id.
            Using doc = SpreadsheetDocument.Create(flux, DocumentFormat.OpenXml.SpreadsheetDocumentType.Workbook)
                Dim classeur = doc.AddWorkbookPart()
                Dim feuille = classeur.AddNewPart(Of WorksheetPart)()
                ' Every value is written as an inline string, so numbers stay text in the sheet. A
                ' Nothing value becomes "".
                feuille.Worksheet = New S.Worksheet(New S.SheetData(lignes.Select(Function(l) New S.Row(l.Select(Function(v) _
                    New S.Cell With {.DataType = S.CellValues.InlineString, .InlineString = New S.InlineString(New S.Text(If(v, "")))})))))
                ' The sheet is named after the export's Titre and given SheetId 1.
                classeur.Workbook = New S.Workbook(New S.Sheets(New S.Sheet With {.Id = classeur.GetIdOfPart(feuille), .SheetId = 1UI, .Name = Titre}))
            End Using
        End Sub

        Private Shared Sub EcrireCsv(flux As Stream, lignes As List(Of String()))
            ' A value holding any of these characters is quoted and its quotes are doubled: a;b"c
            ' becomes "a;b""c". Other values are written as they are.
            Dim special = {";"c, """"c, ControlChars.Cr, ControlChars.Lf}
            ' UTF8Encoding(True) writes a byte-order mark before the first line.
            Using w As New StreamWriter(flux, New UTF8Encoding(True))
                For Each l In lignes
                    ' A Nothing value gives an empty field between the semicolons.
                    w.WriteLine(String.Join(";", l.Select(Function(v) If(v Is Nothing, "", If(v.IndexOfAny(special) >= 0, """" & v.Replace("""", """""") & """", v)))))
                Next
            End Using
        End Sub
    End Class

    ''' <summary>The exports offered in GestExtractions.</summary>
    Public Class ExportManifElevageCollection
        Inherits ObjetCollection(Of BaseExportManifElevage)

        Public Shared Function NewInstance() As ExportManifElevageCollection
            ' The collection offers a single export, the group catalogue.
            Return New ExportManifElevageCollection From {New ExportCatalogueGroupe()}
        End Function
    End Class
End Namespace

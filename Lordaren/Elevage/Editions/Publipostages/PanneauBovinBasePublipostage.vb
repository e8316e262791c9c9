' Signs of the animals of a show: printed one page per animal, or saved as Word files.
Imports System.Drawing.Printing
Imports System.IO.Abstractions
Imports GallaTor.Extensions
Imports GallaTor.Objets
Imports GallaTor.Objets.Editions
Imports Lordaren.Elevage.Objets.ManifElevage

Namespace Lordaren.Elevage.Editions.Publipostages

    ''' <summary>
    ''' A sign model: the animals added and selected (AjouterElement) get one sign each, printed or saved.
    ''' A model gives its lines (Lignes); this base draws them centred on the page and writes them to Word.
    ''' </summary>
    Public MustInherit Class PanneauBovinBasePublipostage
        Implements IDisposable, IBaseFormEventsSource

        Private ReadOnly _Elements As New ObjetCollection(Of BovinPresente)
        Private _ImageExemple As Image

        Public Event StatusInfo As EventHandler(Of StatusInfoEventArgs) Implements IBaseFormEventsSource.StatusInfo
        Public Event ProgressInitialize As EventHandler(Of ProgressEventArgs) Implements IBaseFormEventsSource.ProgressInitialize
        Public Event ProgressValue As EventHandler(Of ProgressEventArgs) Implements IBaseFormEventsSource.ProgressValue
        Public Event StatusReset As EventHandler Implements IBaseFormEventsSource.StatusReset
        ''' <summary>Raised once per animal whose sign was printed or saved.</summary>
        Public Event RecordPrinted As EventHandler(Of EntityEventArgs(Of BovinPresente))

#Region "Model description (shown in ChoosePanneauDialog)"
        Public MustOverride ReadOnly Property Titre As String
        Public MustOverride ReadOnly Property CodeModele As Integer

        Public Overridable ReadOnly Property CategoriesPossibles As String
            Get
                Return "Toutes"
            End Get
        End Property

        Public Overridable ReadOnly Property RacesPossibles As String
            Get
                Return "Toutes"
            End Get
        End Property

        Public ReadOnly Property FormatPapier As String
            Get
                Return If(Paysage, "A4 paysage", "A4 portrait")
            End Get
        End Property

        Public Overridable ReadOnly Property TypeImpression As String
            Get
                Return "Une page par bovin"
            End Get
        End Property

        ''' <summary>A blank placeholder picture of the sign.</summary>
        Public ReadOnly Property ImageExemple As Image
            Get
                If _ImageExemple Is Nothing Then _ImageExemple = New Bitmap(If(Paysage, 160, 113), If(Paysage, 113, 160))
                Return _ImageExemple
            End Get
        End Property

        Protected Overridable ReadOnly Property Paysage As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>The lines of an animal's sign, top to bottom; Taille in points.</summary>
        Protected MustOverride Function Lignes(bov As BovinPresente) As IEnumerable(Of (Texte As String, Taille As Integer, Gras As Boolean))
#End Region

#Region "Elements and counts"
        Public Sub AjouterElement(bov As BovinPresente)
            _Elements.Add(bov)
        End Sub

        ''' <summary>The added animals that are selected: those that get a sign.</summary>
        Public ReadOnly Property NombreTotalSelectionne As Integer
            Get
                Return _Elements.NombreTotalSelectionne
            End Get
        End Property

        ''' <summary>Signs attempted by the last Print or SaveAsWordFile.</summary>
        Public ReadOnly Property NombreElementProcessed As Integer
        ''' <summary>Signs printed or saved by the last Print or SaveAsWordFile.</summary>
        Public ReadOnly Property NombreElementPrinted As Integer
#End Region

#Region "Print and save"
        ''' <summary>
        ''' Prints the selected animals' signs, one job each, on the printer chosen in the dialog (e.PrinterName); nothing
        ''' when e says the print was cancelled. The two options are left off by every caller and have no effect here.
        ''' </summary>
        Public Sub Print(option1 As Boolean, option2 As Boolean, e As ChoosePrinterEventArgs)
            If e Is Nothing OrElse e.CancelPrint Then Return
            Traiter(Function(bov) Imprimer(bov, e.PrinterName))
        End Sub

        ''' <summary>
        ''' Saves the selected animals' signs as Word files in the folder, one .docx per animal. The two options are left
        ''' off by every caller and have no effect here.
        ''' </summary>
        Public Sub SaveAsWordFile(dir As IDirectoryInfo, Optional option1 As Boolean = False, Optional option2 As Boolean = False)
            Traiter(Function(bov)
                        Dim nom = "{0} {1} {2}".ToFormat(bov.NumeroOrdre, bov.NomBovin, bov.NumeroBovinComplet).Trim()
                        Dim chemin = dir.FileSystem.Path.Combine(dir.FullName, NomDeFichier(nom) & ".docx")
                        Using flux = dir.FileSystem.File.Create(chemin)
                            DocumentWord.Ecrire(flux, Paysage, Lignes(bov).Select(Function(l) DocumentWord.Paragraphe(l.Texte, l.Taille, l.Gras)))
                        End Using
                        Return True
                    End Function)
        End Sub

        ''' <summary>Runs action on each selected animal, counts, reports progress and raises RecordPrinted for each
        ''' animal whose action succeeded (True).</summary>
        Private Sub Traiter(action As Func(Of BovinPresente, Boolean))
            Dim liste = _Elements.SelectedItems
            If liste.Count = 0 Then Return
            Dim erreur As String = Nothing
            _NombreElementProcessed = 0
            _NombreElementPrinted = 0
            RaiseEvent ProgressInitialize(Me, New ProgressEventArgs(liste.Count))
            For Each bov In liste
                RaiseEvent StatusInfo(Me, New StatusInfoEventArgs(FormIcons.Processing, "Panneau {0} / {1} : {2}".ToFormat(_NombreElementProcessed + 1, liste.Count, bov.NomBovin)))
                Dim ok As Boolean
                Try
                    ok = action(bov)
                Catch ex As Exception
                    If erreur Is Nothing Then erreur = ex.Message
                End Try
                _NombreElementProcessed += 1
                If ok Then
                    _NombreElementPrinted += 1
                    RaiseEvent RecordPrinted(Me, New EntityEventArgs(Of BovinPresente)(bov))
                End If
                RaiseEvent ProgressValue(Me, New ProgressEventArgs(_NombreElementProcessed))
            Next
            RaiseEvent StatusReset(Me, EventArgs.Empty)
            If erreur IsNot Nothing Then
                UserMessage.MessageWarning("Panneaux en erreur", "{0} panneau(x) n'ont pas pu être produits : {1}", _NombreElementProcessed - _NombreElementPrinted, erreur)
            End If
        End Sub

        ''' <summary>One print job: the animal's sign on one page.</summary>
        Private Function Imprimer(bov As BovinPresente, imprimante As String) As Boolean
            Using doc As New PrintDocument
                If Not String.IsNullOrEmpty(imprimante) Then doc.PrinterSettings.PrinterName = imprimante
                doc.DocumentName = "{0} - {1}".ToFormat(Titre, bov.NomBovin)
                Dim a4 = doc.PrinterSettings.PaperSizes?.Cast(Of PaperSize).FirstOrDefault(Function(p) p.Kind = PaperKind.A4)
                If a4 IsNot Nothing Then doc.DefaultPageSettings.PaperSize = a4
                doc.DefaultPageSettings.Landscape = Paysage
                AddHandler doc.PrintPage, Sub(s, pe) Dessiner(pe.Graphics, pe.MarginBounds, bov)
                doc.Print()
                Return True
            End Using
        End Function

        ''' <summary>Draws the sign's lines centred in the margins (hundredths of an inch), inside a frame. It draws in
        ''' points: Mono's printer graphics place and size text in points whatever the page unit.</summary>
        Private Sub Dessiner(g As Graphics, marges As Rectangle, bov As BovinPresente)
            g.PageUnit = GraphicsUnit.Point
            Dim zone As New RectangleF(marges.X * 0.72F, marges.Y * 0.72F, marges.Width * 0.72F, marges.Height * 0.72F)
            Dim l = Lignes(bov).ToList()
            Dim polices = l.Select(Function(x) New Font("Arial", x.Taille, If(x.Gras, FontStyle.Bold, FontStyle.Regular), GraphicsUnit.Point)).ToList()
            Dim hauteurs = polices.Select(Function(f) f.GetHeight(g)).ToList()
            Dim y = zone.Top + (zone.Height - hauteurs.Sum()) / 2
            g.DrawRectangle(Pens.Black, zone.X, zone.Y, zone.Width, zone.Height)
            Using fmt As New StringFormat With {.Alignment = StringAlignment.Center}
                For i = 0 To l.Count - 1
                    g.DrawString(l(i).Texte, polices(i), Brushes.Black, New RectangleF(zone.Left, y, zone.Width, hauteurs(i)), fmt)
                    y += hauteurs(i)
                    polices(i).Dispose()
                Next
            End Using
        End Sub

        Private Shared Function NomDeFichier(nom As String) As String
            For Each c In IO.Path.GetInvalidFileNameChars()
                nom = nom.Replace(c, "_"c)
            Next
            Return nom
        End Function
#End Region

        Public Overridable Sub Dispose() Implements IDisposable.Dispose
            _ImageExemple?.Dispose()
            _ImageExemple = Nothing
        End Sub

    End Class
End Namespace

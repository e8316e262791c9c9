' Word (.docx) writing shared by the signs and the exports: an A4 page of paragraphs and tables.
Imports System.IO
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports W = DocumentFormat.OpenXml.Wordprocessing

Namespace Lordaren.Elevage.Editions
    ''' <summary>
    ''' Shared Word helpers used by the signs' SaveAsWordFile and by the exports' Word format; each
    ''' returns or writes OpenXml elements and none holds state.
    ''' </summary>
    Friend Module DocumentWord

        ''' <summary>Writes a document of the given elements on A4 pages (landscape when asked), 1.5 cm margins.</summary>
        Friend Sub Ecrire(flux As Stream, paysage As Boolean, contenu As IEnumerable(Of OpenXmlElement))
            ' The package is built on the caller's stream, and disposing it at the end of the
            ' Using writes the parts out. The stream itself is opened and closed by the caller.
            Using doc = WordprocessingDocument.Create(flux, WordprocessingDocumentType.Document)
                Dim corps As New W.Body(contenu)
                ' Sizes are in twentieths of a point: 11906 x 16838 is A4 (210 x 297 mm), and
                ' landscape swaps width and height. Margins of 850 are about 1.5 cm (850 / 567 per
                ' cm). The section properties go last in the body.
                corps.Append(New W.SectionProperties(
                    New W.PageSize With {.Width = If(paysage, 16838UI, 11906UI), .Height = If(paysage, 11906UI, 16838UI),
                                         .Orient = If(paysage, W.PageOrientationValues.Landscape, W.PageOrientationValues.Portrait)},
                    New W.PageMargin With {.Top = 850, .Bottom = 850, .Left = 850UI, .Right = 850UI}))
                doc.AddMainDocumentPart().Document = New W.Document(corps)
            End Using
        End Sub

        ''' <summary>A paragraph of one run; taille in points.</summary>
        Friend Function Paragraphe(texte As String, taille As Integer, gras As Boolean, Optional centre As Boolean = True) As W.Paragraph
            Dim rp As New W.RunProperties()
            If gras Then rp.Append(New W.Bold())
            ' FontSize counts half-points, so a size of 9 is written as "18".
            rp.Append(New W.FontSize With {.Val = (taille * 2).ToString()})
            ' A Nothing text becomes an empty run. Preserve keeps leading and trailing spaces in
            ' the text.
            Dim p As New W.Paragraph(New W.Run(rp, New W.Text(If(texte, "")) With {.Space = SpaceProcessingModeValues.Preserve}))
            ' PrependChild puts the paragraph properties before the run, where they must sit in a
            ' paragraph.
            If centre Then p.PrependChild(New W.ParagraphProperties(New W.Justification With {.Val = W.JustificationValues.Center}))
            Return p
        End Function

        ''' <summary>A full-width bordered table; the first line is the bold header.</summary>
        Friend Function Tableau(lignes As List(Of String())) As W.Table
            Dim bordures As New W.TableBorders(
                New W.TopBorder With {.Val = W.BorderValues.Single, .Size = 4UI},
                New W.LeftBorder With {.Val = W.BorderValues.Single, .Size = 4UI},
                New W.BottomBorder With {.Val = W.BorderValues.Single, .Size = 4UI},
                New W.RightBorder With {.Val = W.BorderValues.Single, .Size = 4UI},
                New W.InsideHorizontalBorder With {.Val = W.BorderValues.Single, .Size = 4UI},
                New W.InsideVerticalBorder With {.Val = W.BorderValues.Single, .Size = 4UI})
            ' Width 5000 of type Pct is counted in fiftieths of a percent, so the table spans 100%
            ' of the page. The number of grid columns comes from the first line, so an empty list
            ' throws here.
            Dim t As New W.Table(New W.TableProperties(New W.TableWidth With {.Width = "5000", .Type = W.TableWidthUnitValues.Pct}, bordures),
                                 New W.TableGrid(lignes(0).Select(Function(c) New W.GridColumn())))
            Dim entete = True
            For Each l In lignes
                ' The flag is copied for this row's cells before entete is cleared, so only the
                ' first line is bold.
                Dim gras = entete
                t.Append(New W.TableRow(l.Select(Function(v) New W.TableCell(Paragraphe(v, 9, gras, False)))))
                entete = False
            Next
            Return t
        End Function

    End Module
End Namespace

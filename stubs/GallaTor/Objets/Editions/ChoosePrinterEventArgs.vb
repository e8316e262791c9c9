' Stand-in for the GallaTor editions library (not served by any registry here): the printer chosen for a print.
Imports GallaTor.UI.Core

Namespace GallaTor.Objets.Editions
    Public Class ChoosePrinterEventArgs
        Inherits EventArgs

        Public Property CancelPrint As Boolean
        ''' <summary>The printer to print on (the dialog's NewPrinter).</summary>
        Public Property PrinterName As String

        Public Sub SetReponse(reponse As IUserChoosePrinter)
            CancelPrint = reponse.CancelPrint
            PrinterName = reponse.NewPrinter
        End Sub
    End Class
End Namespace

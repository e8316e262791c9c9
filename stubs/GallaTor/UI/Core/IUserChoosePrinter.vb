' Stand-in for the GallaTor UI core (not served by any registry here): the answer of a printer-choosing dialog.
Namespace GallaTor.UI.Core
    Public Interface IUserChoosePrinter
        ReadOnly Property CancelPrint As Boolean
        ReadOnly Property NewPrinter As String
        ReadOnly Property OldPrinter As String
    End Interface
End Namespace

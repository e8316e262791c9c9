' Stand-in for Krypton.Toolkit (not served by any registry here): KryptonTextBox, a WinForms TextBox.
Namespace Krypton.Toolkit
    Public Class KryptonTextBox
        Inherits TextBox
    End Class
End Namespace

' Stand-in for Krypton.Toolkit (not served by any registry here): KryptonSplitContainer, a WinForms SplitContainer
' whose two panels take ISupportInitialize like Krypton's.
Namespace Krypton.Toolkit
    Public Class KryptonSplitContainer
        Inherits SplitContainer

        Public Sub New()
            MyBase.Panel1.Controls.Add(Panel1)
            MyBase.Panel2.Controls.Add(Panel2)
        End Sub

        Public Shadows ReadOnly Property Panel1 As New KryptonGroupPanel With {.Dock = DockStyle.Fill}
        Public Shadows ReadOnly Property Panel2 As New KryptonGroupPanel With {.Dock = DockStyle.Fill}
        Public Property SeparatorStyle As SeparatorStyle
    End Class
End Namespace

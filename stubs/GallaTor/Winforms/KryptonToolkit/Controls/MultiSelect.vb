' Stand-in for GallaTor.Winforms.KryptonToolkit.Controls (not served by any registry here): MultiSelect, two links
' "Tout" / "Aucun" that ask the form to select all or none of its listed elements.
Namespace GallaTor.Winforms.KryptonToolkit.Controls
    Public Class MultiSelect
        Inherits UserControl
        Implements ISupportInitialize

        Private WithEvents _all As New LinkLabel With {.Text = "Tout", .Dock = DockStyle.Top, .AutoSize = True}
        Private WithEvents _none As New LinkLabel With {.Text = "Aucun", .Dock = DockStyle.Top, .AutoSize = True}
        Private ReadOnly _tip As New ToolTip
        Private _count As Integer

        Public Event SelectAll As EventHandler
        Public Event SelectNone As EventHandler

        Public Sub New()
            Controls.Add(_none)
            Controls.Add(_all)
            LinkedElementsCount = 0
        End Sub

        ''' <summary>Number of elements the links act on: shown as a tip; the links are enabled only when it is not 0.</summary>
        Public Property LinkedElementsCount As Integer
            Get
                Return _count
            End Get
            Set(value As Integer)
                _count = value
                _all.Enabled = value > 0
                _none.Enabled = value > 0
                _tip.SetToolTip(_all, value & " élément(s)")
                _tip.SetToolTip(_none, value & " élément(s)")
            End Set
        End Property

        Private Sub _all_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles _all.LinkClicked
            RaiseEvent SelectAll(Me, EventArgs.Empty)
        End Sub

        Private Sub _none_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles _none.LinkClicked
            RaiseEvent SelectNone(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

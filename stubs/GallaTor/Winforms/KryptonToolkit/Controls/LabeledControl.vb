' Stand-in for GallaTor.Winforms.KryptonToolkit.Controls (not served by any registry here): BackStyleType and the
' common part of the labeled controls (a label on the left, the inner control filling the rest).
Namespace GallaTor.Winforms.KryptonToolkit.Controls
    Public Enum BackStyleType
        [Default]
        Base
        Control
        Input
        Krypton
        [ReadOnly]
        Standard
        Transparent
        AutoWinFormsControl
    End Enum

    Friend Module BindingNulls
        ''' <summary>Mono's Binding writes DataSourceNullValue (DBNull.Value by default) for a Nothing control value, which a
        ''' Nullable or String property refuses: the bindings added to c write Nothing instead.</summary>
        Friend Sub WriteNullAsNothing(c As Control)
            AddHandler c.DataBindings.CollectionChanged,
                Sub(sender, e) If e.Action = CollectionChangeAction.Add Then DirectCast(e.Element, Binding).DataSourceNullValue = Nothing
        End Sub
    End Module

    Public MustInherit Class LabeledControl
        Inherits UserControl
        Implements ISupportInitialize

        Private ReadOnly _label As New Label With {.AutoSize = True, .Dock = DockStyle.Left, .TextAlign = ContentAlignment.MiddleLeft, .Padding = New Padding(0, 0, 3, 0)}

        Protected Sub SetInner(inner As Control)
            inner.Dock = DockStyle.Fill
            Controls.Add(inner)
            Controls.Add(_label)
        End Sub

        ''' <summary>Text of the label.</summary>
        Public Property LabelText As String
            Get
                Return _label.Text
            End Get
            Set(value As String)
                _label.Text = value
            End Set
        End Property

        Public Property ShowLabel As Boolean
            Get
                Return _label.Visible
            End Get
            Set(value As Boolean)
                _label.Visible = value
            End Set
        End Property

        Public Property BackStyleType As BackStyleType

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

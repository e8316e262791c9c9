' Stand-in for GallaTor.Winforms.KryptonToolkit.Controls (not served by any registry here): LabeledTextBox, a label
' and a text box.
Namespace GallaTor.Winforms.KryptonToolkit.Controls
    Public Class LabeledTextBox
        Inherits LabeledControl

        Private WithEvents _text As New TextBox
        Private _textBackColor As Color

        Public Sub New()
            SetInner(_text)
        End Sub

        ''' <summary>The text of the box (data-bound through TextChanged).</summary>
        <Browsable(True)>
        Public Overrides Property Text As String
            Get
                Return If(_text Is Nothing, "", _text.Text)
            End Get
            Set(value As String)
                If _text IsNot Nothing Then _text.Text = value
            End Set
        End Property

        Public Property MaxLength As Integer
            Get
                Return _text.MaxLength
            End Get
            Set(value As Integer)
                _text.MaxLength = value
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return _text.ReadOnly
            End Get
            Set(value As Boolean)
                _text.ReadOnly = value
            End Set
        End Property

        Public Property Multiline As Boolean
            Get
                Return _text.Multiline
            End Get
            Set(value As Boolean)
                _text.Multiline = value
            End Set
        End Property

        Public Property CharacterCasing As CharacterCasing
            Get
                Return _text.CharacterCasing
            End Get
            Set(value As CharacterCasing)
                _text.CharacterCasing = value
            End Set
        End Property

        Public Property TextAlign As HorizontalAlignment
            Get
                Return _text.TextAlign
            End Get
            Set(value As HorizontalAlignment)
                _text.TextAlign = value
            End Set
        End Property

        ''' <summary>Back colour of the box (Color.Empty: the default one).</summary>
        Public Property TextBackColor As Color
            Get
                Return _textBackColor
            End Get
            Set(value As Color)
                _textBackColor = value
                _text.BackColor = value
            End Set
        End Property

        Public Property TextEnabled As Boolean
            Get
                Return _text.Enabled
            End Get
            Set(value As Boolean)
                _text.Enabled = value
            End Set
        End Property

        Public Overrides ReadOnly Property Focused As Boolean
            Get
                Return _text.Focused
            End Get
        End Property

        ''' <summary>Puts the focus in the text box. As on .NET, a box that has it already raises no Enter again
        ''' (Mono's UserControl.Focus does).</summary>
        Public Shadows Function Focus() As Boolean
            Return _text.Focus()
        End Function

        Public Sub SelectAll()
            _text.SelectAll()
        End Sub

        Private Sub _text_TextChanged(sender As Object, e As EventArgs) Handles _text.TextChanged
            OnTextChanged(e)
        End Sub
    End Class
End Namespace

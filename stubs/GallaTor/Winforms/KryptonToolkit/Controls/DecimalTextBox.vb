' Stand-in for GallaTor.Winforms.KryptonToolkit.Controls (not served by any registry here): DecimalTextBox, a text box
' for a nullable decimal, and LabeledDecimalTextBox, a label and a DecimalTextBox.
Imports System.Globalization

Namespace GallaTor.Winforms.KryptonToolkit.Controls
    ''' <summary>Text box holding a nullable Decimal: empty text is Nothing; a text out of range, or with more
    ''' decimals than MaximumDecimales, is shown in the error colours and leaves Value unchanged until the box is left,
    ''' when the box goes back to the value it held before that text was typed.</summary>
    Public Class DecimalTextBox
        Inherits TextBox
        Implements ISupportInitialize

        Private _value As Decimal?
        Private _before As Decimal?
        Private _showing As Boolean
        Private _valid As Boolean = True
        Private _contentBackColor, _textColor As Color
        Private _errorContentBackColor As Color = Color.LightSalmon
        Private _errorTextColor As Color = Color.Red

        ''' <summary>Raised when Value changes (lets a Binding on Value write back).</summary>
        Public Event ValueChanged As EventHandler

        Public Sub New()
            WriteNullAsNothing(Me)
        End Sub

        Public Property MinimumValue As Decimal = Decimal.MinValue
        Public Property MaximumValue As Decimal = Decimal.MaxValue
        Public Property MaximumDecimales As Byte

        Public Property Value As Decimal?
            Get
                Return _value
            End Get
            Set(value As Decimal?)
                _showing = True
                Text = If(value.HasValue, value.Value.ToString("0.##########"), "")
                _showing = False
                _valid = True
                ShowColors()
                SetValue(value)
            End Set
        End Property

        Public Property TextEnabled As Boolean
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property

        Public Property ContentBackColor As Color
            Get
                Return _contentBackColor
            End Get
            Set(value As Color)
                _contentBackColor = value
                ShowColors()
            End Set
        End Property

        Public Property TextColor As Color
            Get
                Return _textColor
            End Get
            Set(value As Color)
                _textColor = value
                ShowColors()
            End Set
        End Property

        Public Property ErrorContentBackColor As Color
            Get
                Return _errorContentBackColor
            End Get
            Set(value As Color)
                _errorContentBackColor = value
                ShowColors()
            End Set
        End Property

        Public Property ErrorTextColor As Color
            Get
                Return _errorTextColor
            End Get
            Set(value As Color)
                _errorTextColor = value
                ShowColors()
            End Set
        End Property

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If Not (Char.IsControl(e.KeyChar) OrElse Char.IsDigit(e.KeyChar) OrElse ".,-".Contains(e.KeyChar)) Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If Not _showing Then
                Dim v As Decimal?
                _valid = TryParse(Text, v)
                If _valid Then SetValue(v)
                ShowColors()
            End If
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnEnter(e As EventArgs)
            _before = _value
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            If Not _valid Then Value = _before
            MyBase.OnLeave(e)
        End Sub

        Private Function TryParse(s As String, ByRef v As Decimal?) As Boolean
            s = s.Trim()
            v = Nothing
            If s = "" Then Return True
            Dim sep = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            Dim d As Decimal
            If Not Decimal.TryParse(s.Replace(".", sep).Replace(",", sep), NumberStyles.Number, CultureInfo.CurrentCulture, d) Then Return False
            If d < MinimumValue OrElse d > MaximumValue Then Return False
            Dim p = s.IndexOfAny({"."c, ","c})
            If p >= 0 AndAlso s.Length - p - 1 > MaximumDecimales Then Return False
            v = d
            Return True
        End Function

        Private Sub SetValue(v As Decimal?)
            If Nullable.Equals(_value, v) Then Return
            _value = v
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub ShowColors()
            BackColor = If(_valid, _contentBackColor, _errorContentBackColor)
            ForeColor = If(_valid, _textColor, _errorTextColor)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LabeledDecimalTextBox
        Inherits LabeledControl

        Private WithEvents _box As New DecimalTextBox

        ''' <summary>Raised when Value changes (lets a Binding on Value write back).</summary>
        Public Event ValueChanged As EventHandler

        Public Sub New()
            SetInner(_box)
            WriteNullAsNothing(Me)
        End Sub

        Public Property Value As Decimal?
            Get
                Return _box.Value
            End Get
            Set(value As Decimal?)
                _box.Value = value
            End Set
        End Property

        Public Property MinimumValue As Decimal
            Get
                Return _box.MinimumValue
            End Get
            Set(value As Decimal)
                _box.MinimumValue = value
            End Set
        End Property

        Public Property MaximumValue As Decimal
            Get
                Return _box.MaximumValue
            End Get
            Set(value As Decimal)
                _box.MaximumValue = value
            End Set
        End Property

        Public Property MaximumDecimales As Byte
            Get
                Return _box.MaximumDecimales
            End Get
            Set(value As Byte)
                _box.MaximumDecimales = value
            End Set
        End Property

        Public Property MaxLength As Integer
            Get
                Return _box.MaxLength
            End Get
            Set(value As Integer)
                _box.MaxLength = value
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return _box.ReadOnly
            End Get
            Set(value As Boolean)
                _box.ReadOnly = value
            End Set
        End Property

        Public Property TextEnabled As Boolean
            Get
                Return _box.TextEnabled
            End Get
            Set(value As Boolean)
                _box.TextEnabled = value
            End Set
        End Property

        Public Property ContentBackColor As Color
            Get
                Return _box.ContentBackColor
            End Get
            Set(value As Color)
                _box.ContentBackColor = value
            End Set
        End Property

        Public Property TextColor As Color
            Get
                Return _box.TextColor
            End Get
            Set(value As Color)
                _box.TextColor = value
            End Set
        End Property

        Public Property ErrorContentBackColor As Color
            Get
                Return _box.ErrorContentBackColor
            End Get
            Set(value As Color)
                _box.ErrorContentBackColor = value
            End Set
        End Property

        Public Property ErrorTextColor As Color
            Get
                Return _box.ErrorTextColor
            End Get
            Set(value As Color)
                _box.ErrorTextColor = value
            End Set
        End Property

        Private Sub _box_ValueChanged(sender As Object, e As EventArgs) Handles _box.ValueChanged
            RaiseEvent ValueChanged(Me, e)
        End Sub

        Private Sub _box_TextChanged(sender As Object, e As EventArgs) Handles _box.TextChanged
            OnTextChanged(e)
        End Sub
    End Class
End Namespace

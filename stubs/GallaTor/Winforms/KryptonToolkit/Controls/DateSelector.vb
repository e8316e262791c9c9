' Stand-in for GallaTor.Winforms.KryptonToolkit.Controls (not served by any registry here): DateSelector, a date
' picker for a nullable date (its check box unticked: Nothing), and LabeledDateSelector, a label and a DateSelector.
Namespace GallaTor.Winforms.KryptonToolkit.Controls
    Public Class DateSelector
        Inherits UserControl

        Private WithEvents _picker As New DateTimePicker With {.ShowCheckBox = True, .Checked = False, .Format = DateTimePickerFormat.Short, .Dock = DockStyle.Fill}
        Private _setting As Boolean

        ''' <summary>Raised when Value changes (lets a Binding on Value write back).</summary>
        Public Event ValueChanged As EventHandler

        Public Sub New()
            Controls.Add(_picker)
            WriteNullAsNothing(Me)
        End Sub

        ''' <summary>The date shown, Nothing when the check box is unticked.</summary>
        Public Property Value As Date?
            Get
                If Not _picker.Checked Then Return Nothing
                Return _picker.Value.Date
            End Get
            Set(value As Date?)
                Dim old = Me.Value
                _setting = True
                If value.HasValue Then
                    _picker.Value = If(value.Value < MinDate, MinDate, If(value.Value > MaxDate, MaxDate, value.Value))
                End If
                _picker.Checked = value.HasValue
                _setting = False
                If Not Nullable.Equals(old, Me.Value) Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Checked As Boolean
            Get
                Return _picker.Checked
            End Get
            Set(value As Boolean)
                _picker.Checked = value
            End Set
        End Property

        Public Property MinDate As Date
            Get
                Return _picker.MinDate
            End Get
            Set(value As Date)
                _picker.MinDate = value
            End Set
        End Property

        Public Property MaxDate As Date
            Get
                Return _picker.MaxDate
            End Get
            Set(value As Date)
                _picker.MaxDate = value
            End Set
        End Property

        Public Property Format As DateTimePickerFormat
            Get
                Return _picker.Format
            End Get
            Set(value As DateTimePickerFormat)
                _picker.Format = value
            End Set
        End Property

        Private Sub _picker_ValueChanged(sender As Object, e As EventArgs) Handles _picker.ValueChanged
            If Not _setting Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class LabeledDateSelector
        Inherits LabeledControl

        Private WithEvents _date As New DateSelector

        ''' <summary>Raised when Value changes (lets a Binding on Value write back).</summary>
        Public Event ValueChanged As EventHandler

        Public Sub New()
            SetInner(_date)
            WriteNullAsNothing(Me)
        End Sub

        Public Property Value As Date?
            Get
                Return _date.Value
            End Get
            Set(value As Date?)
                _date.Value = value
            End Set
        End Property

        Public Property MinDate As Date
            Get
                Return _date.MinDate
            End Get
            Set(value As Date)
                _date.MinDate = value
            End Set
        End Property

        Public Property MaxDate As Date
            Get
                Return _date.MaxDate
            End Get
            Set(value As Date)
                _date.MaxDate = value
            End Set
        End Property

        Public Property DateEnabled As Boolean
            Get
                Return _date.Enabled
            End Get
            Set(value As Boolean)
                _date.Enabled = value
            End Set
        End Property

        Private Sub _date_ValueChanged(sender As Object, e As EventArgs) Handles _date.ValueChanged
            RaiseEvent ValueChanged(Me, e)
        End Sub
    End Class
End Namespace

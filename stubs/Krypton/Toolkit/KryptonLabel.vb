' Stand-in for Krypton.Toolkit (not served by any registry here): KryptonLabel, a WinForms Label.
Namespace Krypton.Toolkit
    Public Class KryptonLabel
        Inherits Label

        Public Sub New()
            AutoSize = True
            Values = New LabelValues(Me)
        End Sub

        ''' <summary>Text shown by the label.</summary>
        Public ReadOnly Property Values As LabelValues
        ''' <summary>
        ''' Defaults to TitleControl here, the enum's first value, whereas Krypton's KryptonLabel
        ''' defaults to NormalControl.
        ''' </summary>
        Public Property LabelStyle As LabelStyle
        Public ReadOnly Property StateCommon As New LabelStateCommon
    End Class

    Public Class LabelValues
        Private ReadOnly _owner As Control

        Friend Sub New(owner As Control)
            _owner = owner
        End Sub

        Public Property Text As String
            Get
                Return _owner.Text
            End Get
            Set(value As String)
                _owner.Text = value
            End Set
        End Property
    End Class

    Public Class LabelStateCommon
        Public ReadOnly Property ShortText As New PaletteContentText
    End Class
End Namespace

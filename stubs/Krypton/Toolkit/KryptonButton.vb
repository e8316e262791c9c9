' Stand-in for Krypton.Toolkit (not served by any registry here): KryptonButton, a WinForms Button.
Namespace Krypton.Toolkit
    Public Class KryptonButton
        Inherits Button

        Public Sub New()
            TextImageRelation = TextImageRelation.ImageBeforeText
            Values = New ButtonValues(Me)
        End Sub

        ''' <summary>Text and image shown on the button.</summary>
        Public ReadOnly Property Values As ButtonValues
        ''' <summary>
        ''' In this stub StateCommon only stores values and never changes the drawing, unlike
        ''' Krypton, where they set the content's font and alignment.
        ''' </summary>
        Public ReadOnly Property StateCommon As New ButtonStateCommon
    End Class

    Public Class ButtonValues
        Private ReadOnly _owner As ButtonBase

        Friend Sub New(owner As ButtonBase)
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

        Public Property Image As Image
            Get
                Return _owner.Image
            End Get
            Set(value As Image)
                _owner.Image = value
            End Set
        End Property

        Public Property DropDownArrowColor As Color
    End Class

    Public Class ButtonStateCommon
        Public ReadOnly Property Content As New ButtonContentState
    End Class

    Public Class ButtonContentState
        Public ReadOnly Property Image As New PaletteContentImage
        Public ReadOnly Property ShortText As New PaletteContentText
    End Class
End Namespace

' Stand-in for Krypton.Toolkit (not served by any registry here): KryptonGroup, KryptonHeaderGroup and
' KryptonGroupBox, containers whose child controls go in their .Panel.
Namespace Krypton.Toolkit
    ''' <summary>The inner panel of a group: holds the child controls.</summary>
    Public Class KryptonGroupPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class GroupStateCommon
        ''' <summary>
        ''' Border settings are only stored here and never drawn, unlike Krypton, which draws the
        ''' group's border with them.
        ''' </summary>
        Public ReadOnly Property Border As New PaletteBorder
    End Class

    Public Class KryptonGroup
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            Controls.Add(Panel)
        End Sub

        Public ReadOnly Property Panel As New KryptonGroupPanel With {.Dock = DockStyle.Fill}
        Public ReadOnly Property StateCommon As New GroupStateCommon

        ''' <summary>The panel takes the group's size at once, before the designer lays out its anchored children
        ''' (Mono would anchor them to the panel's default size until the group's layout resumes).</summary>
        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            Panel.Bounds = DisplayRectangle
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A group with a header bar showing the heading, its image and the description.</summary>
    Public Class KryptonHeaderGroup
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly _header As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top, .CanOverflow = False}
        Private ReadOnly _heading As New ToolStripLabel With {.Font = New Font(SystemFonts.DefaultFont, FontStyle.Bold)}
        Private ReadOnly _description As New ToolStripLabel With {.Alignment = ToolStripItemAlignment.Right}

        Public Sub New()
            ValuesPrimary = New HeaderValues(AddressOf ShowValues)
            _header.Items.AddRange(New ToolStripItem() {_heading, _description})
            Controls.Add(Panel)
            Controls.Add(_header)
        End Sub

        Public ReadOnly Property Panel As New KryptonGroupPanel With {.Dock = DockStyle.Fill}
        ''' <summary>Heading, description and image shown in the header.</summary>
        Public ReadOnly Property ValuesPrimary As HeaderValues
        ''' <summary>
        ''' Setting this changes nothing in this stub, unlike Krypton, where it shows or hides the
        ''' secondary header bar.
        ''' </summary>
        Public Property HeaderVisibleSecondary As Boolean = True

        Private Sub ShowValues()
            _heading.Text = ValuesPrimary.Heading
            _heading.Image = ValuesPrimary.Image
            _description.Text = ValuesPrimary.Description
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class HeaderValues
        Private ReadOnly _changed As Action
        Private _heading, _description As String
        Private _image As Image

        Friend Sub New(changed As Action)
            _changed = changed
        End Sub

        Public Property Heading As String
            Get
                Return _heading
            End Get
            Set(value As String)
                _heading = value
                _changed()
            End Set
        End Property

        Public Property Description As String
            Get
                Return _description
            End Get
            Set(value As String)
                _description = value
                _changed()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                _changed()
            End Set
        End Property
    End Class

    ''' <summary>A WinForms GroupBox whose caption is Values.Heading.</summary>
    Public Class KryptonGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Public Sub New()
            Values = New GroupBoxValues(Me)
            Controls.Add(Panel)
        End Sub

        Public ReadOnly Property Panel As New KryptonGroupPanel With {.Dock = DockStyle.Fill}
        Public ReadOnly Property Values As GroupBoxValues
        ''' <summary>
        ''' GroupBackStyle is only stored here, while Krypton paints the group's background with it.
        ''' </summary>
        Public Property GroupBackStyle As PaletteBackStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class GroupBoxValues
        Private ReadOnly _owner As Control

        Friend Sub New(owner As Control)
            _owner = owner
        End Sub

        Public Property Heading As String
            Get
                Return _owner.Text
            End Get
            Set(value As String)
                _owner.Text = value
            End Set
        End Property
    End Class
End Namespace

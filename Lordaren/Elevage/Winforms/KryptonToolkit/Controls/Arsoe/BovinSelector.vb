Imports GallaTor.Winforms.KryptonToolkit.Controls
Imports Lordaren.InterServices.Objets

Namespace Lordaren.Elevage.Winforms.KryptonToolkit.Controls.Arsoe

    ''' <summary>Entry of an animal number: a country code box and a national number box.</summary>
    Public Class BovinSelector
        Inherits UserControl
        Implements ISupportInitialize

        ''' <summary>
        ''' Two-character country box. Letters are upper-cased as typed.
        ''' </summary>
        Private ReadOnly _Pays As New TextBox With {.Dock = DockStyle.Left, .Width = 28, .MaxLength = 2, .CharacterCasing = CharacterCasing.Upper}
        Private ReadOnly _Numero As New TextBox With {.Dock = DockStyle.Fill, .MaxLength = 12, .CharacterCasing = CharacterCasing.Upper}
        ''' <summary>
        ''' True while the Bovin setter writes both boxes, so their TextChanged handlers stay
        ''' silent.
        ''' </summary>
        Private _Affectation As Boolean

        ''' <summary>Raised when the number changes (data binding listens to it).</summary>
        Public Event BovinChanged As EventHandler

        Public Sub New()
            Controls.Add(_Numero)
            Controls.Add(_Pays)
            AddHandler _Pays.TextChanged, AddressOf Saisie_TextChanged
            AddHandler _Numero.TextChanged, AddressOf Saisie_TextChanged
            AddHandler _Numero.KeyPress, AddressOf Numero_KeyPress
            ' An incomplete number writes Nothing (not DBNull) to the bound property.
            AddHandler DataBindings.CollectionChanged, Sub(s, e) If e.Action = CollectionChangeAction.Add Then DirectCast(e.Element, Binding).DataSourceNullValue = Nothing
        End Sub

        ''' <summary>The number entered; Nothing while either box is empty.</summary>
        <Bindable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)>
        Public Property Bovin As IdentifiantBovin
            Get
                ' Trimmed text is tested, so a box holding only spaces counts as empty.
                If _Pays.Text.Trim() = "" OrElse _Numero.Text.Trim() = "" Then Return Nothing
                ' A new instance on each read. IdentifiantBovin.Equals compares parts, so reads
                ' still compare equal.
                Return New IdentifiantBovin(_Pays.Text.Trim(), _Numero.Text.Trim())
            End Get
            Set(value As IdentifiantBovin)
                ' Without the flag, writing two boxes would raise BovinChanged twice, once with a
                ' half-updated number.
                _Affectation = True
                ' Nothing clears both boxes.
                _Pays.Text = If(value?.CodePays, "")
                _Numero.Text = If(value?.NumeroNational, "")
                _Affectation = False
                ' Raised once after both boxes are set, even when the number is unchanged.
                RaiseEvent BovinChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Sub ResetBovin()
            Bovin = Nothing
        End Sub

        <DefaultValue(True)>
        Public Property PaysBovinEnabled As Boolean
            Get
                Return _Pays.Enabled
            End Get
            Set(value As Boolean)
                _Pays.Enabled = value
            End Set
        End Property

        <DefaultValue(True)>
        Public Property NumeroBovinEnabled As Boolean
            Get
                Return _Numero.Enabled
            End Get
            Set(value As Boolean)
                _Numero.Enabled = value
            End Set
        End Property

        ''' <summary>False: the national number takes digits only.</summary>
        <DefaultValue(False)>
        Public Property AllowLetterInNumBovin As Boolean

        Public Property BackStyleType As BackStyleType

        Private Sub Saisie_TextChanged(sender As Object, e As EventArgs)
            ' Typing in either box raises the event.
            If Not _Affectation Then RaiseEvent BovinChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub Numero_KeyPress(sender As Object, e As KeyPressEventArgs)
            ' Only letters are blocked. Digits, symbols and control keys such as Backspace pass.
            If Not AllowLetterInNumBovin AndAlso Char.IsLetter(e.KeyChar) Then e.Handled = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

    ''' <summary>A BovinSelector with a label on its left.</summary>
    Public Class LabeledBovinSelector
        Inherits BovinSelector

        ''' <summary>
        ''' Docked left beside the country box.
        ''' </summary>
        Private ReadOnly _Label As New Label With {.AutoSize = True, .Dock = DockStyle.Left, .TextAlign = ContentAlignment.MiddleLeft}

        Public Sub New()
            Controls.Add(_Label)
        End Sub

        Public Property LabelText As String
            Get
                Return _Label.Text
            End Get
            Set(value As String)
                _Label.Text = value
            End Set
        End Property

    End Class

End Namespace

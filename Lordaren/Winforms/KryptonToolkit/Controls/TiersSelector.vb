Imports GallaTor.Winforms.KryptonToolkit.Controls
Imports Lordaren.InterServices.Objets

Namespace Lordaren.Winforms.KryptonToolkit.Controls

    ''' <summary>Entry of a holder's number.</summary>
    Public Class TiersSelector
        Inherits UserControl
        Implements ISupportInitialize

        ''' <summary>
        ''' The inner text box holds the only state: NumeroTiers, FormattedNumeroTiersSaisi and
        ''' MaxLength all read or write its text or limit.
        ''' </summary>
        Private ReadOnly _Numero As New TextBox With {.Dock = DockStyle.Fill}

        ''' <summary>Raised when the number changes (data binding listens to it).</summary>
        Public Event NumeroTiersChanged As EventHandler

        Public Sub New()
            Controls.Add(_Numero)
            ' Every text change raises NumeroTiersChanged, whether it comes from typing or from
            ' the NumeroTiers setter.
            AddHandler _Numero.TextChanged, Sub() RaiseEvent NumeroTiersChanged(Me, EventArgs.Empty)
            ' An empty number writes Nothing (not DBNull) to the bound property.
            AddHandler DataBindings.CollectionChanged, Sub(s, e) If e.Action = CollectionChangeAction.Add Then DirectCast(e.Element, Binding).DataSourceNullValue = Nothing
        End Sub

        ''' <summary>The number entered; Nothing when empty.</summary>
        <Bindable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)>
        Public Property NumeroTiers As String
            Get
                ' Spaces alone count as empty: "  " trims to "" and reads back as Nothing, while "
                ' 12 " reads as "12".
                Return If(FormattedNumeroTiersSaisi = "", Nothing, FormattedNumeroTiersSaisi)
            End Get
            Set(value As String)
                ' Nothing is written as an empty box, so setting Nothing and reading back gives
                ' Nothing again.
                _Numero.Text = If(value, "")
            End Set
        End Property

        ''' <summary>The number as typed, without surrounding spaces.</summary>
        Public ReadOnly Property FormattedNumeroTiersSaisi As String
            Get
                Return _Numero.Text.Trim()
            End Get
        End Property

        Public Property AllowedTiers As TiersFilterMode
        Public Property AutoLoadTiers As Boolean
        Public Property BackStyleType As BackStyleType

        Public Property MaxLength As Integer
            Get
                ' MaxLength is the text box's own limit, which stops typing beyond it but does not
                ' cut text set from code.
                Return _Numero.MaxLength
            End Get
            Set(value As Integer)
                _Numero.MaxLength = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace

' Stand-in for GallaTor.Winforms.KryptonToolkit.Controls (not served by any registry here): LabeledComboBox, a label
' and a drop-down list of ComboItems (GallaTor.UI.Specialized).
Imports GallaTor.UI.Specialized

Namespace GallaTor.Winforms.KryptonToolkit.Controls
    Public Class LabeledComboBox
        Inherits LabeledControl

        Private WithEvents _combo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        Private _loading As Boolean

        ''' <summary>Raised when the selected item changes (also by Initialize and Clear).</summary>
        Public Event ValueChanged As EventHandler
        ''' <summary>Same moment as ValueChanged; lets a Binding on SelectedValue write back.</summary>
        Public Event SelectedValueChanged As EventHandler

        Public Sub New()
            SetInner(_combo)
            WriteNullAsNothing(Me)
        End Sub

        Public Property Titre As String
            Get
                Return LabelText
            End Get
            Set(value As String)
                LabelText = value
            End Set
        End Property

        Public Property ListeEnabled As Boolean
            Get
                Return _combo.Enabled
            End Get
            Set(value As Boolean)
                _combo.Enabled = value
            End Set
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _combo.Items.Count
            End Get
        End Property

        Private ReadOnly Property SelectedItem As ComboItem
            Get
                Return TryCast(_combo.SelectedItem, ComboItem)
            End Get
        End Property

        ''' <summary>Key of the selected item (Nothing when none); setting it selects the item with that key.</summary>
        Public Property SelectedValue As Object
            Get
                Return SelectedItem?.Key
            End Get
            Set(value As Object)
                Dim i = IndexOfKey(value)
                If i <> _combo.SelectedIndex Then _combo.SelectedIndex = i
            End Set
        End Property

        ''' <summary>Model object of the selected item (Nothing when none).</summary>
        Public ReadOnly Property SelectedModel As Object
            Get
                Return SelectedItem?.Model
            End Get
        End Property

        Public Function GiveSelectedModel(Of T)() As T
            Dim m = SelectedModel
            If TypeOf m Is T Then Return DirectCast(m, T)
            Return Nothing
        End Function

        ''' <summary>Fills the list and selects its first item.</summary>
        Public Sub Initialize(items As ComboItemCollection)
            Initialize(items, Nothing)
        End Sub

        ''' <summary>Fills the list and selects the item with initialKey (the first item when none has it).</summary>
        Public Sub Initialize(items As ComboItemCollection, initialKey As Object)
            _loading = True
            _combo.Items.Clear()
            For Each item In items
                _combo.Items.Add(item)
            Next
            Dim i = IndexOfKey(initialKey)
            _combo.SelectedIndex = If(i < 0 AndAlso Count > 0, 0, i)
            _loading = False
            OnValueChanged()
        End Sub

        Public Sub Clear()
            Dim hadSelection = _combo.SelectedIndex >= 0
            _loading = True
            _combo.Items.Clear()
            _loading = False
            If hadSelection Then OnValueChanged()
        End Sub

        Public Sub SelectFirstItem()
            If Count > 0 Then _combo.SelectedIndex = 0
        End Sub

        Private Function IndexOfKey(key As Object) As Integer
            If key Is Nothing OrElse TypeOf key Is DBNull Then Return -1
            For i = 0 To Count - 1
                If Equals(DirectCast(_combo.Items(i), ComboItem).Key, key) Then Return i
            Next
            Return -1
        End Function

        Private Sub _combo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _combo.SelectedIndexChanged
            If Not _loading Then OnValueChanged()
        End Sub

        Private Sub OnValueChanged()
            RaiseEvent SelectedValueChanged(Me, EventArgs.Empty)
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace

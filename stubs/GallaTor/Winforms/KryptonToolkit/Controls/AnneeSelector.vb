' Stand-in for GallaTor.Winforms.KryptonToolkit.Controls (not served by any registry here): AnneeSelector, a
' drop-down list of years.
Imports GallaTor.TimeDateHelpers

Namespace GallaTor.Winforms.KryptonToolkit.Controls
    Public Class AnneeSelector
        Inherits ComboBox
        Implements ISupportInitialize

        Private _filling As Boolean

        ''' <summary>Raised on every change of the selected year.</summary>
        Public Event AnneeChanged As EventHandler

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
        End Sub

        Public Property BackStyleType As BackStyleType

        Public Property ListeEnabled As Boolean
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property

        ''' <summary>The selected year, Nothing when none; setting it selects that year (added to the list if missing).</summary>
        Public Property Annee As Annee
            Get
                If SelectedIndex < 0 Then Return Nothing
                Return New Annee(New Date(CInt(SelectedItem), 1, 1))
            End Get
            Set(value As Annee)
                If value Is Nothing Then
                    SelectedIndex = -1
                Else
                    If Not Items.Contains(value.Value) Then Items.Add(value.Value)
                    SelectedItem = value.Value
                End If
            End Set
        End Property

        ''' <summary>Lists the years from the current one down to firstYear and selects the current one.</summary>
        Public Sub FillAnnees(firstYear As Integer)
            _filling = True
            Items.Clear()
            For y = Date.Today.Year To firstYear Step -1
                Items.Add(y)
            Next
            _filling = False
            SelectFirstItem()
        End Sub

        Public Sub SelectFirstItem()
            If Items.Count > 0 Then SelectedIndex = 0
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If Not _filling Then RaiseEvent AnneeChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

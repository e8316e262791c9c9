' Stand-in for GallaTor.Winforms.KryptonToolkit.Controls (not served by any registry here): DataGridView (a WinForms
' DataGridView with Krypton style values) and its button column whose cells can hide their button.
Imports Krypton.Toolkit

Namespace GallaTor.Winforms.KryptonToolkit.Controls
    Public Class DataGridView
        Inherits System.Windows.Forms.DataGridView

        Public ReadOnly Property StateCommon As New GridStateCommon
        Public Property DisableContextMenu As Boolean
        Public Property DisableTopLeftMenu As Boolean

        Private _Source As BindingSource
        Private _ItemType As Type

        ''' <summary>
        ''' Mono's grid keeps the columns' bindings of the first item type its BindingSource listed; when the source
        ''' is pointed at a list of another type, the grid binds again, as the .NET grid does.
        ''' </summary>
        Protected Overrides Sub OnDataSourceChanged(e As EventArgs)
            If _Source IsNot Nothing Then RemoveHandler _Source.ListChanged, AddressOf Source_ListChanged
            _Source = TryCast(DataSource, BindingSource)
            _ItemType = ItemType()
            If _Source IsNot Nothing Then AddHandler _Source.ListChanged, AddressOf Source_ListChanged
            ListenToManager()
            MyBase.OnDataSourceChanged(e)
        End Sub

        Private Function ItemType() As Type
            Return If(_Source Is Nothing, Nothing, ListBindingHelper.GetListItemType(_Source.List))
        End Function

        Private Sub Source_ListChanged(sender As Object, e As ListChangedEventArgs)
            If e.ListChangedType = ListChangedType.Reset AndAlso ItemType() IsNot _ItemType Then
                Dim source = _Source
                DataSource = Nothing
                DataSource = source
            End If
            If e.ListChangedType <> ListChangedType.Reset AndAlso e.ListChangedType <> ListChangedType.ItemAdded Then Return
            ' Mono sizes no AllCells column to the rows it gets: they are sized to their cells, as on .NET.
            For Each col As DataGridViewColumn In Columns
                If col.InheritedAutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells Then AutoResizeColumn(col.Index, DataGridViewAutoSizeColumnMode.AllCells)
            Next
        End Sub

        ''' <summary>Mono ticks a check box cell on a click without making it dirty: as on .NET, the click raises
        ''' CurrentCellDirtyStateChanged.</summary>
        Protected Overrides Sub OnCellContentClick(e As DataGridViewCellEventArgs)
            MyBase.OnCellContentClick(e)
            If TypeOf CurrentCell Is DataGridViewCheckBoxCell AndAlso IsCurrentCellInEditMode Then OnCurrentCellDirtyStateChanged(EventArgs.Empty)
        End Sub

        Private _Manager As CurrencyManager

        ''' <summary>Follows the metadata changes of the list the grid shows (see Manager_MetaDataChanged).</summary>
        Private Sub ListenToManager()
            If _Manager IsNot Nothing Then RemoveHandler _Manager.MetaDataChanged, AddressOf Manager_MetaDataChanged
            _Manager = If(DataSource Is Nothing OrElse BindingContext Is Nothing, Nothing, TryCast(BindingContext(DataSource, DataMember), CurrencyManager))
            If _Manager IsNot Nothing Then AddHandler _Manager.MetaDataChanged, AddressOf Manager_MetaDataChanged
        End Sub

        Protected Overrides Sub OnBindingContextChanged(e As EventArgs)
            ListenToManager()
            MyBase.OnBindingContextChanged(e)
        End Sub

        ''' <summary>When a list is replaced, Mono's CurrencyManager tells of its metadata before it brings its position
        ''' into the new list, and the grid, rebuilding its rows then, fails on a position past their end. Refreshed
        ''' first, the manager brings the position to the last item, as .NET does.</summary>
        Private Sub Manager_MetaDataChanged(sender As Object, e As EventArgs)
            If _Manager.Position >= _Manager.Count Then _Manager.Refresh()
        End Sub

        ''' <summary>Before it removes the current row, Mono's grid moves the list position to the next item, which
        ''' then stands one past the row shown as current; as on .NET, the position follows the current row.</summary>
        Protected Overrides Sub OnRowsRemoved(e As DataGridViewRowsRemovedEventArgs)
            MyBase.OnRowsRemoved(e)
            Dim cm = _Manager
            If cm IsNot Nothing AndAlso CurrentCell IsNot Nothing AndAlso cm.Position < cm.Count AndAlso CurrentCell.RowIndex < cm.Count Then cm.Position = CurrentCell.RowIndex
        End Sub

        ''' <summary>As the .NET grid, a disposed grid lets go of its data source (Mono's keeps listening to it).</summary>
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then DataSource = Nothing
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class GridStateCommon
        Public Property BackStyle As PaletteBackStyle
        Public ReadOnly Property DataCell As New GridCellState
    End Class

    Public Class GridCellState
        Public ReadOnly Property Content As New GridCellContent
    End Class

    Public Class GridCellContent
        Public Property MultiLine As InheritBool
    End Class

    Public Class DataGridViewEnhancedButtonColumn
        Inherits DataGridViewButtonColumn

        Public Sub New()
            CellTemplate = New DataGridViewEnhancedButtonCell
            UseColumnTextForButtonValue = True
        End Sub

        Public Property ButtonStyle As ButtonStyle
    End Class

    Public Class DataGridViewEnhancedButtonCell
        Inherits DataGridViewButtonCell

        ''' <summary>False: the cell shows no button.</summary>
        Public Property ButtonVisible As Boolean = True

        Protected Overrides Sub Paint(graphics As Graphics, clipBounds As Rectangle, cellBounds As Rectangle, rowIndex As Integer,
                                      elementState As DataGridViewElementStates, value As Object, formattedValue As Object,
                                      errorText As String, cellStyle As DataGridViewCellStyle,
                                      advancedBorderStyle As DataGridViewAdvancedBorderStyle, paintParts As DataGridViewPaintParts)
            If Not ButtonVisible Then paintParts = paintParts And Not (DataGridViewPaintParts.ContentBackground Or DataGridViewPaintParts.ContentForeground)
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, elementState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)
        End Sub
    End Class
End Namespace

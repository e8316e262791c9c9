' Stand-in for GallaTor.UI.Specialized (not served by any registry here): the items of a LabeledComboBox.
Namespace GallaTor.UI.Specialized
    ''' <summary>One entry of a combo: its key (the selected value), the label shown and an optional model object.</summary>
    Public Class ComboItem
        Public Sub New(key As Object, label As String, model As Object)
            Me.Key = key
            Me.Label = label
            Me.Model = model
        End Sub

        Public ReadOnly Property Key As Object
        Public ReadOnly Property Label As String
        Public ReadOnly Property Model As Object

        Public Overrides Function ToString() As String
            Return Label
        End Function
    End Class

    ''' <summary>Any list of combo items; LabeledComboBox.Initialize takes it.</summary>
    Public Class ComboItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of ComboItem)
    End Class

    ''' <summary>Combo items keyed by TKey. Add(key, label) serves collection initializers.</summary>
    Public Class ComboItemCollection(Of TKey)
        Inherits ComboItemCollection

        Public Overloads Sub Add(key As TKey, label As String)
            Add(key, label, Nothing)
        End Sub

        Public Overloads Sub Add(key As TKey, label As String, model As Object)
            Add(New ComboItem(key, label, model))
        End Sub
    End Class

    Public Class StringComboItemCollection
        Inherits ComboItemCollection(Of String)
    End Class

    Public Class IntegerComboItemCollection
        Inherits ComboItemCollection(Of Integer)
    End Class
End Namespace

' Stand-in for the GallaTor object framework (not served by any registry here): the base of business
' objects, with their identity, edit state and selection.

Namespace GallaTor.Objets.Core

    Public Enum DataState
        None = 0
        Added = 1
        Modified = 2
        Deleted = 3
        VirtualDeleted = 4
    End Enum

    ''' <summary>Edit mode of a form's edit area; the forms use several names for each value.</summary>
    Public Enum ModeMajObjet
        None = 0
        Aucune = 0
        AucuneMaj = 0
        Ajout = 1
        Insert = 1
        Modification = 2
        Modif = 2
        Update = 2
    End Enum

    Public Enum CollectionItemMovingDirection
        Up
        Down
    End Enum

    Public Class DataStateChangedEventArgs
        Inherits EventArgs
    End Class

    Public MustInherit Class ObjetBase
        Implements INotifyPropertyChanged

        Private _DataState As DataState = DataState.Added
        Private _Selected As Boolean

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        Public Event DataStateChanged(sender As Object, e As DataStateChangedEventArgs)

        <Browsable(False)>
        Public ReadOnly Property ObjectId As Guid = Guid.NewGuid()

        <Browsable(False)>
        Public ReadOnly Property DataState As DataState
            Get
                Return _DataState
            End Get
        End Property

        <Browsable(False)>
        Public ReadOnly Property IsDirty As Boolean
            Get
                Return _DataState <> DataState.None
            End Get
        End Property

        ''' <summary>Ticked in a list; not an edit of the object.</summary>
        Public Property Selected As Boolean
            Get
                Return _Selected
            End Get
            Set(value As Boolean)
                If _Selected = value Then Return
                _Selected = value
                OnPropertyChanged(NameOf(Selected))
            End Set
        End Property

        Protected Sub SetDataState(value As DataState)
            If _DataState = value Then Return
            _DataState = value
            RaiseEvent DataStateChanged(Me, New DataStateChangedEventArgs())
        End Sub

        Protected Sub OnPropertyChanged(name As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(name))
        End Sub

        ''' <summary>Marks the object for deletion: Deleted, or VirtualDeleted when it was never saved.</summary>
        Public Overridable Sub Delete()
            SetDataState(If(_DataState = DataState.Added, DataState.VirtualDeleted, DataState.Deleted))
        End Sub

        ''' <summary>A copy with the same ObjectId and state, and no event subscribers.</summary>
        Public Overridable Function Copy() As Object
            Dim c = DirectCast(MemberwiseClone(), ObjetBase)
            c.PropertyChangedEvent = Nothing
            c.DataStateChangedEvent = Nothing
            Return c
        End Function

    End Class

    ''' <summary>A bindable list of business objects with selection helpers.</summary>
    Public Class ObjetCollection(Of T As ObjetBase)
        Inherits BindingList(Of T)

        Public Sub New()
        End Sub

        Public Sub New(items As IEnumerable(Of T))
            For Each o In items
                Add(o)
            Next
        End Sub

        Public Function FindObjectIndexByGuid(id As Guid) As Integer
            For i = 0 To Count - 1
                If Item(i).ObjectId = id Then Return i
            Next
            Return -1
        End Function

        Public Sub SelectAll()
            For Each o In Me
                o.Selected = True
            Next
        End Sub

        Public Sub SelectNone()
            For Each o In Me
                o.Selected = False
            Next
        End Sub

        Public ReadOnly Property SelectedItems As List(Of T)
            Get
                Return Me.Where(Function(o) o.Selected).ToList()
            End Get
        End Property

        Public ReadOnly Property NombreTotalSelectionne As Integer
            Get
                Return Enumerable.Count(Me, Function(o) o.Selected)
            End Get
        End Property

    End Class

End Namespace

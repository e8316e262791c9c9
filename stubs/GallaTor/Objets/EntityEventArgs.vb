' Stand-in for the GallaTor objects library (not served by any registry here): an event about one object.
Namespace GallaTor.Objets
    Public Class EntityEventArgs(Of T)
        Inherits EventArgs
        Public Sub New(current As T)
            Me.Current = current
        End Sub
        Public ReadOnly Property Current As T
    End Class
End Namespace

' Refreshes the performance display for the current bound animal when the category or the dairy
' performance type changes, and selects all or none of the animal collection before recounting
' through the base form. Designer components are released on disposal.
Imports Lordaren.Elevage.Objets.ManifElevage
Imports GallaTor.Winforms.KryptonToolkit.Forms

Partial Public NotInheritable Class GestBovinInscritManif
    Inherits BaseForm

    Private Sub cmbCategorie_ValueChanged(sender As Object, e As EventArgs) Handles cmbCategorie.ValueChanged
        ' Commits pending edits on the binding source first, so the refresh reads the animal's
        ' committed values.
        dBindBovin.EndEdit()
        ' TryCast gives Nothing for an item of another type, so the refresh is skipped.
        Dim b = (TryCast(dBindBovin.Current, BovinPresente))
        If Not b Is Nothing Then
            MajAfficheBovinPerformance(b)
        End If

    End Sub
    Private Sub cmbTypePerfLaitiere_ValueChanged(sender As Object, e As EventArgs) Handles cmbTypePerfLaitiere.ValueChanged
        dBindBovin.EndEdit()
        Dim b = DirectCast(dBindBovin.Current, BovinPresente)
        If Not b Is Nothing Then
            dBindBovin.EndEdit()
            MajAfficheBovinPerformance(b)
        End If
    End Sub

    Private Sub multiSelBovins_SelectAll(sender As Object, e As EventArgs) Handles multiSelBovins.SelectAll
        _ColBovin.SelectAll()
        ' Recount runs after the selection changes so the displayed count matches it.
        MyBase.CompteElements()
    End Sub

    Private Sub multiSelBovins_SelectNone(sender As Object, e As EventArgs) Handles multiSelBovins.SelectNone
        _ColBovin.SelectNone()
        MyBase.CompteElements()
    End Sub

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose, and only when the designer created
        ' the container.
        If disposing AndAlso (components IsNot Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class

Namespace Lordaren.Elevage.Objets.ManifElevage

    ''' <summary>Order numbers of the groups and sections lists.</summary>
    Friend Module Ordonnancement

        ''' <summary>Swaps the item's order number and list place with its neighbour's, and saves both.</summary>
        Friend Sub Deplacer(Of T As ObjetPersistant)(list As IList(Of T), item As T, direction As CollectionItemMovingDirection,
                                                   ordre As Func(Of T, Integer), setOrdre As Action(Of T, Integer))
            Dim i = list.IndexOf(item)
            Dim j = If(direction = CollectionItemMovingDirection.Up, i - 1, i + 1)
            If i < 0 OrElse j < 0 OrElse j >= list.Count Then Return
            Dim other = list(j)
            Dim o = ordre(item)
            setOrdre(item, ordre(other))
            setOrdre(other, o)
            list(i) = other
            list(j) = item
            item.SaveToDatabase()
            other.SaveToDatabase()
        End Sub

        ''' <summary>Numbers the items 1..n in list order and saves them.</summary>
        Friend Sub Renumeroter(Of T As ObjetPersistant)(list As IList(Of T), setOrdre As Action(Of T, Integer))
            For i = 0 To list.Count - 1
                setOrdre(list(i), i + 1)
                list(i).SaveToDatabase()
            Next
        End Sub

    End Module

End Namespace

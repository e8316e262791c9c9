' The sign models offered in ChoosePanneauDialog.
Imports GallaTor.Extensions

Namespace Lordaren.Elevage.Editions.Publipostages
    Public Class PanneauxManifElevageCollection
        Inherits List(Of PanneauBovinBasePublipostage)

        ''' <summary>One instance of each model, created from the services like the model chosen in the dialog.</summary>
        Public Shared Function NewInstance(services As IServiceProvider) As PanneauxManifElevageCollection
            Dim c As New PanneauxManifElevageCollection
            For Each t In {GetType(PanneauBovinA4Paysage)}
                c.Add(CType(t.CreateInstance(services), PanneauBovinBasePublipostage))
            Next
            Return c
        End Function
    End Class
End Namespace

' Stand-in for GallaTor.Objets.References (not served by any registry here): Annee, the year type of the business
' objects, and ToOldAnnee, its conversion from GallaTor.TimeDateHelpers.Annee.
Imports System.Runtime.CompilerServices

Namespace GallaTor.Objets.References
    Public Class Annee
        Public Sub New(value As Integer)
            Me.Value = value
        End Sub

        ''' <summary>The year number.</summary>
        Public ReadOnly Property Value As Integer

        Public Function ToRenewedAnnee() As GallaTor.TimeDateHelpers.Annee
            Return New GallaTor.TimeDateHelpers.Annee(New Date(Value, 1, 1))
        End Function

        Public Overrides Function ToString() As String
            Return Value.ToString()
        End Function
    End Class

    Public Module AnneeExtensions
        ''' <summary>The objects' year for a TimeDateHelpers year; Nothing for Nothing.</summary>
        <Extension>
        Public Function ToOldAnnee(annee As GallaTor.TimeDateHelpers.Annee) As Annee
            If annee Is Nothing Then Return Nothing
            Return New Annee(annee.Value)
        End Function
    End Module
End Namespace

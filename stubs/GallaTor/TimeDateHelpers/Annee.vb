' Stand-in for GallaTor.TimeDateHelpers (not served by any registry here): Annee, a calendar year.
Namespace GallaTor.TimeDateHelpers
    Public Class Annee
        Public Sub New(d As Date)
            Value = d.Year
        End Sub

        ''' <summary>The year number.</summary>
        Public ReadOnly Property Value As Integer

        Public ReadOnly Property PremierJour As Date
            Get
                Return New Date(Value, 1, 1)
            End Get
        End Property

        Public ReadOnly Property DernierJour As Date
            Get
                Return New Date(Value, 12, 31)
            End Get
        End Property

        Public Shared Operator =(a As Annee, b As Annee) As Boolean
            If a Is Nothing OrElse b Is Nothing Then Return a Is b
            Return a.Value = b.Value
        End Operator

        Public Shared Operator <>(a As Annee, b As Annee) As Boolean
            Return Not a = b
        End Operator

        Public Overrides Function Equals(obj As Object) As Boolean
            Return Me = TryCast(obj, Annee)
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return Value
        End Function

        Public Overrides Function ToString() As String
            Return Value.ToString()
        End Function
    End Class
End Namespace

Namespace Lordaren.InterServices.Objets

    ''' <summary>The number of an animal: country code and national number. Two numbers with the same parts are equal.</summary>
    Public NotInheritable Class IdentifiantBovin

        ''' <summary>
        ''' The parts are stored as given, with no checks.
        ''' </summary>
        Public Sub New(codePays As String, numeroNational As String)
            Me.CodePays = codePays
            Me.NumeroNational = numeroNational
        End Sub

        Public ReadOnly Property CodePays As String
        Public ReadOnly Property NumeroNational As String

        ''' <summary>"FR 6712345678".</summary>
        Public ReadOnly Property IdentifiantBovinFormatted As String
            Get
                ' For example, "FR" and "6712345678" give "FR 6712345678".
                Return CodePays & " " & NumeroNational
            End Get
        End Property

        Public Overrides Function Equals(obj As Object) As Boolean
            Dim other = TryCast(obj, IdentifiantBovin)
            ' VB string equality treats Nothing as "", so a part of Nothing equals an empty part.
            Return other IsNot Nothing AndAlso other.CodePays = CodePays AndAlso other.NumeroNational = NumeroNational
        End Function

        Public Overrides Function GetHashCode() As Integer
            ' Built from the same text for parts that compare equal, including Nothing versus "",
            ' so equal numbers get equal hashes.
            Return IdentifiantBovinFormatted.GetHashCode()
        End Function

        Public Overrides Function ToString() As String
            Return IdentifiantBovinFormatted
        End Function

    End Class

End Namespace

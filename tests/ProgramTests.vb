''' <summary>Job 1: the program starts on the screen named on the command line.</summary>
Public Class ProgramTests
    Inherits FormTestBase

    <Test>
    Public Sub UnknownScreenIsRefused()
        Assert.Throws(Of ArgumentException)(Sub() Program.CreateScreen(Services, "Nothing"))
    End Sub

End Class

Imports Microsoft.Extensions.DependencyInjection

''' <summary>
''' Starts the module on the screen named on the command line (GestBovinInscritManif by default).
''' </summary>
Public NotInheritable Class Program

    Private Shared ReadOnly Screens As String() = {"GestBovinInscritManif", "MajEvenement", "GestSectionManif",
        "AffectationSection", "ImpressionPanneaux", "GestExtractions"}

    ''' <summary>The service container: every form of the program, each built with the container itself.</summary>
    Public Shared Function BuildServices() As IServiceProvider
        Dim services As New ServiceCollection()
        For Each t In GetType(Program).Assembly.GetTypes().Where(Function(x) GetType(Form).IsAssignableFrom(x) AndAlso Not x.IsAbstract)
            services.AddTransient(t)
        Next
        Return services.BuildServiceProvider()
    End Function

    ''' <summary>The screen of that name, built by the container.</summary>
    Public Shared Function CreateScreen(services As IServiceProvider, name As String) As Form
        Dim screen = Screens.FirstOrDefault(Function(s) s.Equals(name, StringComparison.OrdinalIgnoreCase))
        Dim t = If(screen Is Nothing, Nothing, GetType(Program).Assembly.GetType(GetType(Program).Namespace & "." & screen))
        If t Is Nothing Then Throw New ArgumentException("Écran inconnu : " & name & ". Écrans : " & String.Join(", ", Screens))
        Return DirectCast(services.GetRequiredService(t), Form)
    End Function

    <STAThread>
    Public Shared Function Main(args As String()) As Integer
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Dim screen As Form
        Try
            screen = CreateScreen(BuildServices(), If(args.Length > 0, args(0), Screens(0)))
        Catch ex As ArgumentException
            Console.Error.WriteLine(ex.Message)
            Return 1
        End Try
        Application.Run(screen)
        Return 0
    End Function

End Class

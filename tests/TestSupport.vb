Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports GallaTor.UI.Core
Imports Npgsql

<Assembly: Apartment(ApartmentState.STA)>

''' <summary>
''' Shared set-up of the tests: the test database (LORDAREN_CONNECTION, default database lordaren_test on this
''' machine) rebuilt from schema.sql and the sample animal data, messages captured instead of shown, and helpers
''' to drive the forms that the program's own container builds.
''' </summary>
Public MustInherit Class FormTestBase

    Protected Shared ReadOnly Root As String = FindRoot()
    ''' <summary>Messages shown to the user since the test began: "Kind|Title|Text".</summary>
    Protected Messages As New List(Of String)
    ''' <summary>Answers given to the questions, in order; Yes once they run out.</summary>
    Protected Answers As New Queue(Of UserMessageResponse)
    Protected Services As IServiceProvider
    Private ReadOnly _Forms As New List(Of Form)

    Private Shared Function FindRoot() As String
        Dim dir = New DirectoryInfo(TestContext.CurrentContext.TestDirectory)
        While dir IsNot Nothing AndAlso Not File.Exists(Path.Combine(dir.FullName, "Lordaren", "Database", "schema.sql"))
            dir = dir.Parent
        End While
        Return dir.FullName
    End Function

    <SetUp>
    Public Sub BaseSetUp()
        If String.IsNullOrEmpty(Environment.GetEnvironmentVariable("LORDAREN_CONNECTION")) Then
            Environment.SetEnvironmentVariable("LORDAREN_CONNECTION", "Host=localhost;Database=lordaren_test;Username=lordaren;Password=lordaren")
        End If
        ResetDatabase()
        Messages.Clear()
        Answers.Clear()
        UserMessage.Handler = Function(kind, title, text)
                                  Messages.Add(kind.ToString() & "|" & title & "|" & text)
                                  If kind <> UserMessageKind.Question Then Return UserMessageResponse.Yes
                                  Return If(Answers.Count > 0, Answers.Dequeue(), UserMessageResponse.Yes)
                              End Function
        Services = Program.BuildServices()
    End Sub

    <TearDown>
    Public Sub BaseTearDown()
        For Each f In _Forms
            f.Dispose()
        Next
        _Forms.Clear()
        UserMessage.Handler = Nothing
    End Sub

    ''' <summary>Rebuilds the test database: schema, reference rows and the sample animal data.</summary>
    Protected Shared Sub ResetDatabase()
        Dim sql = File.ReadAllText(Path.Combine(Root, "Lordaren", "Database", "schema.sql"))
        Dim sample = Path.Combine(Root, "stubs", "arsoe-sample.sql")
        If File.Exists(sample) Then sql &= Environment.NewLine & File.ReadAllText(sample)
        Using conn As New NpgsqlConnection(Environment.GetEnvironmentVariable("LORDAREN_CONNECTION"))
            conn.Open()
            Using cmd As New NpgsqlCommand(sql, conn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>A value read straight from the test database; args are the parameters @p0, @p1...</summary>
    Protected Shared Function DbScalar(sql As String, ParamArray args As Object()) As Object
        Using conn As New NpgsqlConnection(Environment.GetEnvironmentVariable("LORDAREN_CONNECTION"))
            conn.Open()
            Using cmd As New NpgsqlCommand(sql, conn)
                For i = 0 To args.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, If(args(i), DBNull.Value))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Opens a screen as the program does (Program.CreateScreen) and lets it load.</summary>
    Protected Function OpenScreen(Of T As Form)() As T
        Dim f = DirectCast(Program.CreateScreen(Services, GetType(T).Name), T)
        Return ShowForm(f)
    End Function

    ''' <summary>Shows a form built by the container (a dialog shown modeless) and lets it load.</summary>
    Protected Function ShowForm(Of T As Form)(f As T) As T
        _Forms.Add(f)
        f.Show()
        Pump()
        Return f
    End Function

    Protected Shared Sub Pump()
        For i = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>A control or field of a form, by its name in the designer.</summary>
    Protected Shared Function Ctl(Of T)(owner As Object, name As String) As T
        Dim type = owner.GetType()
        While type IsNot Nothing
            Dim f = type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.DeclaredOnly)
            If f IsNot Nothing Then Return DirectCast(f.GetValue(owner), T)
            Dim p = type.GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.DeclaredOnly)
            If p IsNot Nothing AndAlso p.GetIndexParameters().Length = 0 Then Return DirectCast(p.GetValue(owner), T)
            type = type.BaseType
        End While
        Throw New ArgumentException("No member " & name & " on " & owner.GetType().Name)
    End Function

    ''' <summary>Clicks a button of the form (PerformClick) and lets the form update.</summary>
    Protected Shared Sub Click(owner As Object, name As String)
        Dim b = Ctl(Of Button)(owner, name)
        Assert.That(b.Enabled, [Is].True, name & " is disabled")
        b.PerformClick()
        Pump()
    End Sub

    ''' <summary>Focuses a text box and types text into it key by key: each key replaces the selection.</summary>
    Protected Shared Sub TypeKeys(box As TextBox, text As String)
        box.Focus()
        For Each c In text
            box.SelectedText = c
            Pump()
        Next
    End Sub

    ''' <summary>Clicks a cell of a grid with the mouse, through the grid's own mouse handling.</summary>
    Protected Shared Sub ClickCell(grid As DataGridView, row As Integer, column As String)
        Dim r = grid.GetCellDisplayRectangle(grid.Columns(column).Index, row, False)
        Dim args As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        For Each m In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            Invoke(grid, m, args)
        Next
    End Sub

    ''' <summary>Calls a private method of the form, e.g. a grid handler that the designer wires.</summary>
    Protected Shared Function Invoke(owner As Object, name As String, ParamArray args As Object()) As Object
        Dim m = owner.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Dim result = m.Invoke(owner, args)
        Pump()
        Return result
    End Function

    ''' <summary>
    ''' Runs action on the first modal dialog of type T that opens while trigger runs, then closes the dialog
    ''' if the action left it open.
    ''' </summary>
    Protected Shared Sub OnDialog(Of T As Form)(trigger As Action, action As Action(Of T))
        Dim seen As Boolean = False
        Dim failure As Exception = Nothing
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dlg = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                   If dlg Is Nothing OrElse seen Then Return
                                   seen = True
                                   timer.Stop()
                                   Try
                                       Pump()
                                       action(dlg)
                                   Catch ex As Exception
                                       failure = ex
                                   End Try
                                   If Not dlg.IsDisposed AndAlso dlg.Visible Then dlg.Close()
                               End Sub
        timer.Start()
        Try
            trigger()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        If failure IsNot Nothing Then Throw New Exception("In the dialog: " & failure.Message, failure)
        Assert.That(seen, [Is].True, GetType(T).Name & " did not open")
        Pump()
    End Sub

End Class

''' <summary>
''' The jobs that end the program, run on the built program as a process of its own: End stops
''' the whole process. xdotool presses the keys a person would on the display the tests run on.
''' </summary>
Public Class ProcessTests

    Private Shared Function Command(ByVal Seconds As Integer, ByVal Args As String, Optional ByRef Output As String = "") As Boolean
        Using Tool As Process = Process.Start(New ProcessStartInfo("timeout", Seconds & " xdotool " & Args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Output = Tool.StandardOutput.ReadToEnd()
            Tool.WaitForExit()
            Return Tool.ExitCode = 0
        End Using
    End Function

    Private Shared Function Search(ByVal Title As String) As String
        Return "search --onlyvisible --name ""^" & Title & "$"""
    End Function

    ' Waits for the dialog of that title and presses the keys until that window has gone (a new
    ' one of the same title may follow), giving it the keyboard if the first press went elsewhere.
    Private Shared Sub AtDialog(ByVal Title As String, ByVal Keys As String)
        Dim Window As String = "", Now As String = ""
        Assert.True(Command(60, Search(Title).Replace("search", "search --sync"), Window), "No window " & Title)
        For Tries As Integer = 1 To 5
            Threading.Thread.Sleep(500)
            Command(10, "key " & Keys)
            Threading.Thread.Sleep(500)
            If Not Command(10, Search(Title), Now) OrElse Now <> Window Then Return
            Command(10, Search(Title) & " windowfocus %1")
        Next
        Assert.Fail(Title & " did not close")
    End Sub

    ' Opens Play on the table's menu and clicks the item at that height, as with the mouse.
    Private Shared Sub PlayMenu(ByVal ItemY As Integer)
        Assert.True(Command(60, Search("Joker Spades").Replace("search", "search --sync")), "No table")
        Threading.Thread.Sleep(500)
        Command(10, Search("Joker Spades") & " mousemove --window %1 49 14 click 1")
        Threading.Thread.Sleep(500)
        Command(10, Search("Joker Spades") & " mousemove --window %1 62 " & ItemY & " click 1")
    End Sub

    Private Const NewGame As Integer = 39, ExitGame As Integer = 61

    Private Shared Sub RunProgram(ByVal Body As Action(Of Process))
        Using Game As Process = StartProgram()
            Try
                Body(Game)
            Finally
                If Not Game.HasExited Then Game.Kill()
            End Try
        End Using
    End Sub

    Private Shared Function StartProgram() As Process
        ' The program's own build, as the README starts it: tests/bin/<configuration>/net48 mirrors
        ' src/bin/<configuration>/net48.
        Dim Here As New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c))
        Dim Program As String = IO.Path.Combine(Here.Parent.Parent.Parent.Parent.FullName, "src", "bin", Here.Parent.Name, Here.Name, "JokerSpadesII.exe")
        Return Process.Start(New ProcessStartInfo("mono", """" & Program & """") With {.UseShellExecute = False})
    End Function

    ' Yes (Return) to every question until the program ends.
    Private Shared Sub AnswerYesUntilItEnds(ByVal Game As Process)
        For Tries As Integer = 1 To 30
            If Game.WaitForExit(1000) Then Exit For
            Command(10, "key Return")
        Next
        Assert.True(Game.HasExited, "The program did not end")
    End Sub

    <Fact>
    Public Sub ExitWithNoGameEndsTheProgram()
        RunProgram(Sub(Game)
                       AtDialog("Joker Spades - Unregistered Version", "Return")
                       PlayMenu(ExitGame)
                       AnswerYesUntilItEnds(Game)
                   End Sub)
    End Sub

    ' No (Tab, Return) on the first Confirm: Application.Exit then asks again in a new box, and
    ' Yes there must end the program.
    <Fact>
    Public Sub ExitWithNoGameNoThenYesEndsTheProgram()
        RunProgram(Sub(Game)
                       AtDialog("Joker Spades - Unregistered Version", "Return")
                       PlayMenu(ExitGame)
                       AtDialog("Confirm", "Tab Return")
                       Assert.True(Command(10, Search("Confirm").Replace("search", "search --sync")), "No second Confirm")
                       AnswerYesUntilItEnds(Game)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ExitDuringAGameAsksAndYesEndsTheProgram()
        RunProgram(Sub(Game)
                       AtDialog("Joker Spades - Unregistered Version", "Return")
                       PlayMenu(NewGame)
                       AtDialog("Bid Double Nil or see cards.", "Return")
                       AtDialog("Make your bid", "Return")
                       Threading.Thread.Sleep(1000)
                       PlayMenu(ExitGame)
                       AtDialog("Really Leave\?", "Return")
                       AnswerYesUntilItEnds(Game)
                   End Sub)
    End Sub

End Class

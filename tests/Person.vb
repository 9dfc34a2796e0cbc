Imports System.Reflection

''' <summary>
''' Plays the person's part while the program runs: a timer on the program's thread finds each
''' dialog the program shows and answers it through the handler the test gave for its title,
''' with the clicks and typing a person would use. The Register reminder is always closed with
''' its button, as every start passes it. The game is stopped by throwing GameStopped from the
''' timer while no dialog is open: under Mono an exception that leaves a modal loop breaks every
''' later dialog, so a handler's failure puts its dialog away and is thrown there too.
''' </summary>
Friend Class Person
    Implements IDisposable

    Private Clock As Timer
    Private Busy, Stopping As Boolean
    Private Failure As Exception
    Private ReadOnly Handlers As New Dictionary(Of String, Action(Of Form))
    ' Called on each tick while no dialog is open, with the table.
    Public AtTable As Action(Of Table)
    Public ReadOnly Seen As New List(Of String)

    Public Sub New()
        Settings.Speed = 0
        GameStarted = False
        Answer("Joker Spades - Unregistered Version", Sub(f) ClickButton(f, "Continue"))
        StartClock()
    End Sub

    ' Mono's timer never ticks again once an exception has left it, so each throw starts a new one.
    Private Sub StartClock()
        Clock = New Timer With {.Interval = 20}
        AddHandler Clock.Tick, AddressOf Clock_Tick
        Clock.Start()
    End Sub

    Public Shared ReadOnly Property Settings As Joker_SpadesII.My.MySettings
        Get
            Return Joker_SpadesII.My.MySettings.Default
        End Get
    End Property

    Public Shared ReadOnly Property Table As Table
        Get
            Return Joker_SpadesII.My.MyProject.Forms.Table
        End Get
    End Property

    ''' <summary>Shows the table as the start does, passing the Register reminder.</summary>
    Public Function OpenTable() As Table
        Table.Show()
        Return Table
    End Function

    Public Sub Answer(ByVal Title As String, ByVal Handler As Action(Of Form))
        Handlers(Title) = Handler
    End Sub

    ''' <summary>Stops the game with GameStopped as soon as no dialog is open.</summary>
    Public Sub StopGame()
        Stopping = True
    End Sub

    Private Sub Clock_Tick(ByVal sender As Object, ByVal e As EventArgs)
        If Busy Then Return
        Busy = True
        Try
            Dim Dialogs = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible And Not TypeOf f Is Table).ToList()
            For Each Dialog As Form In Dialogs
                Seen.Add(Dialog.Text)
                Try
                    Handlers(Dialog.Text)(Dialog)
                Catch ex As Exception
                    If Failure Is Nothing Then Failure = New Exception("Answering " & Dialog.Text, ex)
                    ModMessagMsgBox.Message = 0
                    Dialog.Dispose()
                End Try
            Next
            If Dialogs.Count = 0 Then
                Try
                    If Failure IsNot Nothing Then Throw Failure
                    If Stopping Then Throw New GameStopped()
                    If AtTable IsNot Nothing AndAlso Table.Visible Then AtTable(Table)
                Catch
                    Failure = Nothing
                    Stopping = False
                    Clock.Stop()
                    StartClock()
                    Throw
                End Try
            End If
        Finally
            Busy = False
        End Try
    End Sub

    Public Shared Sub ClickButton(ByVal Dialog As Control, ByVal Caption As String)
        Controls(Of Button)(Dialog).First(Function(b) b.Visible And b.Text.Replace("&", "") = Caption).PerformClick()
    End Sub

    Public Shared Function Controls(Of T As Control)(ByVal Parent As Control) As IEnumerable(Of T)
        Return Parent.Controls.Cast(Of Control)().SelectMany(Function(c) Controls(Of T)(c).Concat(If(TypeOf c Is T, {CType(c, T)}, {})))
    End Function

    ''' <summary>Clicks a picture as the mouse does: its Click arrives with MouseEventArgs.</summary>
    Public Shared Sub ClickPicture(ByVal Picture As PictureBox)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Picture, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub

    Public Shared Function Field(ByVal Name As String) As Object
        Return GetType(Table).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Table)
    End Function

    Public Shared Function Run(ByVal Name As String, ParamArray Args() As Object) As Object
        Try
            Return GetType(Table).GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Table, Args)
        Catch ex As TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            Return Nothing
        End Try
    End Function

    ''' <summary>The cards in Who's hand.</summary>
    Public Shared Function Hand(ByVal Who As Players) As List(Of Integer)
        Return Enumerable.Range(1, 52).Where(Function(i) Cards(i).Position = Who).ToList()
    End Function

    ''' <summary>
    ''' Closes every window without the table's closing question, so the next test starts anew.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Stop()
        If Failure IsNot Nothing Then Throw Failure
        For Each Open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Open.Dispose()
        Next
        Table.Dispose()
        Application.DoEvents()
    End Sub

End Class

''' <summary>Thrown by a test's handler to stop the game once it has seen what it checks.</summary>
Friend Class GameStopped
    Inherits Exception
End Class

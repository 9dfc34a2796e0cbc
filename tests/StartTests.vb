<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests

    <Fact>
    Public Sub StartShowsRegisterFirstThenTheTable()
        Using P As New Person()
            Dim CardsWhenReminded As Integer = -1
            P.Answer("Joker Spades - Unregistered Version", Sub(f)
                                                              CardsWhenReminded = Cds.Count(Function(c) c IsNot Nothing AndAlso Not c.IsDisposed AndAlso c.Parent Is Person.Table)
                                                              Person.ClickButton(f, "Continue")
                                                          End Sub)
            Dim T As Table = P.OpenTable()
            Assert.Equal(0, CardsWhenReminded)
            Assert.False(Person.Settings.Registered)
            Assert.Equal({"Play - F2", "Help F1", "Options", "Game Statistics", "About", "Register Now - Only $12"},
                         T.MenuStrip1.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray())
            For i As Integer = 1 To 52
                Assert.Same(T, Cds(i).Parent)
                Assert.True(New Rectangle(250, 150, 200, 200).Contains(New Rectangle(Cds(i).Location, Cds(i).Size)))
            Next
            Assert.Equal({Person.Settings.Sname, Person.Settings.Wname, Person.Settings.Nname, Person.Settings.Ename},
                         {T.LblSname.Text, T.LblWname.Text, T.LblNname.Text, T.LblEname.Text})
            Assert.Equal(Person.Settings.Sname & " welcome to Joker Spades. Press F2 for new game or change options first if you wish.", T.StatusArea.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingTheWindowAsksAndNoKeepsItOpen()
        Using P As New Person()
            Dim T As Table = P.OpenTable()
            P.Answer("Confirm", Sub(f) Person.ClickButton(f, "No"))
            T.Close()
            Assert.Contains("Confirm", P.Seen)
            Assert.False(T.IsDisposed)
            Assert.True(T.Visible)
        End Using
    End Sub

End Class

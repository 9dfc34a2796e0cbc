<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The tests drive the program's own table in-process through Person, which answers each dialog
''' from its timer; parallel runs are switched off for the assembly because every test shares the
''' one Table form and the one settings object.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsRegisterFirstThenTheTable()
        Using P As New Person()
            ' Starts at -1 so that, if the reminder's handler never runs, the check for 0 fails
            ' instead of passing.
            Dim CardsWhenReminded As Integer = -1
            ' Replaces the Continue handler that Person's constructor registers for this title,
            ' since Answer overwrites by title; it still clicks Continue after taking its count.
            P.Answer("Joker Spades - Unregistered Version", Sub(f)
                                                              ' Counts cards not yet disposed whose parent is the
                                                              ' table at the moment the reminder shows; 0 means
                                                              ' the reminder comes before any card is placed.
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
                ' Each card's whole bounds must fall inside x 250 to 450 and y 150 to 350, so the
                ' deck sits stacked in the middle of the table.
                Assert.True(New Rectangle(250, 150, 200, 200).Contains(New Rectangle(Cds(i).Location, Cds(i).Size)))
            Next
            ' Both arrays run South, West, North, East, so each label is compared with its own
            ' stored name.
            Assert.Equal({Person.Settings.Sname, Person.Settings.Wname, Person.Settings.Nname, Person.Settings.Ename},
                         {T.LblSname.Text, T.LblWname.Text, T.LblNname.Text, T.LblEname.Text})
            Assert.Equal(Person.Settings.Sname & " welcome to Joker Spades. Press F2 for new game or change options first if you wish.", T.StatusArea.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingTheWindowAsksAndNoKeepsItOpen()
        Using P As New Person()
            Dim T As Table = P.OpenTable()
            ' Registered before Close, because Close raises the Confirm box, which the timer must
            ' find already answerable; clicking No cancels the close.
            P.Answer("Confirm", Sub(f) Person.ClickButton(f, "No"))
            T.Close()
            Assert.Contains("Confirm", P.Seen)
            Assert.False(T.IsDisposed)
            Assert.True(T.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub OptionsNamesShowOnTheirLabelsAndAreKept()
        Using P As New Person()
            Dim T As Table = P.OpenTable()
            ' The four arrays are parallel: index i picks the menu item, the title of the dialog
            ' it opens, the label that shows the name, and the name to type.
            Dim Items = {T.EnterYourNameToolStripMenuItem, T.EnterWestNameToolStripMenuItem, T.EnterNorthNameToolStripMenuItem, T.EnterEastNameToolStripMenuItem}
            Dim Titles = {"Your Name", "West's Name", "North's Name", "East's Name"}
            Dim Labels = {T.LblSname, T.LblWname, T.LblNname, T.LblEname}
            Dim Names = {"Ann", "Bob", "Cy", "Di"}
            For i As Integer = 0 To 3
                ' Copied into a variable declared inside the loop, so each handler uses the name
                ' of its own pass.
                Dim Typed As String = Names(i)
                P.Answer(Titles(i), Sub(f)
                                        Person.Controls(Of TextBox)(f).Single().Text = Typed
                                        Person.ClickButton(f, "OK")
                                    End Sub)
                Items(i).PerformClick()
                Assert.Equal(Typed, Labels(i).Text)
            Next
            ' Saved: a fresh read of the stored settings has them.
            Person.Settings.Reload()
            Assert.Equal(Names, {Person.Settings.Sname, Person.Settings.Wname, Person.Settings.Nname, Person.Settings.Ename})
            ' The statistics text starts with the South name, which the loop has just set to Ann.
            P.Answer("Games won statistics", Sub(f)
                                                 Assert.StartsWith("Ann your team", CType(f, MessageForm).LblText.Text)
                                                 Person.ClickButton(f, "Right")
                                             End Sub)
            T.GamesWonToolStripMenuItem.PerformClick()
            ' Restores the defaults so the names typed here do not carry into later tests.
            Person.Settings.Reset()
        End Using
    End Sub

    <Fact>
    Public Sub OptionsYourNameAloneKeepsTheOtherNamesAtTheirDefaults()
        ' A new user: the settings file that Reset writes is removed, so every setting holds its
        ' default value.
        Person.Settings.Reset()
        ' Removes every folder, under any company folder in local application data, named with the
        ' test assembly's name and an underscore, together with all its contents.
        Dim Stored As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        For Each Company As String In IO.Directory.GetDirectories(Stored)
            For Each Folder As String In IO.Directory.GetDirectories(Company, GetType(StartTests).Assembly.GetName().Name & "_*")
                IO.Directory.Delete(Folder, True)
            Next
        Next
        ' Rereads after the delete so the in-memory settings hold only defaults before the table
        ' opens.
        Person.Settings.Reload()
        Using P As New Person()
            Dim T As Table = P.OpenTable()
            P.Answer("Your Name", Sub(f)
                                      Person.Controls(Of TextBox)(f).Single().Text = "Bea"
                                      Person.ClickButton(f, "OK")
                                  End Sub)
            T.EnterYourNameToolStripMenuItem.PerformClick()
            Person.Settings.Reload()
            ' Only the South name was typed; the other three must still read West, North and East.
            Assert.Equal({"Bea", "West", "North", "East"}, {Person.Settings.Sname, Person.Settings.Wname, Person.Settings.Nname, Person.Settings.Ename})
            Person.Settings.Reset()
        End Using
    End Sub

    <Fact>
    Public Sub HelpShowsTheRulesAndClosesBackToTheTable()
        Using P As New Person()
            Dim T As Table = P.OpenTable()
            P.Answer("Joker Spades Help", Sub(f)
                                              Dim Rules As TextBox = CType(f, Help1).TxtRules
                                              Assert.True(Rules.ReadOnly)
                                              ' The box must show the rules resource word for
                                              ' word, not merely text that mentions Double Nil.
                                              Assert.Equal(Joker_SpadesII.My.Resources.Spades, Rules.Text)
                                              Assert.Contains("Double Nil", Rules.Text)
                                              Person.ClickButton(f, "Close")
                                          End Sub)
            T.JokerSpadesHelpToolStripMenuItem.PerformClick()
            Assert.Contains("Joker Spades Help", P.Seen)
            Assert.True(T.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramsNameAndVersion()
        Dim Program As Reflection.Assembly = GetType(Table).Assembly
        ' Single throws unless the program's assembly carries exactly one product attribute.
        Dim Product As String = Program.GetCustomAttributes(GetType(Reflection.AssemblyProductAttribute), False).Cast(Of Reflection.AssemblyProductAttribute)().Single().Product
        Using P As New Person()
            Dim T As Table = P.OpenTable()
            P.Answer("About Joker Spades II", Sub(f)
                                                  Dim About As AboutBox1 = CType(f, AboutBox1)
                                                  Assert.Equal(Product, About.LabelProductName.Text)
                                                  ' The expected text is "Version " followed by the
                                                  ' full version of the table's own assembly.
                                                  Assert.Equal("Version " & Program.GetName().Version.ToString(), About.LabelVersion.Text)
                                                  Person.ClickButton(f, "OK")
                                              End Sub)
            T.AboutToolStripMenuItem.PerformClick()
            Assert.Contains("About Joker Spades II", P.Seen)
        End Using
    End Sub

End Class

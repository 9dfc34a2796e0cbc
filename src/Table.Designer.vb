Partial Class Table
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Table))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.PlayToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewGameToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.JokerSpadesHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnterYourNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnterWestNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnterNorthNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnterEastNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GameStatisticsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GamesWonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteStatisticsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegisterNowOnly12ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusArea = New System.Windows.Forms.RichTextBox()
        Me.LblYourScore = New System.Windows.Forms.Label()
        Me.LblTheirScore = New System.Windows.Forms.Label()
        Me.LblTheirTricksMade = New System.Windows.Forms.Label()
        Me.LblYourTrickMade = New System.Windows.Forms.Label()
        Me.LblPteamBid = New System.Windows.Forms.Label()
        Me.LblOppTeamBid = New System.Windows.Forms.Label()
        Me.BtnContinue = New System.Windows.Forms.Button()
        Me.LblDealerW = New System.Windows.Forms.Label()
        Me.LblTSEtricks = New System.Windows.Forms.Label()
        Me.LblDealerE = New System.Windows.Forms.Label()
        Me.LblTSEBid = New System.Windows.Forms.Label()
        Me.LblDealerS = New System.Windows.Forms.Label()
        Me.LblNtricks = New System.Windows.Forms.Label()
        Me.LblTSNBid = New System.Windows.Forms.Label()
        Me.LblTSWtricks = New System.Windows.Forms.Label()
        Me.LblDealerN = New System.Windows.Forms.Label()
        Me.LblTSWBid = New System.Windows.Forms.Label()
        Me.LblSTricks = New System.Windows.Forms.Label()
        Me.LblWname = New System.Windows.Forms.Label()
        Me.LblTSBid = New System.Windows.Forms.Label()
        Me.LblEname = New System.Windows.Forms.Label()
        Me.LblSname = New System.Windows.Forms.Label()
        Me.LblNname = New System.Windows.Forms.Label()
        Me.LblRoundNum = New System.Windows.Forms.Label()
        Me.LblYourHandScore = New System.Windows.Forms.Label()
        Me.LblTheirHandScore = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.LightBlue
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlayToolStripMenuItem1, Me.HelpToolStripMenuItem1, Me.OptionsToolStripMenuItem, Me.GameStatisticsToolStripMenuItem, Me.AboutToolStripMenuItem, Me.RegisterNowOnly12ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(684, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'PlayToolStripMenuItem1
        '
        Me.PlayToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewGameToolStripMenuItem1, Me.ExitToolStripMenuItem1})
        Me.PlayToolStripMenuItem1.Name = "PlayToolStripMenuItem1"
        Me.PlayToolStripMenuItem1.Size = New System.Drawing.Size(64, 20)
        Me.PlayToolStripMenuItem1.Text = "Play - F2"
        '
        'NewGameToolStripMenuItem1
        '
        Me.NewGameToolStripMenuItem1.Name = "NewGameToolStripMenuItem1"
        Me.NewGameToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.NewGameToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.NewGameToolStripMenuItem1.Text = "New Game"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.ExitToolStripMenuItem1.Text = "Exit"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JokerSpadesHelpToolStripMenuItem})
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(59, 20)
        Me.HelpToolStripMenuItem1.Text = "Help F1"
        '
        'JokerSpadesHelpToolStripMenuItem
        '
        Me.JokerSpadesHelpToolStripMenuItem.Name = "JokerSpadesHelpToolStripMenuItem"
        Me.JokerSpadesHelpToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.JokerSpadesHelpToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.JokerSpadesHelpToolStripMenuItem.Text = "JokerSpades Help"
        Me.JokerSpadesHelpToolStripMenuItem.ToolTipText = "F1"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnterYourNameToolStripMenuItem, Me.EnterWestNameToolStripMenuItem, Me.EnterNorthNameToolStripMenuItem, Me.EnterEastNameToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'EnterYourNameToolStripMenuItem
        '
        Me.EnterYourNameToolStripMenuItem.Name = "EnterYourNameToolStripMenuItem"
        Me.EnterYourNameToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.EnterYourNameToolStripMenuItem.Text = "Enter your name"
        '
        'EnterWestNameToolStripMenuItem
        '
        Me.EnterWestNameToolStripMenuItem.Name = "EnterWestNameToolStripMenuItem"
        Me.EnterWestNameToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.EnterWestNameToolStripMenuItem.Text = "Enter West Name"
        '
        'EnterNorthNameToolStripMenuItem
        '
        Me.EnterNorthNameToolStripMenuItem.Name = "EnterNorthNameToolStripMenuItem"
        Me.EnterNorthNameToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.EnterNorthNameToolStripMenuItem.Text = "Enter North Name"
        '
        'EnterEastNameToolStripMenuItem
        '
        Me.EnterEastNameToolStripMenuItem.Name = "EnterEastNameToolStripMenuItem"
        Me.EnterEastNameToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.EnterEastNameToolStripMenuItem.Text = "Enter East Name"
        '
        'GameStatisticsToolStripMenuItem
        '
        Me.GameStatisticsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GamesWonToolStripMenuItem, Me.DeleteStatisticsToolStripMenuItem})
        Me.GameStatisticsToolStripMenuItem.Name = "GameStatisticsToolStripMenuItem"
        Me.GameStatisticsToolStripMenuItem.Size = New System.Drawing.Size(99, 20)
        Me.GameStatisticsToolStripMenuItem.Text = "Game Statistics"
        '
        'GamesWonToolStripMenuItem
        '
        Me.GamesWonToolStripMenuItem.Name = "GamesWonToolStripMenuItem"
        Me.GamesWonToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.GamesWonToolStripMenuItem.Text = "Games Won"
        '
        'DeleteStatisticsToolStripMenuItem
        '
        Me.DeleteStatisticsToolStripMenuItem.Name = "DeleteStatisticsToolStripMenuItem"
        Me.DeleteStatisticsToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.DeleteStatisticsToolStripMenuItem.Text = "Delete Statistics"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'RegisterNowOnly12ToolStripMenuItem
        '
        Me.RegisterNowOnly12ToolStripMenuItem.Name = "RegisterNowOnly12ToolStripMenuItem"
        Me.RegisterNowOnly12ToolStripMenuItem.Size = New System.Drawing.Size(146, 20)
        Me.RegisterNowOnly12ToolStripMenuItem.Text = "Register Now - Only $12"
        '
        'StatusArea
        '
        Me.StatusArea.BackColor = System.Drawing.Color.YellowGreen
        Me.StatusArea.CausesValidation = False
        Me.StatusArea.DetectUrls = False
        Me.StatusArea.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.StatusArea.Location = New System.Drawing.Point(0, 498)
        Me.StatusArea.Name = "StatusArea"
        Me.StatusArea.ReadOnly = True
        Me.StatusArea.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.StatusArea.Size = New System.Drawing.Size(684, 61)
        Me.StatusArea.TabIndex = 205
        Me.StatusArea.Text = "General Information"
        '
        'LblYourScore
        '
        Me.LblYourScore.AutoSize = True
        Me.LblYourScore.BackColor = System.Drawing.Color.Gold
        Me.LblYourScore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblYourScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblYourScore.Location = New System.Drawing.Point(1, 216)
        Me.LblYourScore.Name = "LblYourScore"
        Me.LblYourScore.Size = New System.Drawing.Size(105, 20)
        Me.LblYourScore.TabIndex = 250
        Me.LblYourScore.Text = "Game Score"
        '
        'LblTheirScore
        '
        Me.LblTheirScore.AutoSize = True
        Me.LblTheirScore.BackColor = System.Drawing.Color.PaleTurquoise
        Me.LblTheirScore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTheirScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTheirScore.Location = New System.Drawing.Point(543, 216)
        Me.LblTheirScore.Name = "LblTheirScore"
        Me.LblTheirScore.Size = New System.Drawing.Size(105, 20)
        Me.LblTheirScore.TabIndex = 249
        Me.LblTheirScore.Text = "Game Score"
        '
        'LblTheirTricksMade
        '
        Me.LblTheirTricksMade.AutoSize = True
        Me.LblTheirTricksMade.BackColor = System.Drawing.Color.PaleTurquoise
        Me.LblTheirTricksMade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTheirTricksMade.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTheirTricksMade.Location = New System.Drawing.Point(543, 302)
        Me.LblTheirTricksMade.Name = "LblTheirTricksMade"
        Me.LblTheirTricksMade.Size = New System.Drawing.Size(104, 20)
        Me.LblTheirTricksMade.TabIndex = 248
        Me.LblTheirTricksMade.Text = "Team Tricks"
        '
        'LblYourTrickMade
        '
        Me.LblYourTrickMade.AutoSize = True
        Me.LblYourTrickMade.BackColor = System.Drawing.Color.Gold
        Me.LblYourTrickMade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblYourTrickMade.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblYourTrickMade.Location = New System.Drawing.Point(-1, 302)
        Me.LblYourTrickMade.Name = "LblYourTrickMade"
        Me.LblYourTrickMade.Size = New System.Drawing.Size(104, 20)
        Me.LblYourTrickMade.TabIndex = 247
        Me.LblYourTrickMade.Text = "Team Tricks"
        '
        'LblPteamBid
        '
        Me.LblPteamBid.AutoSize = True
        Me.LblPteamBid.BackColor = System.Drawing.Color.Gold
        Me.LblPteamBid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPteamBid.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPteamBid.Location = New System.Drawing.Point(0, 272)
        Me.LblPteamBid.Name = "LblPteamBid"
        Me.LblPteamBid.Size = New System.Drawing.Size(81, 20)
        Me.LblPteamBid.TabIndex = 245
        Me.LblPteamBid.Text = "Team Bid"
        '
        'LblOppTeamBid
        '
        Me.LblOppTeamBid.AutoSize = True
        Me.LblOppTeamBid.BackColor = System.Drawing.Color.PaleTurquoise
        Me.LblOppTeamBid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblOppTeamBid.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOppTeamBid.Location = New System.Drawing.Point(543, 272)
        Me.LblOppTeamBid.Name = "LblOppTeamBid"
        Me.LblOppTeamBid.Size = New System.Drawing.Size(81, 20)
        Me.LblOppTeamBid.TabIndex = 246
        Me.LblOppTeamBid.Text = "Team Bid"
        '
        'BtnContinue
        '
        Me.BtnContinue.BackColor = System.Drawing.Color.Orange
        Me.BtnContinue.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnContinue.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnContinue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnContinue.Location = New System.Drawing.Point(311, 364)
        Me.BtnContinue.Name = "BtnContinue"
        Me.BtnContinue.Size = New System.Drawing.Size(83, 35)
        Me.BtnContinue.TabIndex = 238
        Me.BtnContinue.Text = "Next Play"
        Me.BtnContinue.UseVisualStyleBackColor = False
        Me.BtnContinue.Visible = False
        '
        'LblDealerW
        '
        Me.LblDealerW.AutoSize = True
        Me.LblDealerW.BackColor = System.Drawing.Color.LawnGreen
        Me.LblDealerW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDealerW.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDealerW.Location = New System.Drawing.Point(159, 95)
        Me.LblDealerW.Name = "LblDealerW"
        Me.LblDealerW.Size = New System.Drawing.Size(75, 20)
        Me.LblDealerW.TabIndex = 237
        Me.LblDealerW.Text = "DEALER"
        Me.LblDealerW.Visible = False
        '
        'LblTSEtricks
        '
        Me.LblTSEtricks.AutoSize = True
        Me.LblTSEtricks.BackColor = System.Drawing.Color.PaleTurquoise
        Me.LblTSEtricks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTSEtricks.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTSEtricks.Location = New System.Drawing.Point(543, 163)
        Me.LblTSEtricks.Name = "LblTSEtricks"
        Me.LblTSEtricks.Size = New System.Drawing.Size(57, 20)
        Me.LblTSEtricks.TabIndex = 244
        Me.LblTSEtricks.Text = "Tricks"
        '
        'LblDealerE
        '
        Me.LblDealerE.AutoSize = True
        Me.LblDealerE.BackColor = System.Drawing.Color.LawnGreen
        Me.LblDealerE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDealerE.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDealerE.Location = New System.Drawing.Point(482, 95)
        Me.LblDealerE.Name = "LblDealerE"
        Me.LblDealerE.Size = New System.Drawing.Size(75, 20)
        Me.LblDealerE.TabIndex = 236
        Me.LblDealerE.Text = "DEALER"
        Me.LblDealerE.Visible = False
        '
        'LblTSEBid
        '
        Me.LblTSEBid.AutoSize = True
        Me.LblTSEBid.BackColor = System.Drawing.Color.PaleTurquoise
        Me.LblTSEBid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTSEBid.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTSEBid.Location = New System.Drawing.Point(543, 138)
        Me.LblTSEBid.Name = "LblTSEBid"
        Me.LblTSEBid.Size = New System.Drawing.Size(34, 20)
        Me.LblTSEBid.TabIndex = 243
        Me.LblTSEBid.Text = "Bid"
        Me.LblTSEBid.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblDealerS
        '
        Me.LblDealerS.AutoSize = True
        Me.LblDealerS.BackColor = System.Drawing.Color.LawnGreen
        Me.LblDealerS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDealerS.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDealerS.Location = New System.Drawing.Point(1, 399)
        Me.LblDealerS.Name = "LblDealerS"
        Me.LblDealerS.Size = New System.Drawing.Size(75, 20)
        Me.LblDealerS.TabIndex = 235
        Me.LblDealerS.Text = "DEALER"
        Me.LblDealerS.Visible = False
        '
        'LblNtricks
        '
        Me.LblNtricks.AutoSize = True
        Me.LblNtricks.BackColor = System.Drawing.Color.Gold
        Me.LblNtricks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNtricks.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNtricks.Location = New System.Drawing.Point(0, 47)
        Me.LblNtricks.Name = "LblNtricks"
        Me.LblNtricks.Size = New System.Drawing.Size(57, 20)
        Me.LblNtricks.TabIndex = 242
        Me.LblNtricks.Text = "Tricks"
        '
        'LblTSNBid
        '
        Me.LblTSNBid.AutoSize = True
        Me.LblTSNBid.BackColor = System.Drawing.Color.Gold
        Me.LblTSNBid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTSNBid.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTSNBid.Location = New System.Drawing.Point(0, 24)
        Me.LblTSNBid.Name = "LblTSNBid"
        Me.LblTSNBid.Size = New System.Drawing.Size(34, 20)
        Me.LblTSNBid.TabIndex = 241
        Me.LblTSNBid.Text = "Bid"
        '
        'LblTSWtricks
        '
        Me.LblTSWtricks.AutoSize = True
        Me.LblTSWtricks.BackColor = System.Drawing.Color.PaleTurquoise
        Me.LblTSWtricks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTSWtricks.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTSWtricks.Location = New System.Drawing.Point(1, 163)
        Me.LblTSWtricks.Name = "LblTSWtricks"
        Me.LblTSWtricks.Size = New System.Drawing.Size(57, 20)
        Me.LblTSWtricks.TabIndex = 240
        Me.LblTSWtricks.Text = "Tricks"
        '
        'LblDealerN
        '
        Me.LblDealerN.AutoSize = True
        Me.LblDealerN.BackColor = System.Drawing.Color.LawnGreen
        Me.LblDealerN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDealerN.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDealerN.Location = New System.Drawing.Point(110, 47)
        Me.LblDealerN.Name = "LblDealerN"
        Me.LblDealerN.Size = New System.Drawing.Size(75, 20)
        Me.LblDealerN.TabIndex = 234
        Me.LblDealerN.Text = "DEALER"
        Me.LblDealerN.Visible = False
        '
        'LblTSWBid
        '
        Me.LblTSWBid.AutoSize = True
        Me.LblTSWBid.BackColor = System.Drawing.Color.PaleTurquoise
        Me.LblTSWBid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTSWBid.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTSWBid.Location = New System.Drawing.Point(1, 138)
        Me.LblTSWBid.Name = "LblTSWBid"
        Me.LblTSWBid.Size = New System.Drawing.Size(34, 20)
        Me.LblTSWBid.TabIndex = 239
        Me.LblTSWBid.Text = "Bid"
        '
        'LblSTricks
        '
        Me.LblSTricks.AutoSize = True
        Me.LblSTricks.BackColor = System.Drawing.Color.Gold
        Me.LblSTricks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSTricks.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSTricks.Location = New System.Drawing.Point(0, 462)
        Me.LblSTricks.Name = "LblSTricks"
        Me.LblSTricks.Size = New System.Drawing.Size(57, 20)
        Me.LblSTricks.TabIndex = 233
        Me.LblSTricks.Text = "Tricks"
        '
        'LblWname
        '
        Me.LblWname.AutoSize = True
        Me.LblWname.BackColor = System.Drawing.Color.PaleTurquoise
        Me.LblWname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblWname.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWname.Location = New System.Drawing.Point(159, 118)
        Me.LblWname.Name = "LblWname"
        Me.LblWname.Size = New System.Drawing.Size(98, 20)
        Me.LblWname.TabIndex = 231
        Me.LblWname.Text = "West Name"
        '
        'LblTSBid
        '
        Me.LblTSBid.AutoSize = True
        Me.LblTSBid.BackColor = System.Drawing.Color.Gold
        Me.LblTSBid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTSBid.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTSBid.Location = New System.Drawing.Point(0, 441)
        Me.LblTSBid.Name = "LblTSBid"
        Me.LblTSBid.Size = New System.Drawing.Size(34, 20)
        Me.LblTSBid.TabIndex = 230
        Me.LblTSBid.Text = "Bid"
        '
        'LblEname
        '
        Me.LblEname.AutoSize = True
        Me.LblEname.BackColor = System.Drawing.Color.PaleTurquoise
        Me.LblEname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEname.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEname.Location = New System.Drawing.Point(464, 118)
        Me.LblEname.Name = "LblEname"
        Me.LblEname.Size = New System.Drawing.Size(93, 20)
        Me.LblEname.TabIndex = 229
        Me.LblEname.Text = "East Name"
        '
        'LblSname
        '
        Me.LblSname.AutoSize = True
        Me.LblSname.BackColor = System.Drawing.Color.Gold
        Me.LblSname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSname.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSname.Location = New System.Drawing.Point(0, 419)
        Me.LblSname.Name = "LblSname"
        Me.LblSname.Size = New System.Drawing.Size(103, 20)
        Me.LblSname.TabIndex = 232
        Me.LblSname.Text = "South Name"
        '
        'LblNname
        '
        Me.LblNname.AutoSize = True
        Me.LblNname.BackColor = System.Drawing.Color.Gold
        Me.LblNname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNname.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNname.Location = New System.Drawing.Point(110, 24)
        Me.LblNname.Name = "LblNname"
        Me.LblNname.Size = New System.Drawing.Size(101, 20)
        Me.LblNname.TabIndex = 228
        Me.LblNname.Text = "North Name"
        '
        'LblRoundNum
        '
        Me.LblRoundNum.AutoSize = True
        Me.LblRoundNum.BackColor = System.Drawing.Color.Black
        Me.LblRoundNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRoundNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRoundNum.ForeColor = System.Drawing.Color.White
        Me.LblRoundNum.Location = New System.Drawing.Point(501, 24)
        Me.LblRoundNum.Name = "LblRoundNum"
        Me.LblRoundNum.Size = New System.Drawing.Size(123, 20)
        Me.LblRoundNum.TabIndex = 252
        Me.LblRoundNum.Text = "Round Number"
        '
        'LblYourHandScore
        '
        Me.LblYourHandScore.AutoSize = True
        Me.LblYourHandScore.BackColor = System.Drawing.Color.Gold
        Me.LblYourHandScore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblYourHandScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblYourHandScore.Location = New System.Drawing.Point(1, 246)
        Me.LblYourHandScore.Name = "LblYourHandScore"
        Me.LblYourHandScore.Size = New System.Drawing.Size(99, 20)
        Me.LblYourHandScore.TabIndex = 253
        Me.LblYourHandScore.Text = "Hand Score"
        '
        'LblTheirHandScore
        '
        Me.LblTheirHandScore.AutoSize = True
        Me.LblTheirHandScore.BackColor = System.Drawing.Color.PaleTurquoise
        Me.LblTheirHandScore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTheirHandScore.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTheirHandScore.Location = New System.Drawing.Point(542, 246)
        Me.LblTheirHandScore.Name = "LblTheirHandScore"
        Me.LblTheirHandScore.Size = New System.Drawing.Size(99, 20)
        Me.LblTheirHandScore.TabIndex = 254
        Me.LblTheirHandScore.Text = "Hand Score"
        '
        'Table
        '
        Me.AcceptButton = Me.BtnContinue
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 561)
        Me.Controls.Add(Me.LblTheirHandScore)
        Me.Controls.Add(Me.LblYourHandScore)
        Me.Controls.Add(Me.LblRoundNum)
        Me.Controls.Add(Me.LblYourScore)
        Me.Controls.Add(Me.LblTheirScore)
        Me.Controls.Add(Me.LblTheirTricksMade)
        Me.Controls.Add(Me.LblYourTrickMade)
        Me.Controls.Add(Me.LblPteamBid)
        Me.Controls.Add(Me.LblOppTeamBid)
        Me.Controls.Add(Me.BtnContinue)
        Me.Controls.Add(Me.LblDealerW)
        Me.Controls.Add(Me.LblTSEtricks)
        Me.Controls.Add(Me.LblDealerE)
        Me.Controls.Add(Me.LblTSEBid)
        Me.Controls.Add(Me.LblDealerS)
        Me.Controls.Add(Me.LblNtricks)
        Me.Controls.Add(Me.LblTSNBid)
        Me.Controls.Add(Me.LblTSWtricks)
        Me.Controls.Add(Me.LblDealerN)
        Me.Controls.Add(Me.LblTSWBid)
        Me.Controls.Add(Me.LblSTricks)
        Me.Controls.Add(Me.LblWname)
        Me.Controls.Add(Me.LblTSBid)
        Me.Controls.Add(Me.LblEname)
        Me.Controls.Add(Me.LblSname)
        Me.Controls.Add(Me.LblNname)
        Me.Controls.Add(Me.StatusArea)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Table"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Joker Spades"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

' Defines a Windows Forms window whose fields hold its menu items, a rich-text status area, a
' continue button, and labels for names, bids, tricks, scores, round number and dealer markers at
' four seats. The constructor calls InitializeComponent, and Dispose releases the components
' container before passing control to the base form. Four private fields at the end keep bidding,
' trick-count and turn state for each form instance. They start at their default values, False and
' 0.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Table
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calls InitializeComponent as its only step, so each new Table has its controls set up before
    ''' the caller gets the form.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes MyBase.Dispose run even if disposing the container throws, so the
        ' form's own resources are still released.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects must not be touched. The components field is Nothing when no container was
            ' ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls. Assigning a different object to
    ''' one of these fields moves its handlers to the new object.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents PlayToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewGameToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JokerSpadesHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusArea As System.Windows.Forms.RichTextBox
    Friend WithEvents LblYourScore As System.Windows.Forms.Label
    Friend WithEvents LblTheirScore As System.Windows.Forms.Label
    Friend WithEvents LblTheirTricksMade As System.Windows.Forms.Label
    Friend WithEvents LblYourTrickMade As System.Windows.Forms.Label
    Friend WithEvents LblPteamBid As System.Windows.Forms.Label
    Friend WithEvents LblOppTeamBid As System.Windows.Forms.Label
    Friend WithEvents BtnContinue As System.Windows.Forms.Button
    ''' <summary>
    ''' There is a dealer label for each seat letter (W, E, S and N) alongside the per-seat name,
    ''' bid and trick labels, so seat-specific code picks the matching set.
    ''' </summary>
    Friend WithEvents LblDealerW As System.Windows.Forms.Label
    Friend WithEvents LblTSEtricks As System.Windows.Forms.Label
    Friend WithEvents LblDealerE As System.Windows.Forms.Label
    Friend WithEvents LblTSEBid As System.Windows.Forms.Label
    Friend WithEvents LblDealerS As System.Windows.Forms.Label
    Friend WithEvents LblNtricks As System.Windows.Forms.Label
    Friend WithEvents LblTSNBid As System.Windows.Forms.Label
    Friend WithEvents LblTSWtricks As System.Windows.Forms.Label
    Friend WithEvents LblDealerN As System.Windows.Forms.Label
    Friend WithEvents LblTSWBid As System.Windows.Forms.Label
    Friend WithEvents LblSTricks As System.Windows.Forms.Label
    Friend WithEvents LblWname As System.Windows.Forms.Label
    Friend WithEvents LblTSBid As System.Windows.Forms.Label
    Friend WithEvents LblEname As System.Windows.Forms.Label
    Friend WithEvents LblSname As System.Windows.Forms.Label
    Friend WithEvents LblNname As System.Windows.Forms.Label
    Friend WithEvents LblRoundNum As System.Windows.Forms.Label
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnterYourNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnterWestNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnterNorthNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnterEastNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegisterNowOnly12ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GameStatisticsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GamesWonToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteStatisticsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LblYourHandScore As System.Windows.Forms.Label
    Friend WithEvents LblTheirHandScore As System.Windows.Forms.Label

    ''' <summary>
    ''' These four fields belong to each form instance and start as False or 0 on every new Table.
    ''' Nothing shown here resets them, so reusing the same form for another game needs them set
    ''' explicitly.
    ''' </summary>
    Private BiddingOver As Boolean
    Private NumTricksPlayed As Integer
    Private PlayersTurn As Boolean
    Private PlayerHasPlayed As Boolean
End Class

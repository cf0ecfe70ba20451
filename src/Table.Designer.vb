<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Table
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents PlayF2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewGameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpF1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BidEuchreHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GameStatisticsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewGamesOneAndLostToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EraseGameStatisticsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusArea As System.Windows.Forms.RichTextBox
    Friend WithEvents LblTargetScoreII As System.Windows.Forms.Label
    Friend WithEvents LblRndNumber As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LblTrumps As System.Windows.Forms.Label
    Friend WithEvents lblWname As System.Windows.Forms.Label
    Friend WithEvents LblWTricks As System.Windows.Forms.Label
    Friend WithEvents LblWBid As System.Windows.Forms.Label
    Friend WithEvents LblName As System.Windows.Forms.Label
    Friend WithEvents LblNTricks As System.Windows.Forms.Label
    Friend WithEvents LblBidN As System.Windows.Forms.Label
    Friend WithEvents LblEName As System.Windows.Forms.Label
    Friend WithEvents LblETricks As System.Windows.Forms.Label
    Friend WithEvents LblBidE As System.Windows.Forms.Label
    Friend WithEvents LblSname As System.Windows.Forms.Label
    Friend WithEvents LblPTricks As System.Windows.Forms.Label
    Friend WithEvents LblPBid As System.Windows.Forms.Label
    Friend WithEvents EnterYourNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnterPartnerNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnterWestNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnterEastNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeTargetScoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblTargetScore As System.Windows.Forms.Label
    Friend WithEvents LblWTeamScore As System.Windows.Forms.Label
    Friend WithEvents LblWTeamTricks As System.Windows.Forms.Label
    Friend WithEvents LblWteamBid As System.Windows.Forms.Label
    Friend WithEvents LblTheirTeam As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LblYourTeamScore As System.Windows.Forms.Label
    Friend WithEvents LblYourTeamTricks As System.Windows.Forms.Label
    Friend WithEvents LblPTeamBid As System.Windows.Forms.Label
    Friend WithEvents LblYourTeam As System.Windows.Forms.Label
    Friend WithEvents CmdNextTrick As System.Windows.Forms.Button
    Friend WithEvents BidBox As System.Windows.Forms.GroupBox
    Friend WithEvents GBoxTricks As System.Windows.Forms.GroupBox
    Friend WithEvents RBTricks7 As System.Windows.Forms.RadioButton
    Friend WithEvents RBTricks8 As System.Windows.Forms.RadioButton
    Friend WithEvents RBTricks9 As System.Windows.Forms.RadioButton
    Friend WithEvents RBTricks10 As System.Windows.Forms.RadioButton
    Friend WithEvents RBTricks11 As System.Windows.Forms.RadioButton
    Friend WithEvents RBTricks12 As System.Windows.Forms.RadioButton
    Friend WithEvents RBTricks6 As System.Windows.Forms.RadioButton
    Friend WithEvents RBTricks5 As System.Windows.Forms.RadioButton
    Friend WithEvents RBTricks4 As System.Windows.Forms.RadioButton
    Friend WithEvents RBTricks3 As System.Windows.Forms.RadioButton
    Friend WithEvents RBTricks2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBTricks1 As System.Windows.Forms.RadioButton
    Friend WithEvents BtnMakeBid As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RBNoTrumps As System.Windows.Forms.RadioButton
    Friend WithEvents RBHearts As System.Windows.Forms.RadioButton
    Friend WithEvents RBSpades As System.Windows.Forms.RadioButton
    Friend WithEvents RBClubs As System.Windows.Forms.RadioButton
    Friend WithEvents RBDiamonds As System.Windows.Forms.RadioButton
    Friend WithEvents RBIpass As System.Windows.Forms.RadioButton

End Class

Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents easYGen1600New_Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents easYgen800New_Tool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents easYgen1800New_Tool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents easYgen600New_Tool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents easYgen1600New_Tool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents easYGen600New_Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TCB_Baudrate As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents easYGen400New_Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents easYGen1400New_Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents easYgen400New_Tool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents easYgen1400New_Tool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TORDARELNew_Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TORDARELNew_Tool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TLSRS485 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TslGSM As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents easYGen1700New_Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents easYgen1700New_Tool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EasYgenX700ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents easYgen1700MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents easYgen700MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents easYGen700New_Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents easYgen700New_Tool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EasYlite200New_Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EasYlite200New_Tool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem

End Class

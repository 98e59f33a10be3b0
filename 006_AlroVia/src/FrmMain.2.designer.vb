Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents 打印PToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系统工具TToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 语言ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 简体中文ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 英文EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM92XXToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9210MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9220MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents easYgenX800ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9310MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9320MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM94XXToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9410MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9420MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM95XXToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9510MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9520MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM96XXToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9610MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9620MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IpAddr1 As IpAddr
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents 繁体中文ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 繁体中文ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9560MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9580MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents easYgen800MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents easYgen1800MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9120MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 打开dat文件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9530ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM9540ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents 配置转换ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM6100UToHGM6100NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM6110NNCCANToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM6120NNCCANToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM410NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGM420NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TmrAlarm As System.Windows.Forms.Timer
    Friend WithEvents easYGen800New_Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents easYGen1800New_Menu As System.Windows.Forms.ToolStripMenuItem

End Class

Partial Class tangoetcForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents 貼付有無MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン４MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン５MenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents 設定一覧MenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents メール要領MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator


    Friend WithEvents フォルダ確認ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents フォルダ確認１ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents フォルダ確認２ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents フォルダ確認３ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン毎MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン毎１MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン毎２MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 免責ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents シーン大きさ複写MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン１複写MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン２複写MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン３複写MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン４複写MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン５複写MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
End Class

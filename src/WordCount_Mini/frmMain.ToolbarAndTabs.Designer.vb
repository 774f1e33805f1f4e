Namespace WordCount_Mini
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Private WithEvents chkFootNote As System.Windows.Forms.CheckBox
    Private WithEvents chkCharSpaces As System.Windows.Forms.CheckBox
    Private WithEvents chkEndNote As System.Windows.Forms.CheckBox
    Private WithEvents chkComment As System.Windows.Forms.CheckBox
    Friend WithEvents tabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents tabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents tlsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdAddFiles As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdAddFolder As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdRemoveSelected As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdRemoveAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdStartCounting As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSetting As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdSaveReport As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents statusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents toolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents checkBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents groupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAllowResizing As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllSorting As System.Windows.Forms.CheckBox
    Friend WithEvents chkAuto As System.Windows.Forms.CheckBox
    Private WithEvents checkBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents groupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents groupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents imageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnExportStats As System.Windows.Forms.Button
    Friend WithEvents txtTemp As System.Windows.Forms.RichTextBox
    Friend WithEvents label7 As System.Windows.Forms.Label
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents grpStats As System.Windows.Forms.GroupBox
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents panelReport As System.Windows.Forms.Panel
    Friend WithEvents panel19 As System.Windows.Forms.Panel
    Friend WithEvents panel20 As System.Windows.Forms.Panel
    Friend WithEvents panel21 As System.Windows.Forms.Panel
    Friend WithEvents panel22 As System.Windows.Forms.Panel
    Friend WithEvents optDocReport As System.Windows.Forms.RadioButton
    Friend WithEvents panel23 As System.Windows.Forms.Panel
    Friend WithEvents btnCancelReport As System.Windows.Forms.Button
    Friend WithEvents btnOpenReport As System.Windows.Forms.Button
    Friend WithEvents panel24 As System.Windows.Forms.Panel
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents optXlReport As System.Windows.Forms.RadioButton
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabAllFile As System.Windows.Forms.TabPage
    Friend WithEvents tabWordFiles As System.Windows.Forms.TabPage

End Class
End Namespace

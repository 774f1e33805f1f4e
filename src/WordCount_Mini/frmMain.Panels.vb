Namespace WordCount_Mini
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every control field here is declared WithEvents, so any method with a Handles clause naming
    ''' the field is attached automatically, and assigning a different control to the field moves
    ''' those handlers to the new control.
    ''' </summary>
    Friend WithEvents pb1 As ProgressBar
    Friend WithEvents label16 As Label
    Friend WithEvents panel10 As Panel
    Friend WithEvents lblStatusPro As Label
    Friend WithEvents cmdStop As Button
    Friend WithEvents panel68 As Panel
    Friend WithEvents panel69 As Panel
    Friend WithEvents panel70 As Panel
    Friend WithEvents panel71 As Panel
    Friend WithEvents lblProcessStatus As Label
    Friend WithEvents panel73 As Panel
    Friend WithEvents panelSearchDir As Panel
    ''' <summary>
    ''' The file-type checkboxes are Private, unlike the Friend panels and buttons, so other types
    ''' in the assembly cannot read or set them directly and must go through frmMain.
    ''' </summary>
    Private WithEvents chkExcelFiles As CheckBox
    Private WithEvents chkWordFiles As CheckBox
    Friend WithEvents panel75 As Panel
    Friend WithEvents panel76 As Panel
    Friend WithEvents panel77 As Panel
    Friend WithEvents panel78 As Panel
    Friend WithEvents panel79 As Panel
    Friend WithEvents panel80 As Panel
    Friend WithEvents btnCancelSer As Button
    Friend WithEvents btnLoadFiles As Button
    Friend WithEvents panel81 As Panel
    Friend WithEvents label63 As Label
    Friend WithEvents label64 As Label
    Friend WithEvents lblSelectedDir As Label
    Private WithEvents chkAllFilesSerOn As CheckBox
    Private WithEvents chkPowerpointFiles As CheckBox
    Private WithEvents chkTextFiles As CheckBox
    Friend WithEvents panel82 As Panel
    ''' <summary>
    ''' Radio buttons exclude each other only when they share the same parent container, so
    ''' optNativeDirectory and optAllDirectories must stay in one container for selecting one to
    ''' clear the other.
    ''' </summary>
    Friend WithEvents optNativeDirectory As RadioButton
    Friend WithEvents optAllDirectories As RadioButton
    Friend WithEvents btnChangeFolder As Button
    Friend WithEvents gbxLoadOptions As GroupBox
    ''' <summary>
    ''' chkLoadOnly is Private while cmbLoadOnly on the next line is Friend, so other types in the
    ''' assembly can reach the combo box but not this checkbox.
    ''' </summary>
    Private WithEvents chkLoadOnly As CheckBox
    Friend WithEvents cmbLoadOnly As ComboBox
    Private WithEvents chkPublisherFiles As CheckBox
    Private WithEvents chkPDFFiles As CheckBox
    Friend WithEvents panelStats As Panel
    Private WithEvents chkActiveListStats As CheckBox
    Private WithEvents chkAllFilesStats As CheckBox
    Friend WithEvents panel4 As Panel
    Friend WithEvents panel8 As Panel
    Friend WithEvents panel7 As Panel
    Friend WithEvents panel6 As Panel
    Friend WithEvents panel2 As Panel
    ''' <summary>
    ''' optWordStats, optBrowserStats and optNotepadStats are declared apart, but the same
    ''' shared-parent rule decides whether they exclude one another.
    ''' </summary>
    Friend WithEvents optWordStats As RadioButton
    Friend WithEvents panel3 As Panel
    Friend WithEvents btnCancelStats As Button
    Friend WithEvents btnOpenStats As Button
    Friend WithEvents panel5 As Panel
    Friend WithEvents label18 As Label
    Friend WithEvents optBrowserStats As RadioButton
    ''' <summary>
    ''' Changing any of these fields from Friend to Private would break any code elsewhere in the
    ''' assembly that reads it.
    ''' </summary>
    Friend WithEvents optNotepadStats As RadioButton
End Class
End Namespace

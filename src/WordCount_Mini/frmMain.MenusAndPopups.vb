' Declares, as one part of the partial form class frmMain, the form's panels, layout tables,
' buttons, labels, radio and check options, and menu-strip items as Friend WithEvents fields. Each
' field holds Nothing until a control is assigned to it. Because the fields are WithEvents, any
' method of frmMain with a Handles clause naming one of them is attached to whatever instance the
' field currently holds, and assigning a new control moves that wiring automatically.
Namespace WordCount_Mini
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " DesignerControls "

    ''' <summary>
    ''' Handles clauses bind to these field names at compile time, so renaming or removing a field
    ''' breaks every handler that names it.
    ''' </summary>
    Friend WithEvents HeaderPanel2 As System.Windows.Forms.Panel
    Friend WithEvents FooterPanel As System.Windows.Forms.Panel
    Friend WithEvents SidePanel As System.Windows.Forms.Panel
    Friend WithEvents ToolbarPanel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' These two fields use App.Licensing.IntegerTextBox rather than a standard TextBox, so code
    ''' reading them depends on that type's members.
    ''' </summary>
    Friend WithEvents txtDiscountStats As App.Licensing.IntegerTextBox
    Friend WithEvents txtTaxStats As App.Licensing.IntegerTextBox
    Friend WithEvents lblDiscountStats As System.Windows.Forms.Label
    Friend WithEvents lblTaxStats As System.Windows.Forms.Label
    Friend WithEvents ResultPanel As System.Windows.Forms.Panel
    Friend WithEvents MainLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CountLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DetailPanel As System.Windows.Forms.Panel
    Friend WithEvents chkFolderOptions As System.Windows.Forms.CheckBox
    Friend WithEvents OptionsLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ButtonLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnCleanList As System.Windows.Forms.Button
    Friend WithEvents StatsLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TotalsLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TotalsPanel As System.Windows.Forms.Panel
    Friend WithEvents CountsPanel As System.Windows.Forms.Panel
    Friend WithEvents panelCleanList As System.Windows.Forms.Panel
    Friend WithEvents LinesPanel As System.Windows.Forms.Panel
    Friend WithEvents CharsPanel As System.Windows.Forms.Panel
    Friend WithEvents FrequencyPanel As System.Windows.Forms.Panel
    Friend WithEvents ListPanel As System.Windows.Forms.Panel
    Friend WithEvents ExportPanel As System.Windows.Forms.Panel
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents btnCancelCleanList As System.Windows.Forms.Button
    Friend WithEvents FilePanel As System.Windows.Forms.Panel
    Friend WithEvents FileLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' WinForms lets only one RadioButton be checked at a time among those sharing a parent
    ''' container, so these two behave as a single choice only if placed together.
    ''' </summary>
    Friend WithEvents optRemoveUncounted As System.Windows.Forms.RadioButton
    Friend WithEvents optRemoveZeroAmount As System.Windows.Forms.RadioButton
    Friend WithEvents FileSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenToolButton As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Field order here has no effect on which menu holds an item or on display order, since a
    ''' MenuStrip builds its menus from its items collections.
    ''' </summary>
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddFilesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportStatsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CleanListMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveSelectedMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CountMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChartMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HomePageMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' HelpMenu being declared after HomePageMenuItem and its separator does not place them after
    ''' it on screen.
    ''' </summary>
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem

#End Region ' // DesignerControls

End Class
End Namespace

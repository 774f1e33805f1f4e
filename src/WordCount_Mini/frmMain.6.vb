Namespace WordCount_Mini
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " DesignerControls "

    ''' <summary>
    ''' WithEvents lets methods attach to these fields with Handles clauses. Assigning a different
    ''' control to a field moves those handlers to the new control, and setting a field to Nothing
    ''' detaches them. Friend lets any code in this assembly reach each control, so renaming or
    ''' removing one can break code outside this form.
    ''' </summary>
    Friend WithEvents HeaderPanel2 As System.Windows.Forms.Panel
    Friend WithEvents FooterPanel As System.Windows.Forms.Panel
    Friend WithEvents SidePanel As System.Windows.Forms.Panel
    Friend WithEvents ToolbarPanel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' These inputs are typed as App.Licensing.IntegerTextBox, not TextBox. Swapping either for a
    ''' stock TextBox changes which members and events are reachable through the field.
    ''' </summary>
    Friend WithEvents FirstInput As App.Licensing.IntegerTextBox
    Friend WithEvents SecondInput As App.Licensing.IntegerTextBox
    Friend WithEvents FirstLabel As System.Windows.Forms.Label
    Friend WithEvents SecondLabel As System.Windows.Forms.Label
    Friend WithEvents ResultPanel As System.Windows.Forms.Panel
    Friend WithEvents MainLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CountLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DetailPanel As System.Windows.Forms.Panel
    Friend WithEvents CaseSensitiveBox As System.Windows.Forms.CheckBox
    Friend WithEvents OptionsLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ButtonLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OpenButton As System.Windows.Forms.Button
    Friend WithEvents StatsLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TotalsLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TotalsPanel As System.Windows.Forms.Panel
    Friend WithEvents CountsPanel As System.Windows.Forms.Panel
    Friend WithEvents WordsPanel As System.Windows.Forms.Panel
    Friend WithEvents LinesPanel As System.Windows.Forms.Panel
    Friend WithEvents CharsPanel As System.Windows.Forms.Panel
    Friend WithEvents FrequencyPanel As System.Windows.Forms.Panel
    Friend WithEvents ListPanel As System.Windows.Forms.Panel
    Friend WithEvents ExportPanel As System.Windows.Forms.Panel
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents FilePanel As System.Windows.Forms.Panel
    Friend WithEvents FileLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' If these two share a parent container and AutoCheck stays on, checking one unchecks the
    ''' other.
    ''' </summary>
    Friend WithEvents WordsRadio As System.Windows.Forms.RadioButton
    Friend WithEvents LinesRadio As System.Windows.Forms.RadioButton
    Friend WithEvents FileSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CountMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChartMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem

#End Region ' // DesignerControls

End Class
End Namespace

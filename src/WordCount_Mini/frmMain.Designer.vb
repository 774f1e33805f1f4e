Namespace WordCount_Mini
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents WordHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents CountHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents PercentHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents LengthHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents RankHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents FrequencyHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents ShareHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusText As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ExportSplitButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents FileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ElapsedLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ResultsList As System.Windows.Forms.ListView
    Friend WithEvents LanguageBox As System.Windows.Forms.ComboBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents FilterBox As System.Windows.Forms.ComboBox
    Friend WithEvents FilterLabel As System.Windows.Forms.Label
    Friend WithEvents SortBox As System.Windows.Forms.ComboBox
    Friend WithEvents SortLabel As System.Windows.Forms.Label
    Friend WithEvents TotalLabel As System.Windows.Forms.Label
    Friend WithEvents UniqueLabel As System.Windows.Forms.Label
    Friend WithEvents LongestLabel As System.Windows.Forms.Label
    Friend WithEvents AverageLabel As System.Windows.Forms.Label
    Friend WithEvents WordsLabel As System.Windows.Forms.Label
    Friend WithEvents LinesLabel As System.Windows.Forms.Label
    Friend WithEvents CharsLabel As System.Windows.Forms.Label
    Friend WithEvents ModeBox As System.Windows.Forms.ComboBox
    Private WithEvents IgnoreCaseCheck As System.Windows.Forms.CheckBox
    Private WithEvents IgnorePunctuationCheck As System.Windows.Forms.CheckBox
    Private WithEvents IncludeNumbersCheck As System.Windows.Forms.CheckBox
    Friend WithEvents StartButton As System.Windows.Forms.Button
    Private WithEvents RecursiveCheck As System.Windows.Forms.CheckBox
    Friend WithEvents OccurrenceHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents FolderLabel As System.Windows.Forms.Label
    Friend WithEvents ResultsPanel As System.Windows.Forms.Panel
    Friend WithEvents PathLabel As System.Windows.Forms.Label
    Friend WithEvents DurationLabel As System.Windows.Forms.Label
    Friend WithEvents FileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ProgressLabel As System.Windows.Forms.Label
    Friend WithEvents SizeLabel As System.Windows.Forms.Label
    Friend WithEvents EncodingLabel As System.Windows.Forms.Label
    Friend WithEvents LineCountLabel As System.Windows.Forms.Label
    Friend WithEvents ErrorLabel As System.Windows.Forms.Label
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents OptionsPanel As System.Windows.Forms.Panel
    Friend WithEvents ToolbarPanel As System.Windows.Forms.Panel
    Friend WithEvents FooterPanel2 As System.Windows.Forms.Panel
    Friend WithEvents HeaderPanel As System.Windows.Forms.Panel
    Friend WithEvents SidebarPanel As System.Windows.Forms.Panel
    Friend WithEvents FolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents TotalHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChartPanel As System.Windows.Forms.Panel
    Friend WithEvents ResultLabel As System.Windows.Forms.Label
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Private WithEvents SkipStopWordsCheck As System.Windows.Forms.CheckBox
    Private WithEvents CaseFoldCheck As System.Windows.Forms.CheckBox
    Private WithEvents TrimCheck As System.Windows.Forms.CheckBox
    Private WithEvents AutoScrollCheck As System.Windows.Forms.CheckBox

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
    End Sub

End Class
End Namespace

Namespace WordCount_Mini
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents FileNameHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents PathHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents WordsHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents LinesHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents PagesHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents CharsHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusText As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ExportSplitButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents AddFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ElapsedLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ResultsList As System.Windows.Forms.ListView
    Friend WithEvents cmbRateUnit As System.Windows.Forms.ComboBox
    Friend WithEvents RateLabel As System.Windows.Forms.Label
    Friend WithEvents cmbLineUnit As System.Windows.Forms.ComboBox
    Friend WithEvents LineUnitLabel As System.Windows.Forms.Label
    Friend WithEvents cmbPageUnit As System.Windows.Forms.ComboBox
    Friend WithEvents PageUnitLabel As System.Windows.Forms.Label
    Friend WithEvents WordsCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents LinesCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents PagesCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents CharsCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents CharsSpCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents AmountCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents FilesCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Private WithEvents IgnoreCaseCheck As System.Windows.Forms.CheckBox
    Private WithEvents IgnorePunctuationCheck As System.Windows.Forms.CheckBox
    Private WithEvents IncludeNumbersCheck As System.Windows.Forms.CheckBox
    Friend WithEvents BackButton As System.Windows.Forms.Button
    Private WithEvents RecursiveCheck As System.Windows.Forms.CheckBox
    Friend WithEvents AmountHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents FolderLabel As System.Windows.Forms.Label
    Friend WithEvents ResultsPanel As System.Windows.Forms.Panel
    Friend WithEvents PathLabel As System.Windows.Forms.Label
    Friend WithEvents DurationLabel As System.Windows.Forms.Label
    Friend WithEvents FileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents lblPages As System.Windows.Forms.Label
    Friend WithEvents lblLines As System.Windows.Forms.Label
    Friend WithEvents lblChars As System.Windows.Forms.Label
    Friend WithEvents lblWords As System.Windows.Forms.Label
    Friend WithEvents lblFiles As System.Windows.Forms.Label
    Friend WithEvents OptionsPanel As System.Windows.Forms.Panel
    Friend WithEvents ToolbarPanel As System.Windows.Forms.Panel
    Friend WithEvents FooterPanel2 As System.Windows.Forms.Panel
    Friend WithEvents HeaderPanel As System.Windows.Forms.Panel
    Friend WithEvents SidebarPanel As System.Windows.Forms.Panel
    Friend WithEvents FolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents CharsSpHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChartPanel As System.Windows.Forms.Panel
    Friend WithEvents lblCharsSp As System.Windows.Forms.Label
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Private WithEvents chkExcelShapes As System.Windows.Forms.CheckBox
    Private WithEvents CaseFoldCheck As System.Windows.Forms.CheckBox
    Private WithEvents TrimCheck As System.Windows.Forms.CheckBox
    Private WithEvents AutoScrollCheck As System.Windows.Forms.CheckBox

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddFilesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddFolderMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileMenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportReportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportStatsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CountMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.RemoveSelectedMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CleanListMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.HomePageMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlsMain = New System.Windows.Forms.ToolStrip()
        Me.cmdAddFiles = New System.Windows.Forms.ToolStripButton()
        Me.cmdAddFolder = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdStartCounting = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdRemoveSelected = New System.Windows.Forms.ToolStripButton()
        Me.cmdRemoveAll = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdSaveReport = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdSetting = New System.Windows.Forms.ToolStripButton()
        Me.cmdHelp = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenToolButton = New System.Windows.Forms.ToolStripButton()
        Me.statusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ExportSplitButton = New System.Windows.Forms.ToolStripSplitButton()
        Me.tblMain = New System.Windows.Forms.TableLayoutPanel()
        Me.tabControl1 = New System.Windows.Forms.TabControl()
        Me.tabPage1 = New System.Windows.Forms.TabPage()
        Me.tabPage2 = New System.Windows.Forms.TabPage()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabAllFile = New System.Windows.Forms.TabPage()
        Me.ResultsList = New System.Windows.Forms.ListView()
        Me.FileNameHeader = New System.Windows.Forms.ColumnHeader()
        Me.PathHeader = New System.Windows.Forms.ColumnHeader()
        Me.WordsHeader = New System.Windows.Forms.ColumnHeader()
        Me.LinesHeader = New System.Windows.Forms.ColumnHeader()
        Me.StatusHeader = New System.Windows.Forms.ColumnHeader()
        Me.PagesHeader = New System.Windows.Forms.ColumnHeader()
        Me.CharsHeader = New System.Windows.Forms.ColumnHeader()
        Me.AmountHeader = New System.Windows.Forms.ColumnHeader()
        Me.CharsSpHeader = New System.Windows.Forms.ColumnHeader()
        Me.tabWordFiles = New System.Windows.Forms.TabPage()
        Me.lstWordFiles = New System.Windows.Forms.ListView()
        Me.columnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.tabExcelFiles = New System.Windows.Forms.TabPage()
        Me.lstExcelFiles = New System.Windows.Forms.ListView()
        Me.columnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader17 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader18 = New System.Windows.Forms.ColumnHeader()
        Me.tabPowerPointFiles = New System.Windows.Forms.TabPage()
        Me.lstPowerPointFiles = New System.Windows.Forms.ListView()
        Me.columnHeader19 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader20 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader21 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader22 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader23 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader24 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader25 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader26 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader27 = New System.Windows.Forms.ColumnHeader()
        Me.tabPublisher = New System.Windows.Forms.TabPage()
        Me.lstPublisherFiles = New System.Windows.Forms.ListView()
        Me.columnHeader46 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader47 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader48 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader49 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader50 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader51 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader52 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader53 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader54 = New System.Windows.Forms.ColumnHeader()
        Me.tabPDFFiles = New System.Windows.Forms.TabPage()
        Me.lstPDFFiles = New System.Windows.Forms.ListView()
        Me.columnHeader37 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader38 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader39 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader40 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader41 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader42 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader43 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader44 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader45 = New System.Windows.Forms.ColumnHeader()
        Me.tabOtherFiles = New System.Windows.Forms.TabPage()
        Me.lstOtherFiles = New System.Windows.Forms.ListView()
        Me.columnHeader28 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader29 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader30 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader31 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader32 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader33 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader34 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader35 = New System.Windows.Forms.ColumnHeader()
        Me.columnHeader36 = New System.Windows.Forms.ColumnHeader()
        Me.SidePanel = New System.Windows.Forms.Panel()
        Me.grpStats = New System.Windows.Forms.GroupBox()
        Me.WordsCaptionLabel = New System.Windows.Forms.Label()
        Me.lblWords = New System.Windows.Forms.Label()
        Me.LinesCaptionLabel = New System.Windows.Forms.Label()
        Me.lblLines = New System.Windows.Forms.Label()
        Me.PagesCaptionLabel = New System.Windows.Forms.Label()
        Me.lblPages = New System.Windows.Forms.Label()
        Me.CharsCaptionLabel = New System.Windows.Forms.Label()
        Me.lblChars = New System.Windows.Forms.Label()
        Me.CharsSpCaptionLabel = New System.Windows.Forms.Label()
        Me.lblCharsSp = New System.Windows.Forms.Label()
        Me.AmountCaptionLabel = New System.Windows.Forms.Label()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.FilesCaptionLabel = New System.Windows.Forms.Label()
        Me.lblFiles = New System.Windows.Forms.Label()
        Me.grpStatsDoc = New System.Windows.Forms.GroupBox()
        Me.label17 = New System.Windows.Forms.Label()
        Me.lblWordsDoc = New System.Windows.Forms.Label()
        Me.label21 = New System.Windows.Forms.Label()
        Me.lblLinesDoc = New System.Windows.Forms.Label()
        Me.label22 = New System.Windows.Forms.Label()
        Me.lblPagesDoc = New System.Windows.Forms.Label()
        Me.label23 = New System.Windows.Forms.Label()
        Me.lblCharactersDoc = New System.Windows.Forms.Label()
        Me.label24 = New System.Windows.Forms.Label()
        Me.lblCharsSpDoc = New System.Windows.Forms.Label()
        Me.label53 = New System.Windows.Forms.Label()
        Me.lblAmountDoc = New System.Windows.Forms.Label()
        Me.label54 = New System.Windows.Forms.Label()
        Me.lblFilesDoc = New System.Windows.Forms.Label()
        Me.grpStatsXls = New System.Windows.Forms.GroupBox()
        Me.label8 = New System.Windows.Forms.Label()
        Me.lblWordsXls = New System.Windows.Forms.Label()
        Me.label11 = New System.Windows.Forms.Label()
        Me.lblLinesXls = New System.Windows.Forms.Label()
        Me.label13 = New System.Windows.Forms.Label()
        Me.lblPagesXls = New System.Windows.Forms.Label()
        Me.label19 = New System.Windows.Forms.Label()
        Me.lblCharsXls = New System.Windows.Forms.Label()
        Me.label20 = New System.Windows.Forms.Label()
        Me.lblCharsSpXls = New System.Windows.Forms.Label()
        Me.label55 = New System.Windows.Forms.Label()
        Me.lblAmountXls = New System.Windows.Forms.Label()
        Me.label56 = New System.Windows.Forms.Label()
        Me.lblFilesXls = New System.Windows.Forms.Label()
        Me.grpStatsPpt = New System.Windows.Forms.GroupBox()
        Me.label25 = New System.Windows.Forms.Label()
        Me.lblWordsPpt = New System.Windows.Forms.Label()
        Me.label26 = New System.Windows.Forms.Label()
        Me.lblLinesPpt = New System.Windows.Forms.Label()
        Me.label27 = New System.Windows.Forms.Label()
        Me.lblPagesPpt = New System.Windows.Forms.Label()
        Me.label28 = New System.Windows.Forms.Label()
        Me.lblCharsPpt = New System.Windows.Forms.Label()
        Me.label29 = New System.Windows.Forms.Label()
        Me.lblCharsSpPpt = New System.Windows.Forms.Label()
        Me.label30 = New System.Windows.Forms.Label()
        Me.lblAmountPpt = New System.Windows.Forms.Label()
        Me.label31 = New System.Windows.Forms.Label()
        Me.lblFilesPpt = New System.Windows.Forms.Label()
        Me.grpStatsPub = New System.Windows.Forms.GroupBox()
        Me.label62 = New System.Windows.Forms.Label()
        Me.lblWordsPub = New System.Windows.Forms.Label()
        Me.label67 = New System.Windows.Forms.Label()
        Me.lblLinesPub = New System.Windows.Forms.Label()
        Me.label69 = New System.Windows.Forms.Label()
        Me.lblPagesPub = New System.Windows.Forms.Label()
        Me.label72 = New System.Windows.Forms.Label()
        Me.lblCharsPub = New System.Windows.Forms.Label()
        Me.label73 = New System.Windows.Forms.Label()
        Me.lblCharsSpPub = New System.Windows.Forms.Label()
        Me.label74 = New System.Windows.Forms.Label()
        Me.lblAmountPub = New System.Windows.Forms.Label()
        Me.label75 = New System.Windows.Forms.Label()
        Me.lblFilesPub = New System.Windows.Forms.Label()
        Me.grpStatsPdf = New System.Windows.Forms.GroupBox()
        Me.label32 = New System.Windows.Forms.Label()
        Me.lblWordsPdf = New System.Windows.Forms.Label()
        Me.label33 = New System.Windows.Forms.Label()
        Me.lblLinesPdf = New System.Windows.Forms.Label()
        Me.label34 = New System.Windows.Forms.Label()
        Me.lblPagesPdf = New System.Windows.Forms.Label()
        Me.label35 = New System.Windows.Forms.Label()
        Me.lblCharsPdf = New System.Windows.Forms.Label()
        Me.label36 = New System.Windows.Forms.Label()
        Me.lblCharsSpPdf = New System.Windows.Forms.Label()
        Me.label37 = New System.Windows.Forms.Label()
        Me.lblAmountPdf = New System.Windows.Forms.Label()
        Me.label38 = New System.Windows.Forms.Label()
        Me.lblFilesPdf = New System.Windows.Forms.Label()
        Me.grpStatsOther = New System.Windows.Forms.GroupBox()
        Me.label39 = New System.Windows.Forms.Label()
        Me.lblWordsOther = New System.Windows.Forms.Label()
        Me.label40 = New System.Windows.Forms.Label()
        Me.lblLinesOther = New System.Windows.Forms.Label()
        Me.label41 = New System.Windows.Forms.Label()
        Me.lblPagesOther = New System.Windows.Forms.Label()
        Me.label42 = New System.Windows.Forms.Label()
        Me.lblCharsOther = New System.Windows.Forms.Label()
        Me.label43 = New System.Windows.Forms.Label()
        Me.lblCharsSpOther = New System.Windows.Forms.Label()
        Me.label44 = New System.Windows.Forms.Label()
        Me.lblAmountOther = New System.Windows.Forms.Label()
        Me.label45 = New System.Windows.Forms.Label()
        Me.lblFilesOther = New System.Windows.Forms.Label()
        Me.grpButtons = New System.Windows.Forms.Panel()
        Me.btnStartCounting = New System.Windows.Forms.Button()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.btnExportStats = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.groupBox2 = New System.Windows.Forms.GroupBox()
        Me.LineUnitLabel = New System.Windows.Forms.Label()
        Me.txtLine = New App.Licensing.IntegerTextBox()
        Me.cmbLineUnit = New System.Windows.Forms.ComboBox()
        Me.PageUnitLabel = New System.Windows.Forms.Label()
        Me.txtPage = New App.Licensing.IntegerTextBox()
        Me.cmbPageUnit = New System.Windows.Forms.ComboBox()
        Me.cmdRefreshReport = New System.Windows.Forms.Button()
        Me.groupBox3 = New System.Windows.Forms.GroupBox()
        Me.RateLabel = New System.Windows.Forms.Label()
        Me.txtRate = New App.Licensing.IntegerTextBox()
        Me.label18 = New System.Windows.Forms.Label()
        Me.cmbRateUnit = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbCurrency = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtTax = New App.Licensing.IntegerTextBox()
        Me.FileLabel = New System.Windows.Forms.Label()
        Me.txtDiscount = New App.Licensing.IntegerTextBox()
        Me.cmdRefreshAmount = New System.Windows.Forms.Button()
        Me.groupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkAuto = New System.Windows.Forms.CheckBox()
        Me.chkAllSorting = New System.Windows.Forms.CheckBox()
        Me.chkAllowResizing = New System.Windows.Forms.CheckBox()
        Me.chkFolderOptions = New System.Windows.Forms.CheckBox()
        Me.groupBox5 = New System.Windows.Forms.GroupBox()
        Me.chkExcelShapes = New System.Windows.Forms.CheckBox()
        Me.chkOtherSlides = New System.Windows.Forms.CheckBox()
        Me.BackButton = New System.Windows.Forms.Button()
        Me.panelFileProcessing = New System.Windows.Forms.Panel()
        Me.lblProcessStatus = New System.Windows.Forms.Label()
        Me.pb1 = New System.Windows.Forms.ProgressBar()
        Me.cmdStop = New System.Windows.Forms.Button()
        Me.panelSearchDir = New System.Windows.Forms.Panel()
        Me.label63 = New System.Windows.Forms.Label()
        Me.label64 = New System.Windows.Forms.Label()
        Me.lblSelectedDir = New System.Windows.Forms.Label()
        Me.gbxLoadOptions = New System.Windows.Forms.GroupBox()
        Me.chkAllFilesSerOn = New System.Windows.Forms.CheckBox()
        Me.chkWordFiles = New System.Windows.Forms.CheckBox()
        Me.chkExcelFiles = New System.Windows.Forms.CheckBox()
        Me.chkPowerpointFiles = New System.Windows.Forms.CheckBox()
        Me.chkPDFFiles = New System.Windows.Forms.CheckBox()
        Me.chkPublisherFiles = New System.Windows.Forms.CheckBox()
        Me.chkTextFiles = New System.Windows.Forms.CheckBox()
        Me.chkLoadOnly = New System.Windows.Forms.CheckBox()
        Me.cmbLoadOnly = New System.Windows.Forms.ComboBox()
        Me.panel82 = New System.Windows.Forms.Panel()
        Me.optNativeDirectory = New System.Windows.Forms.RadioButton()
        Me.optAllDirectories = New System.Windows.Forms.RadioButton()
        Me.btnLoadFiles = New System.Windows.Forms.Button()
        Me.btnChangeFolder = New System.Windows.Forms.Button()
        Me.btnCancelSer = New System.Windows.Forms.Button()
        Me.panelReport = New System.Windows.Forms.Panel()
        Me.label49 = New System.Windows.Forms.Label()
        Me.optDocReport = New System.Windows.Forms.RadioButton()
        Me.optXlReport = New System.Windows.Forms.RadioButton()
        Me.chkAllFilesReport = New System.Windows.Forms.CheckBox()
        Me.chkActiveListReport = New System.Windows.Forms.CheckBox()
        Me.btnOpenReport = New System.Windows.Forms.Button()
        Me.btnCancelReport = New System.Windows.Forms.Button()
        Me.panelStats = New System.Windows.Forms.Panel()
        Me.label50 = New System.Windows.Forms.Label()
        Me.optNotepadStats = New System.Windows.Forms.RadioButton()
        Me.optWordStats = New System.Windows.Forms.RadioButton()
        Me.optBrowserStats = New System.Windows.Forms.RadioButton()
        Me.chkAllFilesStats = New System.Windows.Forms.CheckBox()
        Me.chkActiveListStats = New System.Windows.Forms.CheckBox()
        Me.lblTaxStats = New System.Windows.Forms.Label()
        Me.txtTaxStats = New App.Licensing.IntegerTextBox()
        Me.lblDiscountStats = New System.Windows.Forms.Label()
        Me.txtDiscountStats = New App.Licensing.IntegerTextBox()
        Me.txtTemp = New System.Windows.Forms.RichTextBox()
        Me.btnOpenStats = New System.Windows.Forms.Button()
        Me.btnCancelStats = New System.Windows.Forms.Button()
        Me.panel8 = New System.Windows.Forms.Panel()
        Me.label48 = New System.Windows.Forms.Label()
        Me.label57 = New System.Windows.Forms.Label()
        Me.label10 = New System.Windows.Forms.Label()
        Me.label58 = New System.Windows.Forms.Label()
        Me.label7 = New System.Windows.Forms.Label()
        Me.label59 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.label60 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.label61 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.label47 = New System.Windows.Forms.Label()
        Me.label5 = New System.Windows.Forms.Label()
        Me.label12 = New System.Windows.Forms.Label()
        Me.label9 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.panelCleanList = New System.Windows.Forms.Panel()
        Me.label51 = New System.Windows.Forms.Label()
        Me.optRemoveUncounted = New System.Windows.Forms.RadioButton()
        Me.optRemoveZeroAmount = New System.Windows.Forms.RadioButton()
        Me.btnCleanList = New System.Windows.Forms.Button()
        Me.btnCancelCleanList = New System.Windows.Forms.Button()
        Me.panelExit = New System.Windows.Forms.Panel()
        Me.label46 = New System.Windows.Forms.Label()
        Me.button12 = New System.Windows.Forms.Button()
        Me.btnExitCancel = New System.Windows.Forms.Button()
        Me.FileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.backgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.myBgWorker = New System.ComponentModel.BackgroundWorker()
        Me.imageList1 = New System.Windows.Forms.ImageList(Me._components)
        Me.MainMenu.SuspendLayout()
        Me.tlsMain.SuspendLayout()
        Me.statusStrip1.SuspendLayout()
        Me.tblMain.SuspendLayout()
        Me.tabControl1.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.tabPage2.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.tabAllFile.SuspendLayout()
        Me.tabWordFiles.SuspendLayout()
        Me.tabExcelFiles.SuspendLayout()
        Me.tabPowerPointFiles.SuspendLayout()
        Me.tabPublisher.SuspendLayout()
        Me.tabPDFFiles.SuspendLayout()
        Me.tabOtherFiles.SuspendLayout()
        Me.SidePanel.SuspendLayout()
        Me.grpStats.SuspendLayout()
        Me.grpStatsDoc.SuspendLayout()
        Me.grpStatsXls.SuspendLayout()
        Me.grpStatsPpt.SuspendLayout()
        Me.grpStatsPub.SuspendLayout()
        Me.grpStatsPdf.SuspendLayout()
        Me.grpStatsOther.SuspendLayout()
        Me.grpButtons.SuspendLayout()
        Me.groupBox2.SuspendLayout()
        Me.groupBox3.SuspendLayout()
        Me.groupBox4.SuspendLayout()
        Me.groupBox5.SuspendLayout()
        Me.panelFileProcessing.SuspendLayout()
        Me.panelSearchDir.SuspendLayout()
        Me.gbxLoadOptions.SuspendLayout()
        Me.panel82.SuspendLayout()
        Me.panelReport.SuspendLayout()
        Me.panelStats.SuspendLayout()
        Me.panel8.SuspendLayout()
        Me.panelCleanList.SuspendLayout()
        Me.panelExit.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.EditMenu, Me.HelpMenu})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Size = New System.Drawing.Size(1000, 24)
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddFilesMenuItem, Me.AddFolderMenuItem, Me.FileMenuSeparator, Me.ExportReportMenuItem, Me.ExportStatsMenuItem, Me.FileSeparator, Me.ExitMenuItem})
        Me.FileMenu.Text = Localization.StringTable.GetString1()
        '
        'AddFilesMenuItem
        '
        Me.AddFilesMenuItem.Text = Localization.StringTable.GetString2()
        '
        'AddFolderMenuItem
        '
        Me.AddFolderMenuItem.Text = Localization.StringTable.GetString3()
        '
        'FileMenuSeparator
        '
        '
        'ExportReportMenuItem
        '
        Me.ExportReportMenuItem.Text = Localization.StringTable.GetString4()
        '
        'ExportStatsMenuItem
        '
        Me.ExportStatsMenuItem.Text = Localization.StringTable.GetString5()
        '
        'FileSeparator
        '
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Text = Localization.StringTable.GetString992()
        '
        'EditMenu
        '
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CountMenuItem, Me.EditMenuSeparator, Me.RemoveSelectedMenuItem, Me.RemoveAllMenuItem, Me.CleanListMenuItem, Me.ViewMenuSeparator, Me.SettingsMenuItem})
        Me.EditMenu.Text = Localization.StringTable.GetString6()
        '
        'CountMenuItem
        '
        Me.CountMenuItem.Text = Localization.StringTable.GetString7()
        '
        'EditMenuSeparator
        '
        '
        'RemoveSelectedMenuItem
        '
        Me.RemoveSelectedMenuItem.Text = Localization.StringTable.GetString8()
        '
        'RemoveAllMenuItem
        '
        Me.RemoveAllMenuItem.Text = Localization.StringTable.GetString9()
        '
        'CleanListMenuItem
        '
        Me.CleanListMenuItem.Text = Localization.StringTable.GetString10()
        '
        'ViewMenuSeparator
        '
        '
        'SettingsMenuItem
        '
        Me.SettingsMenuItem.Text = Localization.StringTable.GetString11()
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpMenuItem, Me.MenuItem1, Me.MenuItem2, Me.Separator1, Me.MenuItem3, Me.MenuItem4, Me.MenuItem6, Me.HelpMenuSeparator, Me.HomePageMenuItem})
        Me.HelpMenu.Text = Localization.StringTable.GetString12()
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.Text = Localization.StringTable.GetString12()
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = Localization.StringTable.GetString13()
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = Localization.StringTable.GetString14()
        '
        'Separator1
        '
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = Localization.StringTable.GetString16()
        '
        'MenuItem4
        '
        Me.MenuItem4.Text = Localization.StringTable.GetString17()
        '
        'MenuItem6
        '
        Me.MenuItem6.Text = Localization.StringTable.GetString999()
        Me.MenuItem6.Visible = False
        '
        'HelpMenuSeparator
        '
        '
        'HomePageMenuItem
        '
        Me.HomePageMenuItem.Text = Localization.StringTable.GetString18()
        '
        'tlsMain
        '
        Me.tlsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAddFiles, Me.cmdAddFolder, Me.toolStripSeparator1, Me.cmdStartCounting, Me.toolStripSeparator2, Me.cmdRemoveSelected, Me.cmdRemoveAll, Me.toolStripSeparator3, Me.cmdSaveReport, Me.toolStripSeparator4, Me.cmdSetting, Me.cmdHelp, Me.toolStripSeparator5, Me.OpenToolButton})
        Me.tlsMain.Location = New System.Drawing.Point(0, 24)
        Me.tlsMain.Size = New System.Drawing.Size(1000, 25)
        '
        'cmdAddFiles
        '
        Me.cmdAddFiles.Text = Localization.StringTable.GetString2()
        '
        'cmdAddFolder
        '
        Me.cmdAddFolder.Text = Localization.StringTable.GetString3()
        '
        'toolStripSeparator1
        '
        '
        'cmdStartCounting
        '
        Me.cmdStartCounting.Text = Localization.StringTable.GetString7()
        '
        'toolStripSeparator2
        '
        '
        'cmdRemoveSelected
        '
        Me.cmdRemoveSelected.Text = Localization.StringTable.GetString8()
        '
        'cmdRemoveAll
        '
        Me.cmdRemoveAll.Text = Localization.StringTable.GetString9()
        '
        'toolStripSeparator3
        '
        '
        'cmdSaveReport
        '
        Me.cmdSaveReport.Text = Localization.StringTable.GetString4()
        Me.cmdSaveReport.Enabled = False
        '
        'toolStripSeparator4
        '
        '
        'cmdSetting
        '
        Me.cmdSetting.Text = Localization.StringTable.GetString11()
        '
        'cmdHelp
        '
        Me.cmdHelp.Text = Localization.StringTable.GetString12()
        '
        'toolStripSeparator5
        '
        '
        'OpenToolButton
        '
        Me.OpenToolButton.Text = Localization.StringTable.GetString16()
        '
        'statusStrip1
        '
        Me.statusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus, Me.ExportSplitButton})
        Me.statusStrip1.Location = New System.Drawing.Point(0, 639)
        Me.statusStrip1.Size = New System.Drawing.Size(1000, 22)
        '
        'lblStatus
        '
        Me.lblStatus.Spring = True
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStatus.Text = Localization.StringTable.GetString488()
        '
        'ExportSplitButton
        '
        Me.ExportSplitButton.Text = Localization.StringTable.GetString4()
        '
        'tblMain
        '
        Me.tblMain.ColumnCount = 1
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.Controls.Add(Me.tabControl1, 0, 0)
        Me.tblMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblMain.Location = New System.Drawing.Point(0, 49)
        Me.tblMain.RowCount = 1
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.Size = New System.Drawing.Size(1000, 590)
        '
        'tabControl1
        '
        Me.tabControl1.Controls.Add(Me.tabPage1)
        Me.tabControl1.Controls.Add(Me.tabPage2)
        Me.tabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabControl1.SelectedIndex = 0
        '
        'tabPage1
        '
        Me.tabPage1.Controls.Add(Me.tabMain)
        Me.tabPage1.Controls.Add(Me.SidePanel)
        Me.tabPage1.Text = Localization.StringTable.GetString19()
        '
        'tabPage2
        '
        Me.tabPage2.Controls.Add(Me.groupBox2)
        Me.tabPage2.Controls.Add(Me.groupBox3)
        Me.tabPage2.Controls.Add(Me.groupBox4)
        Me.tabPage2.Controls.Add(Me.groupBox5)
        Me.tabPage2.Controls.Add(Me.BackButton)
        Me.tabPage2.Text = Localization.StringTable.GetString11()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tabAllFile)
        Me.tabMain.Controls.Add(Me.tabWordFiles)
        Me.tabMain.Controls.Add(Me.tabExcelFiles)
        Me.tabMain.Controls.Add(Me.tabPowerPointFiles)
        Me.tabMain.Controls.Add(Me.tabPublisher)
        Me.tabMain.Controls.Add(Me.tabPDFFiles)
        Me.tabMain.Controls.Add(Me.tabOtherFiles)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.SelectedIndex = 0
        '
        'tabAllFile
        '
        Me.tabAllFile.Controls.Add(Me.ResultsList)
        Me.tabAllFile.Name = Localization.StringTable.GetString519()
        Me.tabAllFile.Text = Localization.StringTable.GetString501()
        '
        'ResultsList
        '
        Me.ResultsList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.FileNameHeader, Me.PathHeader, Me.WordsHeader, Me.LinesHeader, Me.StatusHeader, Me.PagesHeader, Me.CharsHeader, Me.AmountHeader, Me.CharsSpHeader})
        Me.ResultsList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ResultsList.FullRowSelect = True
        Me.ResultsList.HideSelection = False
        Me.ResultsList.SmallImageList = Me.imageList1
        Me.ResultsList.View = System.Windows.Forms.View.Details
        '
        'FileNameHeader
        '
        Me.FileNameHeader.Text = Localization.StringTable.GetString20()
        Me.FileNameHeader.Width = 200
        '
        'PathHeader
        '
        Me.PathHeader.Text = Localization.StringTable.GetString21()
        Me.PathHeader.Width = 220
        '
        'WordsHeader
        '
        Me.WordsHeader.Text = Localization.StringTable.GetString190()
        Me.WordsHeader.Width = 70
        '
        'LinesHeader
        '
        Me.LinesHeader.Text = Localization.StringTable.GetString191()
        Me.LinesHeader.Width = 60
        '
        'StatusHeader
        '
        Me.StatusHeader.Text = Localization.StringTable.GetString22()
        Me.StatusHeader.Width = 90
        '
        'PagesHeader
        '
        Me.PagesHeader.Text = Localization.StringTable.GetString193()
        Me.PagesHeader.Width = 60
        '
        'CharsHeader
        '
        Me.CharsHeader.Text = Localization.StringTable.GetString216()
        Me.CharsHeader.Width = 80
        '
        'AmountHeader
        '
        Me.AmountHeader.Text = Localization.StringTable.GetString23()
        Me.AmountHeader.Width = 70
        '
        'CharsSpHeader
        '
        Me.CharsSpHeader.Text = Localization.StringTable.GetString217()
        Me.CharsSpHeader.Width = 80
        '
        'tabWordFiles
        '
        Me.tabWordFiles.Controls.Add(Me.lstWordFiles)
        Me.tabWordFiles.Name = Localization.StringTable.GetString520()
        Me.tabWordFiles.Text = Localization.StringTable.GetString521()
        '
        'lstWordFiles
        '
        Me.lstWordFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnHeader1, Me.columnHeader2, Me.columnHeader3, Me.columnHeader4, Me.columnHeader5, Me.columnHeader6, Me.columnHeader7, Me.columnHeader8, Me.columnHeader9})
        Me.lstWordFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstWordFiles.FullRowSelect = True
        Me.lstWordFiles.HideSelection = False
        Me.lstWordFiles.SmallImageList = Me.imageList1
        Me.lstWordFiles.View = System.Windows.Forms.View.Details
        '
        'columnHeader1
        '
        Me.columnHeader1.Text = Localization.StringTable.GetString20()
        Me.columnHeader1.Width = 200
        '
        'columnHeader2
        '
        Me.columnHeader2.Text = Localization.StringTable.GetString21()
        Me.columnHeader2.Width = 220
        '
        'columnHeader3
        '
        Me.columnHeader3.Text = Localization.StringTable.GetString190()
        Me.columnHeader3.Width = 70
        '
        'columnHeader4
        '
        Me.columnHeader4.Text = Localization.StringTable.GetString191()
        Me.columnHeader4.Width = 60
        '
        'columnHeader5
        '
        Me.columnHeader5.Text = Localization.StringTable.GetString22()
        Me.columnHeader5.Width = 90
        '
        'columnHeader6
        '
        Me.columnHeader6.Text = Localization.StringTable.GetString193()
        Me.columnHeader6.Width = 60
        '
        'columnHeader7
        '
        Me.columnHeader7.Text = Localization.StringTable.GetString216()
        Me.columnHeader7.Width = 80
        '
        'columnHeader8
        '
        Me.columnHeader8.Text = Localization.StringTable.GetString23()
        Me.columnHeader8.Width = 70
        '
        'columnHeader9
        '
        Me.columnHeader9.Text = Localization.StringTable.GetString217()
        Me.columnHeader9.Width = 80
        '
        'tabExcelFiles
        '
        Me.tabExcelFiles.Controls.Add(Me.lstExcelFiles)
        Me.tabExcelFiles.Name = Localization.StringTable.GetString523()
        Me.tabExcelFiles.Text = Localization.StringTable.GetString524()
        '
        'lstExcelFiles
        '
        Me.lstExcelFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnHeader10, Me.columnHeader11, Me.columnHeader12, Me.columnHeader13, Me.columnHeader14, Me.columnHeader15, Me.columnHeader16, Me.columnHeader17, Me.columnHeader18})
        Me.lstExcelFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstExcelFiles.FullRowSelect = True
        Me.lstExcelFiles.HideSelection = False
        Me.lstExcelFiles.SmallImageList = Me.imageList1
        Me.lstExcelFiles.View = System.Windows.Forms.View.Details
        '
        'columnHeader10
        '
        Me.columnHeader10.Text = Localization.StringTable.GetString20()
        Me.columnHeader10.Width = 200
        '
        'columnHeader11
        '
        Me.columnHeader11.Text = Localization.StringTable.GetString21()
        Me.columnHeader11.Width = 220
        '
        'columnHeader12
        '
        Me.columnHeader12.Text = Localization.StringTable.GetString190()
        Me.columnHeader12.Width = 70
        '
        'columnHeader13
        '
        Me.columnHeader13.Text = Localization.StringTable.GetString191()
        Me.columnHeader13.Width = 60
        '
        'columnHeader14
        '
        Me.columnHeader14.Text = Localization.StringTable.GetString22()
        Me.columnHeader14.Width = 90
        '
        'columnHeader15
        '
        Me.columnHeader15.Text = Localization.StringTable.GetString193()
        Me.columnHeader15.Width = 60
        '
        'columnHeader16
        '
        Me.columnHeader16.Text = Localization.StringTable.GetString216()
        Me.columnHeader16.Width = 80
        '
        'columnHeader17
        '
        Me.columnHeader17.Text = Localization.StringTable.GetString23()
        Me.columnHeader17.Width = 70
        '
        'columnHeader18
        '
        Me.columnHeader18.Text = Localization.StringTable.GetString217()
        Me.columnHeader18.Width = 80
        '
        'tabPowerPointFiles
        '
        Me.tabPowerPointFiles.Controls.Add(Me.lstPowerPointFiles)
        Me.tabPowerPointFiles.Name = Localization.StringTable.GetString526()
        Me.tabPowerPointFiles.Text = Localization.StringTable.GetString527()
        '
        'lstPowerPointFiles
        '
        Me.lstPowerPointFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnHeader19, Me.columnHeader20, Me.columnHeader21, Me.columnHeader22, Me.columnHeader23, Me.columnHeader24, Me.columnHeader25, Me.columnHeader26, Me.columnHeader27})
        Me.lstPowerPointFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstPowerPointFiles.FullRowSelect = True
        Me.lstPowerPointFiles.HideSelection = False
        Me.lstPowerPointFiles.SmallImageList = Me.imageList1
        Me.lstPowerPointFiles.View = System.Windows.Forms.View.Details
        '
        'columnHeader19
        '
        Me.columnHeader19.Text = Localization.StringTable.GetString20()
        Me.columnHeader19.Width = 200
        '
        'columnHeader20
        '
        Me.columnHeader20.Text = Localization.StringTable.GetString21()
        Me.columnHeader20.Width = 220
        '
        'columnHeader21
        '
        Me.columnHeader21.Text = Localization.StringTable.GetString190()
        Me.columnHeader21.Width = 70
        '
        'columnHeader22
        '
        Me.columnHeader22.Text = Localization.StringTable.GetString191()
        Me.columnHeader22.Width = 60
        '
        'columnHeader23
        '
        Me.columnHeader23.Text = Localization.StringTable.GetString22()
        Me.columnHeader23.Width = 90
        '
        'columnHeader24
        '
        Me.columnHeader24.Text = Localization.StringTable.GetString193()
        Me.columnHeader24.Width = 60
        '
        'columnHeader25
        '
        Me.columnHeader25.Text = Localization.StringTable.GetString216()
        Me.columnHeader25.Width = 80
        '
        'columnHeader26
        '
        Me.columnHeader26.Text = Localization.StringTable.GetString23()
        Me.columnHeader26.Width = 70
        '
        'columnHeader27
        '
        Me.columnHeader27.Text = Localization.StringTable.GetString217()
        Me.columnHeader27.Width = 80
        '
        'tabPublisher
        '
        Me.tabPublisher.Controls.Add(Me.lstPublisherFiles)
        Me.tabPublisher.Name = Localization.StringTable.GetString529()
        Me.tabPublisher.Text = Localization.StringTable.GetString530()
        '
        'lstPublisherFiles
        '
        Me.lstPublisherFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnHeader46, Me.columnHeader47, Me.columnHeader48, Me.columnHeader49, Me.columnHeader50, Me.columnHeader51, Me.columnHeader52, Me.columnHeader53, Me.columnHeader54})
        Me.lstPublisherFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstPublisherFiles.FullRowSelect = True
        Me.lstPublisherFiles.HideSelection = False
        Me.lstPublisherFiles.SmallImageList = Me.imageList1
        Me.lstPublisherFiles.View = System.Windows.Forms.View.Details
        '
        'columnHeader46
        '
        Me.columnHeader46.Text = Localization.StringTable.GetString20()
        Me.columnHeader46.Width = 200
        '
        'columnHeader47
        '
        Me.columnHeader47.Text = Localization.StringTable.GetString21()
        Me.columnHeader47.Width = 220
        '
        'columnHeader48
        '
        Me.columnHeader48.Text = Localization.StringTable.GetString190()
        Me.columnHeader48.Width = 70
        '
        'columnHeader49
        '
        Me.columnHeader49.Text = Localization.StringTable.GetString191()
        Me.columnHeader49.Width = 60
        '
        'columnHeader50
        '
        Me.columnHeader50.Text = Localization.StringTable.GetString22()
        Me.columnHeader50.Width = 90
        '
        'columnHeader51
        '
        Me.columnHeader51.Text = Localization.StringTable.GetString193()
        Me.columnHeader51.Width = 60
        '
        'columnHeader52
        '
        Me.columnHeader52.Text = Localization.StringTable.GetString216()
        Me.columnHeader52.Width = 80
        '
        'columnHeader53
        '
        Me.columnHeader53.Text = Localization.StringTable.GetString23()
        Me.columnHeader53.Width = 70
        '
        'columnHeader54
        '
        Me.columnHeader54.Text = Localization.StringTable.GetString217()
        Me.columnHeader54.Width = 80
        '
        'tabPDFFiles
        '
        Me.tabPDFFiles.Controls.Add(Me.lstPDFFiles)
        Me.tabPDFFiles.Name = Localization.StringTable.GetString532()
        Me.tabPDFFiles.Text = Localization.StringTable.GetString533()
        '
        'lstPDFFiles
        '
        Me.lstPDFFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnHeader37, Me.columnHeader38, Me.columnHeader39, Me.columnHeader40, Me.columnHeader41, Me.columnHeader42, Me.columnHeader43, Me.columnHeader44, Me.columnHeader45})
        Me.lstPDFFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstPDFFiles.FullRowSelect = True
        Me.lstPDFFiles.HideSelection = False
        Me.lstPDFFiles.SmallImageList = Me.imageList1
        Me.lstPDFFiles.View = System.Windows.Forms.View.Details
        '
        'columnHeader37
        '
        Me.columnHeader37.Text = Localization.StringTable.GetString20()
        Me.columnHeader37.Width = 200
        '
        'columnHeader38
        '
        Me.columnHeader38.Text = Localization.StringTable.GetString21()
        Me.columnHeader38.Width = 220
        '
        'columnHeader39
        '
        Me.columnHeader39.Text = Localization.StringTable.GetString190()
        Me.columnHeader39.Width = 70
        '
        'columnHeader40
        '
        Me.columnHeader40.Text = Localization.StringTable.GetString191()
        Me.columnHeader40.Width = 60
        '
        'columnHeader41
        '
        Me.columnHeader41.Text = Localization.StringTable.GetString22()
        Me.columnHeader41.Width = 90
        '
        'columnHeader42
        '
        Me.columnHeader42.Text = Localization.StringTable.GetString193()
        Me.columnHeader42.Width = 60
        '
        'columnHeader43
        '
        Me.columnHeader43.Text = Localization.StringTable.GetString216()
        Me.columnHeader43.Width = 80
        '
        'columnHeader44
        '
        Me.columnHeader44.Text = Localization.StringTable.GetString23()
        Me.columnHeader44.Width = 70
        '
        'columnHeader45
        '
        Me.columnHeader45.Text = Localization.StringTable.GetString217()
        Me.columnHeader45.Width = 80
        '
        'tabOtherFiles
        '
        Me.tabOtherFiles.Controls.Add(Me.lstOtherFiles)
        Me.tabOtherFiles.Name = Localization.StringTable.GetString535()
        Me.tabOtherFiles.Text = Localization.StringTable.GetString536()
        '
        'lstOtherFiles
        '
        Me.lstOtherFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnHeader28, Me.columnHeader29, Me.columnHeader30, Me.columnHeader31, Me.columnHeader32, Me.columnHeader33, Me.columnHeader34, Me.columnHeader35, Me.columnHeader36})
        Me.lstOtherFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstOtherFiles.FullRowSelect = True
        Me.lstOtherFiles.HideSelection = False
        Me.lstOtherFiles.SmallImageList = Me.imageList1
        Me.lstOtherFiles.View = System.Windows.Forms.View.Details
        '
        'columnHeader28
        '
        Me.columnHeader28.Text = Localization.StringTable.GetString20()
        Me.columnHeader28.Width = 200
        '
        'columnHeader29
        '
        Me.columnHeader29.Text = Localization.StringTable.GetString21()
        Me.columnHeader29.Width = 220
        '
        'columnHeader30
        '
        Me.columnHeader30.Text = Localization.StringTable.GetString190()
        Me.columnHeader30.Width = 70
        '
        'columnHeader31
        '
        Me.columnHeader31.Text = Localization.StringTable.GetString191()
        Me.columnHeader31.Width = 60
        '
        'columnHeader32
        '
        Me.columnHeader32.Text = Localization.StringTable.GetString22()
        Me.columnHeader32.Width = 90
        '
        'columnHeader33
        '
        Me.columnHeader33.Text = Localization.StringTable.GetString193()
        Me.columnHeader33.Width = 60
        '
        'columnHeader34
        '
        Me.columnHeader34.Text = Localization.StringTable.GetString216()
        Me.columnHeader34.Width = 80
        '
        'columnHeader35
        '
        Me.columnHeader35.Text = Localization.StringTable.GetString23()
        Me.columnHeader35.Width = 70
        '
        'columnHeader36
        '
        Me.columnHeader36.Text = Localization.StringTable.GetString217()
        Me.columnHeader36.Width = 80
        '
        'SidePanel
        '
        Me.SidePanel.Controls.Add(Me.grpStats)
        Me.SidePanel.Controls.Add(Me.grpStatsDoc)
        Me.SidePanel.Controls.Add(Me.grpStatsXls)
        Me.SidePanel.Controls.Add(Me.grpStatsPpt)
        Me.SidePanel.Controls.Add(Me.grpStatsPub)
        Me.SidePanel.Controls.Add(Me.grpStatsPdf)
        Me.SidePanel.Controls.Add(Me.grpStatsOther)
        Me.SidePanel.Controls.Add(Me.grpButtons)
        Me.SidePanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.SidePanel.Size = New System.Drawing.Size(240, 560)
        '
        'grpStats
        '
        Me.grpStats.Controls.Add(Me.WordsCaptionLabel)
        Me.grpStats.Controls.Add(Me.lblWords)
        Me.grpStats.Controls.Add(Me.LinesCaptionLabel)
        Me.grpStats.Controls.Add(Me.lblLines)
        Me.grpStats.Controls.Add(Me.PagesCaptionLabel)
        Me.grpStats.Controls.Add(Me.lblPages)
        Me.grpStats.Controls.Add(Me.CharsCaptionLabel)
        Me.grpStats.Controls.Add(Me.lblChars)
        Me.grpStats.Controls.Add(Me.CharsSpCaptionLabel)
        Me.grpStats.Controls.Add(Me.lblCharsSp)
        Me.grpStats.Controls.Add(Me.AmountCaptionLabel)
        Me.grpStats.Controls.Add(Me.lblAmount)
        Me.grpStats.Controls.Add(Me.FilesCaptionLabel)
        Me.grpStats.Controls.Add(Me.lblFiles)
        Me.grpStats.Location = New System.Drawing.Point(3, 3)
        Me.grpStats.Size = New System.Drawing.Size(234, 212)
        Me.grpStats.Text = Localization.StringTable.GetString501()
        '
        'WordsCaptionLabel
        '
        Me.WordsCaptionLabel.Location = New System.Drawing.Point(10, 22)
        Me.WordsCaptionLabel.Size = New System.Drawing.Size(140, 20)
        Me.WordsCaptionLabel.Text = Localization.StringTable.GetString190()
        '
        'lblWords
        '
        Me.lblWords.Location = New System.Drawing.Point(150, 22)
        Me.lblWords.Size = New System.Drawing.Size(75, 20)
        Me.lblWords.Text = Localization.StringTable.GetString186()
        Me.lblWords.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LinesCaptionLabel
        '
        Me.LinesCaptionLabel.Location = New System.Drawing.Point(10, 48)
        Me.LinesCaptionLabel.Size = New System.Drawing.Size(140, 20)
        Me.LinesCaptionLabel.Text = Localization.StringTable.GetString191()
        '
        'lblLines
        '
        Me.lblLines.Location = New System.Drawing.Point(150, 48)
        Me.lblLines.Size = New System.Drawing.Size(75, 20)
        Me.lblLines.Text = Localization.StringTable.GetString186()
        Me.lblLines.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PagesCaptionLabel
        '
        Me.PagesCaptionLabel.Location = New System.Drawing.Point(10, 74)
        Me.PagesCaptionLabel.Size = New System.Drawing.Size(140, 20)
        Me.PagesCaptionLabel.Text = Localization.StringTable.GetString193()
        '
        'lblPages
        '
        Me.lblPages.Location = New System.Drawing.Point(150, 74)
        Me.lblPages.Size = New System.Drawing.Size(75, 20)
        Me.lblPages.Text = Localization.StringTable.GetString186()
        Me.lblPages.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CharsCaptionLabel
        '
        Me.CharsCaptionLabel.Location = New System.Drawing.Point(10, 100)
        Me.CharsCaptionLabel.Size = New System.Drawing.Size(140, 20)
        Me.CharsCaptionLabel.Text = Localization.StringTable.GetString216()
        '
        'lblChars
        '
        Me.lblChars.Location = New System.Drawing.Point(150, 100)
        Me.lblChars.Size = New System.Drawing.Size(75, 20)
        Me.lblChars.Text = Localization.StringTable.GetString186()
        Me.lblChars.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CharsSpCaptionLabel
        '
        Me.CharsSpCaptionLabel.Location = New System.Drawing.Point(10, 126)
        Me.CharsSpCaptionLabel.Size = New System.Drawing.Size(140, 20)
        Me.CharsSpCaptionLabel.Text = Localization.StringTable.GetString217()
        '
        'lblCharsSp
        '
        Me.lblCharsSp.Location = New System.Drawing.Point(150, 126)
        Me.lblCharsSp.Size = New System.Drawing.Size(75, 20)
        Me.lblCharsSp.Text = Localization.StringTable.GetString186()
        Me.lblCharsSp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AmountCaptionLabel
        '
        Me.AmountCaptionLabel.Location = New System.Drawing.Point(10, 152)
        Me.AmountCaptionLabel.Size = New System.Drawing.Size(140, 20)
        Me.AmountCaptionLabel.Text = Localization.StringTable.GetString23()
        '
        'lblAmount
        '
        Me.lblAmount.Location = New System.Drawing.Point(150, 152)
        Me.lblAmount.Size = New System.Drawing.Size(75, 20)
        Me.lblAmount.Text = Localization.StringTable.GetString186()
        Me.lblAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FilesCaptionLabel
        '
        Me.FilesCaptionLabel.Location = New System.Drawing.Point(10, 178)
        Me.FilesCaptionLabel.Size = New System.Drawing.Size(140, 20)
        Me.FilesCaptionLabel.Text = Localization.StringTable.GetString19()
        '
        'lblFiles
        '
        Me.lblFiles.Location = New System.Drawing.Point(150, 178)
        Me.lblFiles.Size = New System.Drawing.Size(75, 20)
        Me.lblFiles.Text = Localization.StringTable.GetString186()
        Me.lblFiles.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpStatsDoc
        '
        Me.grpStatsDoc.Controls.Add(Me.label17)
        Me.grpStatsDoc.Controls.Add(Me.lblWordsDoc)
        Me.grpStatsDoc.Controls.Add(Me.label21)
        Me.grpStatsDoc.Controls.Add(Me.lblLinesDoc)
        Me.grpStatsDoc.Controls.Add(Me.label22)
        Me.grpStatsDoc.Controls.Add(Me.lblPagesDoc)
        Me.grpStatsDoc.Controls.Add(Me.label23)
        Me.grpStatsDoc.Controls.Add(Me.lblCharactersDoc)
        Me.grpStatsDoc.Controls.Add(Me.label24)
        Me.grpStatsDoc.Controls.Add(Me.lblCharsSpDoc)
        Me.grpStatsDoc.Controls.Add(Me.label53)
        Me.grpStatsDoc.Controls.Add(Me.lblAmountDoc)
        Me.grpStatsDoc.Controls.Add(Me.label54)
        Me.grpStatsDoc.Controls.Add(Me.lblFilesDoc)
        Me.grpStatsDoc.Location = New System.Drawing.Point(3, 3)
        Me.grpStatsDoc.Size = New System.Drawing.Size(234, 212)
        Me.grpStatsDoc.Text = Localization.StringTable.GetString521()
        Me.grpStatsDoc.Visible = False
        '
        'label17
        '
        Me.label17.Location = New System.Drawing.Point(10, 22)
        Me.label17.Size = New System.Drawing.Size(140, 20)
        Me.label17.Text = Localization.StringTable.GetString190()
        '
        'lblWordsDoc
        '
        Me.lblWordsDoc.Location = New System.Drawing.Point(150, 22)
        Me.lblWordsDoc.Size = New System.Drawing.Size(75, 20)
        Me.lblWordsDoc.Text = Localization.StringTable.GetString186()
        Me.lblWordsDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label21
        '
        Me.label21.Location = New System.Drawing.Point(10, 48)
        Me.label21.Size = New System.Drawing.Size(140, 20)
        Me.label21.Text = Localization.StringTable.GetString191()
        '
        'lblLinesDoc
        '
        Me.lblLinesDoc.Location = New System.Drawing.Point(150, 48)
        Me.lblLinesDoc.Size = New System.Drawing.Size(75, 20)
        Me.lblLinesDoc.Text = Localization.StringTable.GetString186()
        Me.lblLinesDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label22
        '
        Me.label22.Location = New System.Drawing.Point(10, 74)
        Me.label22.Size = New System.Drawing.Size(140, 20)
        Me.label22.Text = Localization.StringTable.GetString193()
        '
        'lblPagesDoc
        '
        Me.lblPagesDoc.Location = New System.Drawing.Point(150, 74)
        Me.lblPagesDoc.Size = New System.Drawing.Size(75, 20)
        Me.lblPagesDoc.Text = Localization.StringTable.GetString186()
        Me.lblPagesDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label23
        '
        Me.label23.Location = New System.Drawing.Point(10, 100)
        Me.label23.Size = New System.Drawing.Size(140, 20)
        Me.label23.Text = Localization.StringTable.GetString216()
        '
        'lblCharactersDoc
        '
        Me.lblCharactersDoc.Location = New System.Drawing.Point(150, 100)
        Me.lblCharactersDoc.Size = New System.Drawing.Size(75, 20)
        Me.lblCharactersDoc.Text = Localization.StringTable.GetString186()
        Me.lblCharactersDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label24
        '
        Me.label24.Location = New System.Drawing.Point(10, 126)
        Me.label24.Size = New System.Drawing.Size(140, 20)
        Me.label24.Text = Localization.StringTable.GetString217()
        '
        'lblCharsSpDoc
        '
        Me.lblCharsSpDoc.Location = New System.Drawing.Point(150, 126)
        Me.lblCharsSpDoc.Size = New System.Drawing.Size(75, 20)
        Me.lblCharsSpDoc.Text = Localization.StringTable.GetString186()
        Me.lblCharsSpDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label53
        '
        Me.label53.Location = New System.Drawing.Point(10, 152)
        Me.label53.Size = New System.Drawing.Size(140, 20)
        Me.label53.Text = Localization.StringTable.GetString23()
        '
        'lblAmountDoc
        '
        Me.lblAmountDoc.Location = New System.Drawing.Point(150, 152)
        Me.lblAmountDoc.Size = New System.Drawing.Size(75, 20)
        Me.lblAmountDoc.Text = Localization.StringTable.GetString186()
        Me.lblAmountDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label54
        '
        Me.label54.Location = New System.Drawing.Point(10, 178)
        Me.label54.Size = New System.Drawing.Size(140, 20)
        Me.label54.Text = Localization.StringTable.GetString19()
        '
        'lblFilesDoc
        '
        Me.lblFilesDoc.Location = New System.Drawing.Point(150, 178)
        Me.lblFilesDoc.Size = New System.Drawing.Size(75, 20)
        Me.lblFilesDoc.Text = Localization.StringTable.GetString186()
        Me.lblFilesDoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpStatsXls
        '
        Me.grpStatsXls.Controls.Add(Me.label8)
        Me.grpStatsXls.Controls.Add(Me.lblWordsXls)
        Me.grpStatsXls.Controls.Add(Me.label11)
        Me.grpStatsXls.Controls.Add(Me.lblLinesXls)
        Me.grpStatsXls.Controls.Add(Me.label13)
        Me.grpStatsXls.Controls.Add(Me.lblPagesXls)
        Me.grpStatsXls.Controls.Add(Me.label19)
        Me.grpStatsXls.Controls.Add(Me.lblCharsXls)
        Me.grpStatsXls.Controls.Add(Me.label20)
        Me.grpStatsXls.Controls.Add(Me.lblCharsSpXls)
        Me.grpStatsXls.Controls.Add(Me.label55)
        Me.grpStatsXls.Controls.Add(Me.lblAmountXls)
        Me.grpStatsXls.Controls.Add(Me.label56)
        Me.grpStatsXls.Controls.Add(Me.lblFilesXls)
        Me.grpStatsXls.Location = New System.Drawing.Point(3, 3)
        Me.grpStatsXls.Size = New System.Drawing.Size(234, 212)
        Me.grpStatsXls.Text = Localization.StringTable.GetString524()
        Me.grpStatsXls.Visible = False
        '
        'label8
        '
        Me.label8.Location = New System.Drawing.Point(10, 22)
        Me.label8.Size = New System.Drawing.Size(140, 20)
        Me.label8.Text = Localization.StringTable.GetString190()
        '
        'lblWordsXls
        '
        Me.lblWordsXls.Location = New System.Drawing.Point(150, 22)
        Me.lblWordsXls.Size = New System.Drawing.Size(75, 20)
        Me.lblWordsXls.Text = Localization.StringTable.GetString186()
        Me.lblWordsXls.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label11
        '
        Me.label11.Location = New System.Drawing.Point(10, 48)
        Me.label11.Size = New System.Drawing.Size(140, 20)
        Me.label11.Text = Localization.StringTable.GetString191()
        '
        'lblLinesXls
        '
        Me.lblLinesXls.Location = New System.Drawing.Point(150, 48)
        Me.lblLinesXls.Size = New System.Drawing.Size(75, 20)
        Me.lblLinesXls.Text = Localization.StringTable.GetString186()
        Me.lblLinesXls.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label13
        '
        Me.label13.Location = New System.Drawing.Point(10, 74)
        Me.label13.Size = New System.Drawing.Size(140, 20)
        Me.label13.Text = Localization.StringTable.GetString193()
        '
        'lblPagesXls
        '
        Me.lblPagesXls.Location = New System.Drawing.Point(150, 74)
        Me.lblPagesXls.Size = New System.Drawing.Size(75, 20)
        Me.lblPagesXls.Text = Localization.StringTable.GetString186()
        Me.lblPagesXls.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label19
        '
        Me.label19.Location = New System.Drawing.Point(10, 100)
        Me.label19.Size = New System.Drawing.Size(140, 20)
        Me.label19.Text = Localization.StringTable.GetString216()
        '
        'lblCharsXls
        '
        Me.lblCharsXls.Location = New System.Drawing.Point(150, 100)
        Me.lblCharsXls.Size = New System.Drawing.Size(75, 20)
        Me.lblCharsXls.Text = Localization.StringTable.GetString186()
        Me.lblCharsXls.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label20
        '
        Me.label20.Location = New System.Drawing.Point(10, 126)
        Me.label20.Size = New System.Drawing.Size(140, 20)
        Me.label20.Text = Localization.StringTable.GetString217()
        '
        'lblCharsSpXls
        '
        Me.lblCharsSpXls.Location = New System.Drawing.Point(150, 126)
        Me.lblCharsSpXls.Size = New System.Drawing.Size(75, 20)
        Me.lblCharsSpXls.Text = Localization.StringTable.GetString186()
        Me.lblCharsSpXls.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label55
        '
        Me.label55.Location = New System.Drawing.Point(10, 152)
        Me.label55.Size = New System.Drawing.Size(140, 20)
        Me.label55.Text = Localization.StringTable.GetString23()
        '
        'lblAmountXls
        '
        Me.lblAmountXls.Location = New System.Drawing.Point(150, 152)
        Me.lblAmountXls.Size = New System.Drawing.Size(75, 20)
        Me.lblAmountXls.Text = Localization.StringTable.GetString186()
        Me.lblAmountXls.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label56
        '
        Me.label56.Location = New System.Drawing.Point(10, 178)
        Me.label56.Size = New System.Drawing.Size(140, 20)
        Me.label56.Text = Localization.StringTable.GetString19()
        '
        'lblFilesXls
        '
        Me.lblFilesXls.Location = New System.Drawing.Point(150, 178)
        Me.lblFilesXls.Size = New System.Drawing.Size(75, 20)
        Me.lblFilesXls.Text = Localization.StringTable.GetString186()
        Me.lblFilesXls.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpStatsPpt
        '
        Me.grpStatsPpt.Controls.Add(Me.label25)
        Me.grpStatsPpt.Controls.Add(Me.lblWordsPpt)
        Me.grpStatsPpt.Controls.Add(Me.label26)
        Me.grpStatsPpt.Controls.Add(Me.lblLinesPpt)
        Me.grpStatsPpt.Controls.Add(Me.label27)
        Me.grpStatsPpt.Controls.Add(Me.lblPagesPpt)
        Me.grpStatsPpt.Controls.Add(Me.label28)
        Me.grpStatsPpt.Controls.Add(Me.lblCharsPpt)
        Me.grpStatsPpt.Controls.Add(Me.label29)
        Me.grpStatsPpt.Controls.Add(Me.lblCharsSpPpt)
        Me.grpStatsPpt.Controls.Add(Me.label30)
        Me.grpStatsPpt.Controls.Add(Me.lblAmountPpt)
        Me.grpStatsPpt.Controls.Add(Me.label31)
        Me.grpStatsPpt.Controls.Add(Me.lblFilesPpt)
        Me.grpStatsPpt.Location = New System.Drawing.Point(3, 3)
        Me.grpStatsPpt.Size = New System.Drawing.Size(234, 212)
        Me.grpStatsPpt.Text = Localization.StringTable.GetString527()
        Me.grpStatsPpt.Visible = False
        '
        'label25
        '
        Me.label25.Location = New System.Drawing.Point(10, 22)
        Me.label25.Size = New System.Drawing.Size(140, 20)
        Me.label25.Text = Localization.StringTable.GetString190()
        '
        'lblWordsPpt
        '
        Me.lblWordsPpt.Location = New System.Drawing.Point(150, 22)
        Me.lblWordsPpt.Size = New System.Drawing.Size(75, 20)
        Me.lblWordsPpt.Text = Localization.StringTable.GetString186()
        Me.lblWordsPpt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label26
        '
        Me.label26.Location = New System.Drawing.Point(10, 48)
        Me.label26.Size = New System.Drawing.Size(140, 20)
        Me.label26.Text = Localization.StringTable.GetString191()
        '
        'lblLinesPpt
        '
        Me.lblLinesPpt.Location = New System.Drawing.Point(150, 48)
        Me.lblLinesPpt.Size = New System.Drawing.Size(75, 20)
        Me.lblLinesPpt.Text = Localization.StringTable.GetString186()
        Me.lblLinesPpt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label27
        '
        Me.label27.Location = New System.Drawing.Point(10, 74)
        Me.label27.Size = New System.Drawing.Size(140, 20)
        Me.label27.Text = Localization.StringTable.GetString193()
        '
        'lblPagesPpt
        '
        Me.lblPagesPpt.Location = New System.Drawing.Point(150, 74)
        Me.lblPagesPpt.Size = New System.Drawing.Size(75, 20)
        Me.lblPagesPpt.Text = Localization.StringTable.GetString186()
        Me.lblPagesPpt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label28
        '
        Me.label28.Location = New System.Drawing.Point(10, 100)
        Me.label28.Size = New System.Drawing.Size(140, 20)
        Me.label28.Text = Localization.StringTable.GetString216()
        '
        'lblCharsPpt
        '
        Me.lblCharsPpt.Location = New System.Drawing.Point(150, 100)
        Me.lblCharsPpt.Size = New System.Drawing.Size(75, 20)
        Me.lblCharsPpt.Text = Localization.StringTable.GetString186()
        Me.lblCharsPpt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label29
        '
        Me.label29.Location = New System.Drawing.Point(10, 126)
        Me.label29.Size = New System.Drawing.Size(140, 20)
        Me.label29.Text = Localization.StringTable.GetString217()
        '
        'lblCharsSpPpt
        '
        Me.lblCharsSpPpt.Location = New System.Drawing.Point(150, 126)
        Me.lblCharsSpPpt.Size = New System.Drawing.Size(75, 20)
        Me.lblCharsSpPpt.Text = Localization.StringTable.GetString186()
        Me.lblCharsSpPpt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label30
        '
        Me.label30.Location = New System.Drawing.Point(10, 152)
        Me.label30.Size = New System.Drawing.Size(140, 20)
        Me.label30.Text = Localization.StringTable.GetString23()
        '
        'lblAmountPpt
        '
        Me.lblAmountPpt.Location = New System.Drawing.Point(150, 152)
        Me.lblAmountPpt.Size = New System.Drawing.Size(75, 20)
        Me.lblAmountPpt.Text = Localization.StringTable.GetString186()
        Me.lblAmountPpt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label31
        '
        Me.label31.Location = New System.Drawing.Point(10, 178)
        Me.label31.Size = New System.Drawing.Size(140, 20)
        Me.label31.Text = Localization.StringTable.GetString19()
        '
        'lblFilesPpt
        '
        Me.lblFilesPpt.Location = New System.Drawing.Point(150, 178)
        Me.lblFilesPpt.Size = New System.Drawing.Size(75, 20)
        Me.lblFilesPpt.Text = Localization.StringTable.GetString186()
        Me.lblFilesPpt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpStatsPub
        '
        Me.grpStatsPub.Controls.Add(Me.label62)
        Me.grpStatsPub.Controls.Add(Me.lblWordsPub)
        Me.grpStatsPub.Controls.Add(Me.label67)
        Me.grpStatsPub.Controls.Add(Me.lblLinesPub)
        Me.grpStatsPub.Controls.Add(Me.label69)
        Me.grpStatsPub.Controls.Add(Me.lblPagesPub)
        Me.grpStatsPub.Controls.Add(Me.label72)
        Me.grpStatsPub.Controls.Add(Me.lblCharsPub)
        Me.grpStatsPub.Controls.Add(Me.label73)
        Me.grpStatsPub.Controls.Add(Me.lblCharsSpPub)
        Me.grpStatsPub.Controls.Add(Me.label74)
        Me.grpStatsPub.Controls.Add(Me.lblAmountPub)
        Me.grpStatsPub.Controls.Add(Me.label75)
        Me.grpStatsPub.Controls.Add(Me.lblFilesPub)
        Me.grpStatsPub.Location = New System.Drawing.Point(3, 3)
        Me.grpStatsPub.Size = New System.Drawing.Size(234, 212)
        Me.grpStatsPub.Text = Localization.StringTable.GetString530()
        Me.grpStatsPub.Visible = False
        '
        'label62
        '
        Me.label62.Location = New System.Drawing.Point(10, 22)
        Me.label62.Size = New System.Drawing.Size(140, 20)
        Me.label62.Text = Localization.StringTable.GetString190()
        '
        'lblWordsPub
        '
        Me.lblWordsPub.Location = New System.Drawing.Point(150, 22)
        Me.lblWordsPub.Size = New System.Drawing.Size(75, 20)
        Me.lblWordsPub.Text = Localization.StringTable.GetString186()
        Me.lblWordsPub.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label67
        '
        Me.label67.Location = New System.Drawing.Point(10, 48)
        Me.label67.Size = New System.Drawing.Size(140, 20)
        Me.label67.Text = Localization.StringTable.GetString191()
        '
        'lblLinesPub
        '
        Me.lblLinesPub.Location = New System.Drawing.Point(150, 48)
        Me.lblLinesPub.Size = New System.Drawing.Size(75, 20)
        Me.lblLinesPub.Text = Localization.StringTable.GetString186()
        Me.lblLinesPub.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label69
        '
        Me.label69.Location = New System.Drawing.Point(10, 74)
        Me.label69.Size = New System.Drawing.Size(140, 20)
        Me.label69.Text = Localization.StringTable.GetString193()
        '
        'lblPagesPub
        '
        Me.lblPagesPub.Location = New System.Drawing.Point(150, 74)
        Me.lblPagesPub.Size = New System.Drawing.Size(75, 20)
        Me.lblPagesPub.Text = Localization.StringTable.GetString186()
        Me.lblPagesPub.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label72
        '
        Me.label72.Location = New System.Drawing.Point(10, 100)
        Me.label72.Size = New System.Drawing.Size(140, 20)
        Me.label72.Text = Localization.StringTable.GetString216()
        '
        'lblCharsPub
        '
        Me.lblCharsPub.Location = New System.Drawing.Point(150, 100)
        Me.lblCharsPub.Size = New System.Drawing.Size(75, 20)
        Me.lblCharsPub.Text = Localization.StringTable.GetString186()
        Me.lblCharsPub.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label73
        '
        Me.label73.Location = New System.Drawing.Point(10, 126)
        Me.label73.Size = New System.Drawing.Size(140, 20)
        Me.label73.Text = Localization.StringTable.GetString217()
        '
        'lblCharsSpPub
        '
        Me.lblCharsSpPub.Location = New System.Drawing.Point(150, 126)
        Me.lblCharsSpPub.Size = New System.Drawing.Size(75, 20)
        Me.lblCharsSpPub.Text = Localization.StringTable.GetString186()
        Me.lblCharsSpPub.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label74
        '
        Me.label74.Location = New System.Drawing.Point(10, 152)
        Me.label74.Size = New System.Drawing.Size(140, 20)
        Me.label74.Text = Localization.StringTable.GetString23()
        '
        'lblAmountPub
        '
        Me.lblAmountPub.Location = New System.Drawing.Point(150, 152)
        Me.lblAmountPub.Size = New System.Drawing.Size(75, 20)
        Me.lblAmountPub.Text = Localization.StringTable.GetString186()
        Me.lblAmountPub.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label75
        '
        Me.label75.Location = New System.Drawing.Point(10, 178)
        Me.label75.Size = New System.Drawing.Size(140, 20)
        Me.label75.Text = Localization.StringTable.GetString19()
        '
        'lblFilesPub
        '
        Me.lblFilesPub.Location = New System.Drawing.Point(150, 178)
        Me.lblFilesPub.Size = New System.Drawing.Size(75, 20)
        Me.lblFilesPub.Text = Localization.StringTable.GetString186()
        Me.lblFilesPub.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpStatsPdf
        '
        Me.grpStatsPdf.Controls.Add(Me.label32)
        Me.grpStatsPdf.Controls.Add(Me.lblWordsPdf)
        Me.grpStatsPdf.Controls.Add(Me.label33)
        Me.grpStatsPdf.Controls.Add(Me.lblLinesPdf)
        Me.grpStatsPdf.Controls.Add(Me.label34)
        Me.grpStatsPdf.Controls.Add(Me.lblPagesPdf)
        Me.grpStatsPdf.Controls.Add(Me.label35)
        Me.grpStatsPdf.Controls.Add(Me.lblCharsPdf)
        Me.grpStatsPdf.Controls.Add(Me.label36)
        Me.grpStatsPdf.Controls.Add(Me.lblCharsSpPdf)
        Me.grpStatsPdf.Controls.Add(Me.label37)
        Me.grpStatsPdf.Controls.Add(Me.lblAmountPdf)
        Me.grpStatsPdf.Controls.Add(Me.label38)
        Me.grpStatsPdf.Controls.Add(Me.lblFilesPdf)
        Me.grpStatsPdf.Location = New System.Drawing.Point(3, 3)
        Me.grpStatsPdf.Size = New System.Drawing.Size(234, 212)
        Me.grpStatsPdf.Text = Localization.StringTable.GetString533()
        Me.grpStatsPdf.Visible = False
        '
        'label32
        '
        Me.label32.Location = New System.Drawing.Point(10, 22)
        Me.label32.Size = New System.Drawing.Size(140, 20)
        Me.label32.Text = Localization.StringTable.GetString190()
        '
        'lblWordsPdf
        '
        Me.lblWordsPdf.Location = New System.Drawing.Point(150, 22)
        Me.lblWordsPdf.Size = New System.Drawing.Size(75, 20)
        Me.lblWordsPdf.Text = Localization.StringTable.GetString186()
        Me.lblWordsPdf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label33
        '
        Me.label33.Location = New System.Drawing.Point(10, 48)
        Me.label33.Size = New System.Drawing.Size(140, 20)
        Me.label33.Text = Localization.StringTable.GetString191()
        '
        'lblLinesPdf
        '
        Me.lblLinesPdf.Location = New System.Drawing.Point(150, 48)
        Me.lblLinesPdf.Size = New System.Drawing.Size(75, 20)
        Me.lblLinesPdf.Text = Localization.StringTable.GetString186()
        Me.lblLinesPdf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label34
        '
        Me.label34.Location = New System.Drawing.Point(10, 74)
        Me.label34.Size = New System.Drawing.Size(140, 20)
        Me.label34.Text = Localization.StringTable.GetString193()
        '
        'lblPagesPdf
        '
        Me.lblPagesPdf.Location = New System.Drawing.Point(150, 74)
        Me.lblPagesPdf.Size = New System.Drawing.Size(75, 20)
        Me.lblPagesPdf.Text = Localization.StringTable.GetString186()
        Me.lblPagesPdf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label35
        '
        Me.label35.Location = New System.Drawing.Point(10, 100)
        Me.label35.Size = New System.Drawing.Size(140, 20)
        Me.label35.Text = Localization.StringTable.GetString216()
        '
        'lblCharsPdf
        '
        Me.lblCharsPdf.Location = New System.Drawing.Point(150, 100)
        Me.lblCharsPdf.Size = New System.Drawing.Size(75, 20)
        Me.lblCharsPdf.Text = Localization.StringTable.GetString186()
        Me.lblCharsPdf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label36
        '
        Me.label36.Location = New System.Drawing.Point(10, 126)
        Me.label36.Size = New System.Drawing.Size(140, 20)
        Me.label36.Text = Localization.StringTable.GetString217()
        '
        'lblCharsSpPdf
        '
        Me.lblCharsSpPdf.Location = New System.Drawing.Point(150, 126)
        Me.lblCharsSpPdf.Size = New System.Drawing.Size(75, 20)
        Me.lblCharsSpPdf.Text = Localization.StringTable.GetString186()
        Me.lblCharsSpPdf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label37
        '
        Me.label37.Location = New System.Drawing.Point(10, 152)
        Me.label37.Size = New System.Drawing.Size(140, 20)
        Me.label37.Text = Localization.StringTable.GetString23()
        '
        'lblAmountPdf
        '
        Me.lblAmountPdf.Location = New System.Drawing.Point(150, 152)
        Me.lblAmountPdf.Size = New System.Drawing.Size(75, 20)
        Me.lblAmountPdf.Text = Localization.StringTable.GetString186()
        Me.lblAmountPdf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label38
        '
        Me.label38.Location = New System.Drawing.Point(10, 178)
        Me.label38.Size = New System.Drawing.Size(140, 20)
        Me.label38.Text = Localization.StringTable.GetString19()
        '
        'lblFilesPdf
        '
        Me.lblFilesPdf.Location = New System.Drawing.Point(150, 178)
        Me.lblFilesPdf.Size = New System.Drawing.Size(75, 20)
        Me.lblFilesPdf.Text = Localization.StringTable.GetString186()
        Me.lblFilesPdf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpStatsOther
        '
        Me.grpStatsOther.Controls.Add(Me.label39)
        Me.grpStatsOther.Controls.Add(Me.lblWordsOther)
        Me.grpStatsOther.Controls.Add(Me.label40)
        Me.grpStatsOther.Controls.Add(Me.lblLinesOther)
        Me.grpStatsOther.Controls.Add(Me.label41)
        Me.grpStatsOther.Controls.Add(Me.lblPagesOther)
        Me.grpStatsOther.Controls.Add(Me.label42)
        Me.grpStatsOther.Controls.Add(Me.lblCharsOther)
        Me.grpStatsOther.Controls.Add(Me.label43)
        Me.grpStatsOther.Controls.Add(Me.lblCharsSpOther)
        Me.grpStatsOther.Controls.Add(Me.label44)
        Me.grpStatsOther.Controls.Add(Me.lblAmountOther)
        Me.grpStatsOther.Controls.Add(Me.label45)
        Me.grpStatsOther.Controls.Add(Me.lblFilesOther)
        Me.grpStatsOther.Location = New System.Drawing.Point(3, 3)
        Me.grpStatsOther.Size = New System.Drawing.Size(234, 212)
        Me.grpStatsOther.Text = Localization.StringTable.GetString536()
        Me.grpStatsOther.Visible = False
        '
        'label39
        '
        Me.label39.Location = New System.Drawing.Point(10, 22)
        Me.label39.Size = New System.Drawing.Size(140, 20)
        Me.label39.Text = Localization.StringTable.GetString190()
        '
        'lblWordsOther
        '
        Me.lblWordsOther.Location = New System.Drawing.Point(150, 22)
        Me.lblWordsOther.Size = New System.Drawing.Size(75, 20)
        Me.lblWordsOther.Text = Localization.StringTable.GetString186()
        Me.lblWordsOther.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label40
        '
        Me.label40.Location = New System.Drawing.Point(10, 48)
        Me.label40.Size = New System.Drawing.Size(140, 20)
        Me.label40.Text = Localization.StringTable.GetString191()
        '
        'lblLinesOther
        '
        Me.lblLinesOther.Location = New System.Drawing.Point(150, 48)
        Me.lblLinesOther.Size = New System.Drawing.Size(75, 20)
        Me.lblLinesOther.Text = Localization.StringTable.GetString186()
        Me.lblLinesOther.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label41
        '
        Me.label41.Location = New System.Drawing.Point(10, 74)
        Me.label41.Size = New System.Drawing.Size(140, 20)
        Me.label41.Text = Localization.StringTable.GetString193()
        '
        'lblPagesOther
        '
        Me.lblPagesOther.Location = New System.Drawing.Point(150, 74)
        Me.lblPagesOther.Size = New System.Drawing.Size(75, 20)
        Me.lblPagesOther.Text = Localization.StringTable.GetString186()
        Me.lblPagesOther.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label42
        '
        Me.label42.Location = New System.Drawing.Point(10, 100)
        Me.label42.Size = New System.Drawing.Size(140, 20)
        Me.label42.Text = Localization.StringTable.GetString216()
        '
        'lblCharsOther
        '
        Me.lblCharsOther.Location = New System.Drawing.Point(150, 100)
        Me.lblCharsOther.Size = New System.Drawing.Size(75, 20)
        Me.lblCharsOther.Text = Localization.StringTable.GetString186()
        Me.lblCharsOther.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label43
        '
        Me.label43.Location = New System.Drawing.Point(10, 126)
        Me.label43.Size = New System.Drawing.Size(140, 20)
        Me.label43.Text = Localization.StringTable.GetString217()
        '
        'lblCharsSpOther
        '
        Me.lblCharsSpOther.Location = New System.Drawing.Point(150, 126)
        Me.lblCharsSpOther.Size = New System.Drawing.Size(75, 20)
        Me.lblCharsSpOther.Text = Localization.StringTable.GetString186()
        Me.lblCharsSpOther.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label44
        '
        Me.label44.Location = New System.Drawing.Point(10, 152)
        Me.label44.Size = New System.Drawing.Size(140, 20)
        Me.label44.Text = Localization.StringTable.GetString23()
        '
        'lblAmountOther
        '
        Me.lblAmountOther.Location = New System.Drawing.Point(150, 152)
        Me.lblAmountOther.Size = New System.Drawing.Size(75, 20)
        Me.lblAmountOther.Text = Localization.StringTable.GetString186()
        Me.lblAmountOther.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label45
        '
        Me.label45.Location = New System.Drawing.Point(10, 178)
        Me.label45.Size = New System.Drawing.Size(140, 20)
        Me.label45.Text = Localization.StringTable.GetString19()
        '
        'lblFilesOther
        '
        Me.lblFilesOther.Location = New System.Drawing.Point(150, 178)
        Me.lblFilesOther.Size = New System.Drawing.Size(75, 20)
        Me.lblFilesOther.Text = Localization.StringTable.GetString186()
        Me.lblFilesOther.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpButtons
        '
        Me.grpButtons.Controls.Add(Me.btnStartCounting)
        Me.grpButtons.Controls.Add(Me.ExportButton)
        Me.grpButtons.Controls.Add(Me.btnExportStats)
        Me.grpButtons.Controls.Add(Me.Button3)
        Me.grpButtons.Controls.Add(Me.cmdExit)
        Me.grpButtons.Location = New System.Drawing.Point(3, 222)
        Me.grpButtons.Size = New System.Drawing.Size(234, 170)
        '
        'btnStartCounting
        '
        Me.btnStartCounting.Location = New System.Drawing.Point(3, 3)
        Me.btnStartCounting.Size = New System.Drawing.Size(228, 28)
        Me.btnStartCounting.Text = Localization.StringTable.GetString7()
        '
        'ExportButton
        '
        Me.ExportButton.Location = New System.Drawing.Point(3, 35)
        Me.ExportButton.Size = New System.Drawing.Size(228, 28)
        Me.ExportButton.Text = Localization.StringTable.GetString4()
        '
        'btnExportStats
        '
        Me.btnExportStats.Location = New System.Drawing.Point(3, 67)
        Me.btnExportStats.Size = New System.Drawing.Size(228, 28)
        Me.btnExportStats.Text = Localization.StringTable.GetString5()
        Me.btnExportStats.Enabled = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(3, 99)
        Me.Button3.Size = New System.Drawing.Size(228, 28)
        Me.Button3.Text = Localization.StringTable.GetString24()
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(3, 131)
        Me.cmdExit.Size = New System.Drawing.Size(228, 28)
        Me.cmdExit.Text = Localization.StringTable.GetString992()
        '
        'groupBox2
        '
        Me.groupBox2.Controls.Add(Me.LineUnitLabel)
        Me.groupBox2.Controls.Add(Me.txtLine)
        Me.groupBox2.Controls.Add(Me.cmbLineUnit)
        Me.groupBox2.Controls.Add(Me.PageUnitLabel)
        Me.groupBox2.Controls.Add(Me.txtPage)
        Me.groupBox2.Controls.Add(Me.cmbPageUnit)
        Me.groupBox2.Controls.Add(Me.cmdRefreshReport)
        Me.groupBox2.Location = New System.Drawing.Point(12, 12)
        Me.groupBox2.Size = New System.Drawing.Size(460, 130)
        Me.groupBox2.Text = Localization.StringTable.GetString25()
        '
        'LineUnitLabel
        '
        Me.LineUnitLabel.Location = New System.Drawing.Point(15, 30)
        Me.LineUnitLabel.Size = New System.Drawing.Size(100, 20)
        Me.LineUnitLabel.Text = Localization.StringTable.GetString26()
        '
        'txtLine
        '
        Me.txtLine.Location = New System.Drawing.Point(120, 27)
        Me.txtLine.Size = New System.Drawing.Size(70, 20)
        Me.txtLine.Text = Localization.StringTable.GetString27()
        '
        'cmbLineUnit
        '
        Me.cmbLineUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLineUnit.Items.AddRange(New Object() {Localization.StringTable.GetString216(), Localization.StringTable.GetString196(), Localization.StringTable.GetString190()})
        Me.cmbLineUnit.Location = New System.Drawing.Point(200, 27)
        Me.cmbLineUnit.Size = New System.Drawing.Size(240, 21)
        '
        'PageUnitLabel
        '
        Me.PageUnitLabel.Location = New System.Drawing.Point(15, 60)
        Me.PageUnitLabel.Size = New System.Drawing.Size(100, 20)
        Me.PageUnitLabel.Text = Localization.StringTable.GetString28()
        '
        'txtPage
        '
        Me.txtPage.Location = New System.Drawing.Point(120, 57)
        Me.txtPage.Size = New System.Drawing.Size(70, 20)
        Me.txtPage.Text = Localization.StringTable.GetString29()
        '
        'cmbPageUnit
        '
        Me.cmbPageUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPageUnit.Items.AddRange(New Object() {Localization.StringTable.GetString216(), Localization.StringTable.GetString196(), Localization.StringTable.GetString190(), Localization.StringTable.GetString220()})
        Me.cmbPageUnit.Location = New System.Drawing.Point(200, 57)
        Me.cmbPageUnit.Size = New System.Drawing.Size(240, 21)
        '
        'cmdRefreshReport
        '
        Me.cmdRefreshReport.Location = New System.Drawing.Point(120, 90)
        Me.cmdRefreshReport.Size = New System.Drawing.Size(320, 28)
        Me.cmdRefreshReport.Text = Localization.StringTable.GetString30()
        '
        'groupBox3
        '
        Me.groupBox3.Controls.Add(Me.RateLabel)
        Me.groupBox3.Controls.Add(Me.txtRate)
        Me.groupBox3.Controls.Add(Me.label18)
        Me.groupBox3.Controls.Add(Me.cmbRateUnit)
        Me.groupBox3.Controls.Add(Me.Label1)
        Me.groupBox3.Controls.Add(Me.cmbCurrency)
        Me.groupBox3.Controls.Add(Me.Label14)
        Me.groupBox3.Controls.Add(Me.txtTax)
        Me.groupBox3.Controls.Add(Me.FileLabel)
        Me.groupBox3.Controls.Add(Me.txtDiscount)
        Me.groupBox3.Controls.Add(Me.cmdRefreshAmount)
        Me.groupBox3.Location = New System.Drawing.Point(12, 150)
        Me.groupBox3.Size = New System.Drawing.Size(460, 190)
        Me.groupBox3.Text = Localization.StringTable.GetString31()
        '
        'RateLabel
        '
        Me.RateLabel.Location = New System.Drawing.Point(15, 30)
        Me.RateLabel.Size = New System.Drawing.Size(100, 20)
        Me.RateLabel.Text = Localization.StringTable.GetString32()
        '
        'txtRate
        '
        Me.txtRate.Location = New System.Drawing.Point(120, 27)
        Me.txtRate.Size = New System.Drawing.Size(70, 20)
        Me.txtRate.Text = Localization.StringTable.GetString293()
        '
        'label18
        '
        Me.label18.Location = New System.Drawing.Point(200, 30)
        Me.label18.Size = New System.Drawing.Size(40, 20)
        Me.label18.Text = Localization.StringTable.GetString33()
        '
        'cmbRateUnit
        '
        Me.cmbRateUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRateUnit.Items.AddRange(New Object() {Localization.StringTable.GetString190(), Localization.StringTable.GetString216(), Localization.StringTable.GetString217(), Localization.StringTable.GetString191(), Localization.StringTable.GetString193()})
        Me.cmbRateUnit.Location = New System.Drawing.Point(240, 27)
        Me.cmbRateUnit.Size = New System.Drawing.Size(200, 21)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(15, 60)
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.Text = Localization.StringTable.GetString34()
        '
        'cmbCurrency
        '
        Me.cmbCurrency.Items.AddRange(New Object() {Localization.StringTable.GetString35(), Localization.StringTable.GetString36(), Localization.StringTable.GetString37()})
        Me.cmbCurrency.Location = New System.Drawing.Point(120, 57)
        Me.cmbCurrency.Size = New System.Drawing.Size(120, 21)
        Me.cmbCurrency.Text = Localization.StringTable.GetString35()
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(15, 90)
        Me.Label14.Size = New System.Drawing.Size(100, 20)
        Me.Label14.Text = Localization.StringTable.GetString38()
        '
        'txtTax
        '
        Me.txtTax.Location = New System.Drawing.Point(120, 87)
        Me.txtTax.Size = New System.Drawing.Size(70, 20)
        Me.txtTax.Text = Localization.StringTable.GetString186()
        '
        'FileLabel
        '
        Me.FileLabel.Location = New System.Drawing.Point(15, 120)
        Me.FileLabel.Size = New System.Drawing.Size(100, 20)
        Me.FileLabel.Text = Localization.StringTable.GetString39()
        '
        'txtDiscount
        '
        Me.txtDiscount.Location = New System.Drawing.Point(120, 117)
        Me.txtDiscount.Size = New System.Drawing.Size(70, 20)
        Me.txtDiscount.Text = Localization.StringTable.GetString186()
        '
        'cmdRefreshAmount
        '
        Me.cmdRefreshAmount.Location = New System.Drawing.Point(120, 150)
        Me.cmdRefreshAmount.Size = New System.Drawing.Size(320, 28)
        Me.cmdRefreshAmount.Text = Localization.StringTable.GetString40()
        '
        'groupBox4
        '
        Me.groupBox4.Controls.Add(Me.chkAuto)
        Me.groupBox4.Controls.Add(Me.chkAllSorting)
        Me.groupBox4.Controls.Add(Me.chkAllowResizing)
        Me.groupBox4.Controls.Add(Me.chkFolderOptions)
        Me.groupBox4.Location = New System.Drawing.Point(490, 12)
        Me.groupBox4.Size = New System.Drawing.Size(460, 130)
        Me.groupBox4.Text = Localization.StringTable.GetString41()
        '
        'chkAuto
        '
        Me.chkAuto.Location = New System.Drawing.Point(15, 25)
        Me.chkAuto.Size = New System.Drawing.Size(430, 22)
        Me.chkAuto.Text = Localization.StringTable.GetString42()
        '
        'chkAllSorting
        '
        Me.chkAllSorting.Location = New System.Drawing.Point(15, 50)
        Me.chkAllSorting.Size = New System.Drawing.Size(430, 22)
        Me.chkAllSorting.Text = Localization.StringTable.GetString43()
        Me.chkAllSorting.Checked = True
        '
        'chkAllowResizing
        '
        Me.chkAllowResizing.Location = New System.Drawing.Point(15, 75)
        Me.chkAllowResizing.Size = New System.Drawing.Size(430, 22)
        Me.chkAllowResizing.Text = Localization.StringTable.GetString44()
        '
        'chkFolderOptions
        '
        Me.chkFolderOptions.Location = New System.Drawing.Point(15, 100)
        Me.chkFolderOptions.Size = New System.Drawing.Size(430, 22)
        Me.chkFolderOptions.Text = Localization.StringTable.GetString46()
        Me.chkFolderOptions.Checked = True
        '
        'groupBox5
        '
        Me.groupBox5.Controls.Add(Me.chkExcelShapes)
        Me.groupBox5.Controls.Add(Me.chkOtherSlides)
        Me.groupBox5.Location = New System.Drawing.Point(490, 150)
        Me.groupBox5.Size = New System.Drawing.Size(460, 80)
        Me.groupBox5.Text = Localization.StringTable.GetString47()
        '
        'chkExcelShapes
        '
        Me.chkExcelShapes.Location = New System.Drawing.Point(15, 25)
        Me.chkExcelShapes.Size = New System.Drawing.Size(430, 22)
        Me.chkExcelShapes.Text = Localization.StringTable.GetString48()
        '
        'chkOtherSlides
        '
        Me.chkOtherSlides.Location = New System.Drawing.Point(15, 50)
        Me.chkOtherSlides.Size = New System.Drawing.Size(430, 22)
        Me.chkOtherSlides.Text = Localization.StringTable.GetString49()
        '
        'BackButton
        '
        Me.BackButton.Location = New System.Drawing.Point(490, 250)
        Me.BackButton.Size = New System.Drawing.Size(200, 28)
        Me.BackButton.Text = Localization.StringTable.GetString50()
        '
        'panelFileProcessing
        '
        Me.panelFileProcessing.Controls.Add(Me.lblProcessStatus)
        Me.panelFileProcessing.Controls.Add(Me.pb1)
        Me.panelFileProcessing.Controls.Add(Me.cmdStop)
        Me.panelFileProcessing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFileProcessing.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelFileProcessing.Location = New System.Drawing.Point(375, 230)
        Me.panelFileProcessing.Size = New System.Drawing.Size(250, 120)
        Me.panelFileProcessing.Visible = False
        '
        'lblProcessStatus
        '
        Me.lblProcessStatus.Location = New System.Drawing.Point(10, 15)
        Me.lblProcessStatus.Size = New System.Drawing.Size(228, 20)
        Me.lblProcessStatus.Text = Localization.StringTable.GetString81()
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(10, 45)
        Me.pb1.Size = New System.Drawing.Size(228, 20)
        '
        'cmdStop
        '
        Me.cmdStop.Location = New System.Drawing.Point(85, 78)
        Me.cmdStop.Size = New System.Drawing.Size(80, 28)
        Me.cmdStop.Text = Localization.StringTable.GetString51()
        '
        'panelSearchDir
        '
        Me.panelSearchDir.Controls.Add(Me.label63)
        Me.panelSearchDir.Controls.Add(Me.label64)
        Me.panelSearchDir.Controls.Add(Me.lblSelectedDir)
        Me.panelSearchDir.Controls.Add(Me.gbxLoadOptions)
        Me.panelSearchDir.Controls.Add(Me.panel82)
        Me.panelSearchDir.Controls.Add(Me.btnLoadFiles)
        Me.panelSearchDir.Controls.Add(Me.btnChangeFolder)
        Me.panelSearchDir.Controls.Add(Me.btnCancelSer)
        Me.panelSearchDir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelSearchDir.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelSearchDir.Location = New System.Drawing.Point(300, 140)
        Me.panelSearchDir.Size = New System.Drawing.Size(400, 420)
        Me.panelSearchDir.Visible = False
        '
        'label63
        '
        Me.label63.Location = New System.Drawing.Point(10, 10)
        Me.label63.Size = New System.Drawing.Size(378, 20)
        Me.label63.Text = Localization.StringTable.GetString52()
        '
        'label64
        '
        Me.label64.Location = New System.Drawing.Point(10, 40)
        Me.label64.Size = New System.Drawing.Size(60, 20)
        Me.label64.Text = Localization.StringTable.GetString53()
        '
        'lblSelectedDir
        '
        Me.lblSelectedDir.Location = New System.Drawing.Point(70, 40)
        Me.lblSelectedDir.Size = New System.Drawing.Size(318, 36)
        Me.lblSelectedDir.Text = Localization.StringTable.GetString81()
        '
        'gbxLoadOptions
        '
        Me.gbxLoadOptions.Controls.Add(Me.chkAllFilesSerOn)
        Me.gbxLoadOptions.Controls.Add(Me.chkWordFiles)
        Me.gbxLoadOptions.Controls.Add(Me.chkExcelFiles)
        Me.gbxLoadOptions.Controls.Add(Me.chkPowerpointFiles)
        Me.gbxLoadOptions.Controls.Add(Me.chkPDFFiles)
        Me.gbxLoadOptions.Controls.Add(Me.chkPublisherFiles)
        Me.gbxLoadOptions.Controls.Add(Me.chkTextFiles)
        Me.gbxLoadOptions.Controls.Add(Me.chkLoadOnly)
        Me.gbxLoadOptions.Controls.Add(Me.cmbLoadOnly)
        Me.gbxLoadOptions.Location = New System.Drawing.Point(10, 80)
        Me.gbxLoadOptions.Size = New System.Drawing.Size(378, 170)
        Me.gbxLoadOptions.Text = Localization.StringTable.GetString54()
        '
        'chkAllFilesSerOn
        '
        Me.chkAllFilesSerOn.Location = New System.Drawing.Point(15, 22)
        Me.chkAllFilesSerOn.Size = New System.Drawing.Size(160, 22)
        Me.chkAllFilesSerOn.Text = Localization.StringTable.GetString501()
        Me.chkAllFilesSerOn.Checked = True
        '
        'chkWordFiles
        '
        Me.chkWordFiles.Location = New System.Drawing.Point(15, 47)
        Me.chkWordFiles.Size = New System.Drawing.Size(160, 22)
        Me.chkWordFiles.Text = Localization.StringTable.GetString521()
        '
        'chkExcelFiles
        '
        Me.chkExcelFiles.Location = New System.Drawing.Point(15, 72)
        Me.chkExcelFiles.Size = New System.Drawing.Size(160, 22)
        Me.chkExcelFiles.Text = Localization.StringTable.GetString524()
        '
        'chkPowerpointFiles
        '
        Me.chkPowerpointFiles.Location = New System.Drawing.Point(15, 97)
        Me.chkPowerpointFiles.Size = New System.Drawing.Size(160, 22)
        Me.chkPowerpointFiles.Text = Localization.StringTable.GetString527()
        '
        'chkPDFFiles
        '
        Me.chkPDFFiles.Location = New System.Drawing.Point(190, 47)
        Me.chkPDFFiles.Size = New System.Drawing.Size(170, 22)
        Me.chkPDFFiles.Text = Localization.StringTable.GetString533()
        '
        'chkPublisherFiles
        '
        Me.chkPublisherFiles.Location = New System.Drawing.Point(190, 72)
        Me.chkPublisherFiles.Size = New System.Drawing.Size(170, 22)
        Me.chkPublisherFiles.Text = Localization.StringTable.GetString530()
        '
        'chkTextFiles
        '
        Me.chkTextFiles.Location = New System.Drawing.Point(190, 97)
        Me.chkTextFiles.Size = New System.Drawing.Size(170, 22)
        Me.chkTextFiles.Text = Localization.StringTable.GetString55()
        '
        'chkLoadOnly
        '
        Me.chkLoadOnly.Location = New System.Drawing.Point(15, 132)
        Me.chkLoadOnly.Size = New System.Drawing.Size(170, 22)
        Me.chkLoadOnly.Text = Localization.StringTable.GetString56()
        '
        'cmbLoadOnly
        '
        Me.cmbLoadOnly.Enabled = False
        Me.cmbLoadOnly.Items.AddRange(New Object() {Localization.StringTable.GetString57(), Localization.StringTable.GetString58(), Localization.StringTable.GetString59()})
        Me.cmbLoadOnly.Location = New System.Drawing.Point(190, 131)
        Me.cmbLoadOnly.Size = New System.Drawing.Size(120, 21)
        '
        'panel82
        '
        Me.panel82.Controls.Add(Me.optNativeDirectory)
        Me.panel82.Controls.Add(Me.optAllDirectories)
        Me.panel82.Location = New System.Drawing.Point(10, 260)
        Me.panel82.Size = New System.Drawing.Size(378, 60)
        '
        'optNativeDirectory
        '
        Me.optNativeDirectory.Location = New System.Drawing.Point(5, 5)
        Me.optNativeDirectory.Size = New System.Drawing.Size(360, 22)
        Me.optNativeDirectory.Text = Localization.StringTable.GetString60()
        Me.optNativeDirectory.Checked = True
        '
        'optAllDirectories
        '
        Me.optAllDirectories.Location = New System.Drawing.Point(5, 30)
        Me.optAllDirectories.Size = New System.Drawing.Size(360, 22)
        Me.optAllDirectories.Text = Localization.StringTable.GetString61()
        '
        'btnLoadFiles
        '
        Me.btnLoadFiles.Location = New System.Drawing.Point(10, 375)
        Me.btnLoadFiles.Size = New System.Drawing.Size(120, 28)
        Me.btnLoadFiles.Text = Localization.StringTable.GetString63()
        '
        'btnChangeFolder
        '
        Me.btnChangeFolder.Location = New System.Drawing.Point(140, 375)
        Me.btnChangeFolder.Size = New System.Drawing.Size(120, 28)
        Me.btnChangeFolder.Text = Localization.StringTable.GetString64()
        '
        'btnCancelSer
        '
        Me.btnCancelSer.Location = New System.Drawing.Point(270, 375)
        Me.btnCancelSer.Size = New System.Drawing.Size(118, 28)
        Me.btnCancelSer.Text = Localization.StringTable.GetString66()
        '
        'panelReport
        '
        Me.panelReport.Controls.Add(Me.label49)
        Me.panelReport.Controls.Add(Me.optDocReport)
        Me.panelReport.Controls.Add(Me.optXlReport)
        Me.panelReport.Controls.Add(Me.chkAllFilesReport)
        Me.panelReport.Controls.Add(Me.chkActiveListReport)
        Me.panelReport.Controls.Add(Me.btnOpenReport)
        Me.panelReport.Controls.Add(Me.btnCancelReport)
        Me.panelReport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelReport.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelReport.Location = New System.Drawing.Point(350, 200)
        Me.panelReport.Size = New System.Drawing.Size(300, 260)
        Me.panelReport.Visible = False
        '
        'label49
        '
        Me.label49.Location = New System.Drawing.Point(10, 10)
        Me.label49.Size = New System.Drawing.Size(278, 20)
        Me.label49.Text = Localization.StringTable.GetString931()
        '
        'optDocReport
        '
        Me.optDocReport.Location = New System.Drawing.Point(15, 40)
        Me.optDocReport.Size = New System.Drawing.Size(270, 22)
        Me.optDocReport.Text = Localization.StringTable.GetString67()
        Me.optDocReport.Checked = True
        '
        'optXlReport
        '
        Me.optXlReport.Location = New System.Drawing.Point(15, 65)
        Me.optXlReport.Size = New System.Drawing.Size(270, 22)
        Me.optXlReport.Text = Localization.StringTable.GetString68()
        '
        'chkAllFilesReport
        '
        Me.chkAllFilesReport.Location = New System.Drawing.Point(15, 110)
        Me.chkAllFilesReport.Size = New System.Drawing.Size(270, 22)
        Me.chkAllFilesReport.Text = Localization.StringTable.GetString501()
        Me.chkAllFilesReport.Checked = True
        '
        'chkActiveListReport
        '
        Me.chkActiveListReport.Location = New System.Drawing.Point(15, 135)
        Me.chkActiveListReport.Size = New System.Drawing.Size(270, 22)
        Me.chkActiveListReport.Text = Localization.StringTable.GetString69()
        '
        'btnOpenReport
        '
        Me.btnOpenReport.Location = New System.Drawing.Point(40, 210)
        Me.btnOpenReport.Size = New System.Drawing.Size(100, 28)
        Me.btnOpenReport.Text = Localization.StringTable.GetString70()
        '
        'btnCancelReport
        '
        Me.btnCancelReport.Location = New System.Drawing.Point(160, 210)
        Me.btnCancelReport.Size = New System.Drawing.Size(100, 28)
        Me.btnCancelReport.Text = Localization.StringTable.GetString66()
        '
        'panelStats
        '
        Me.panelStats.Controls.Add(Me.label50)
        Me.panelStats.Controls.Add(Me.optNotepadStats)
        Me.panelStats.Controls.Add(Me.optWordStats)
        Me.panelStats.Controls.Add(Me.optBrowserStats)
        Me.panelStats.Controls.Add(Me.chkAllFilesStats)
        Me.panelStats.Controls.Add(Me.chkActiveListStats)
        Me.panelStats.Controls.Add(Me.lblTaxStats)
        Me.panelStats.Controls.Add(Me.txtTaxStats)
        Me.panelStats.Controls.Add(Me.lblDiscountStats)
        Me.panelStats.Controls.Add(Me.txtDiscountStats)
        Me.panelStats.Controls.Add(Me.txtTemp)
        Me.panelStats.Controls.Add(Me.btnOpenStats)
        Me.panelStats.Controls.Add(Me.btnCancelStats)
        Me.panelStats.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelStats.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelStats.Location = New System.Drawing.Point(350, 150)
        Me.panelStats.Size = New System.Drawing.Size(300, 380)
        Me.panelStats.Visible = False
        '
        'label50
        '
        Me.label50.Location = New System.Drawing.Point(10, 10)
        Me.label50.Size = New System.Drawing.Size(278, 20)
        Me.label50.Text = Localization.StringTable.GetString957()
        '
        'optNotepadStats
        '
        Me.optNotepadStats.Location = New System.Drawing.Point(15, 35)
        Me.optNotepadStats.Size = New System.Drawing.Size(270, 22)
        Me.optNotepadStats.Text = Localization.StringTable.GetString71()
        Me.optNotepadStats.Checked = True
        '
        'optWordStats
        '
        Me.optWordStats.Location = New System.Drawing.Point(15, 58)
        Me.optWordStats.Size = New System.Drawing.Size(270, 22)
        Me.optWordStats.Text = Localization.StringTable.GetString73()
        '
        'optBrowserStats
        '
        Me.optBrowserStats.Location = New System.Drawing.Point(15, 81)
        Me.optBrowserStats.Size = New System.Drawing.Size(270, 22)
        Me.optBrowserStats.Text = Localization.StringTable.GetString74()
        '
        'chkAllFilesStats
        '
        Me.chkAllFilesStats.Location = New System.Drawing.Point(15, 110)
        Me.chkAllFilesStats.Size = New System.Drawing.Size(270, 22)
        Me.chkAllFilesStats.Text = Localization.StringTable.GetString501()
        Me.chkAllFilesStats.Checked = True
        '
        'chkActiveListStats
        '
        Me.chkActiveListStats.Location = New System.Drawing.Point(15, 133)
        Me.chkActiveListStats.Size = New System.Drawing.Size(270, 22)
        Me.chkActiveListStats.Text = Localization.StringTable.GetString69()
        '
        'lblTaxStats
        '
        Me.lblTaxStats.Location = New System.Drawing.Point(15, 165)
        Me.lblTaxStats.Size = New System.Drawing.Size(100, 20)
        Me.lblTaxStats.Text = Localization.StringTable.GetString38()
        '
        'txtTaxStats
        '
        Me.txtTaxStats.Location = New System.Drawing.Point(120, 162)
        Me.txtTaxStats.Size = New System.Drawing.Size(60, 20)
        Me.txtTaxStats.Text = Localization.StringTable.GetString186()
        '
        'lblDiscountStats
        '
        Me.lblDiscountStats.Location = New System.Drawing.Point(15, 192)
        Me.lblDiscountStats.Size = New System.Drawing.Size(100, 20)
        Me.lblDiscountStats.Text = Localization.StringTable.GetString39()
        '
        'txtDiscountStats
        '
        Me.txtDiscountStats.Location = New System.Drawing.Point(120, 189)
        Me.txtDiscountStats.Size = New System.Drawing.Size(60, 20)
        Me.txtDiscountStats.Text = Localization.StringTable.GetString186()
        '
        'txtTemp
        '
        Me.txtTemp.Location = New System.Drawing.Point(15, 220)
        Me.txtTemp.Size = New System.Drawing.Size(268, 110)
        '
        'btnOpenStats
        '
        Me.btnOpenStats.Location = New System.Drawing.Point(40, 340)
        Me.btnOpenStats.Size = New System.Drawing.Size(110, 28)
        Me.btnOpenStats.Text = Localization.StringTable.GetString75()
        '
        'btnCancelStats
        '
        Me.btnCancelStats.Location = New System.Drawing.Point(160, 340)
        Me.btnCancelStats.Size = New System.Drawing.Size(100, 28)
        Me.btnCancelStats.Text = Localization.StringTable.GetString66()
        '
        'panel8
        '
        Me.panel8.Controls.Add(Me.label48)
        Me.panel8.Controls.Add(Me.label57)
        Me.panel8.Controls.Add(Me.label10)
        Me.panel8.Controls.Add(Me.label58)
        Me.panel8.Controls.Add(Me.label7)
        Me.panel8.Controls.Add(Me.label59)
        Me.panel8.Controls.Add(Me.Label4)
        Me.panel8.Controls.Add(Me.label60)
        Me.panel8.Controls.Add(Me.Label3)
        Me.panel8.Controls.Add(Me.label61)
        Me.panel8.Controls.Add(Me.label2)
        Me.panel8.Controls.Add(Me.label47)
        Me.panel8.Controls.Add(Me.label5)
        Me.panel8.Controls.Add(Me.label12)
        Me.panel8.Controls.Add(Me.label9)
        Me.panel8.Controls.Add(Me.TextBox1)
        Me.panel8.Controls.Add(Me.TextBox9)
        Me.panel8.Controls.Add(Me.TextBox8)
        Me.panel8.Controls.Add(Me.TextBox7)
        Me.panel8.Controls.Add(Me.TextBox6)
        Me.panel8.Controls.Add(Me.TextBox5)
        Me.panel8.Controls.Add(Me.TextBox4)
        Me.panel8.Controls.Add(Me.TextBox3)
        Me.panel8.Controls.Add(Me.TextBox2)
        Me.panel8.Controls.Add(Me.Button2)
        Me.panel8.Controls.Add(Me.Button1)
        Me.panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panel8.Location = New System.Drawing.Point(272, 130)
        Me.panel8.Size = New System.Drawing.Size(440, 400)
        Me.panel8.Visible = False
        Me.panel8.Anchor = System.Windows.Forms.AnchorStyles.None
        '
        'label48
        '
        Me.label48.Location = New System.Drawing.Point(10, 10)
        Me.label48.Size = New System.Drawing.Size(418, 20)
        Me.label48.Text = Localization.StringTable.GetString830()
        '
        'label57
        '
        Me.label57.Location = New System.Drawing.Point(15, 40)
        Me.label57.Size = New System.Drawing.Size(135, 20)
        Me.label57.Text = Localization.StringTable.GetString834()
        '
        'label10
        '
        Me.label10.Location = New System.Drawing.Point(150, 40)
        Me.label10.Size = New System.Drawing.Size(70, 20)
        Me.label10.Text = Localization.StringTable.GetString186()
        Me.label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label58
        '
        Me.label58.Location = New System.Drawing.Point(15, 67)
        Me.label58.Size = New System.Drawing.Size(135, 20)
        Me.label58.Text = Localization.StringTable.GetString190()
        '
        'label7
        '
        Me.label7.Location = New System.Drawing.Point(150, 67)
        Me.label7.Size = New System.Drawing.Size(70, 20)
        Me.label7.Text = Localization.StringTable.GetString186()
        Me.label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label59
        '
        Me.label59.Location = New System.Drawing.Point(15, 94)
        Me.label59.Size = New System.Drawing.Size(135, 20)
        Me.label59.Text = Localization.StringTable.GetString216()
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(150, 94)
        Me.Label4.Size = New System.Drawing.Size(70, 20)
        Me.Label4.Text = Localization.StringTable.GetString186()
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label60
        '
        Me.label60.Location = New System.Drawing.Point(15, 121)
        Me.label60.Size = New System.Drawing.Size(135, 20)
        Me.label60.Text = Localization.StringTable.GetString217()
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(150, 121)
        Me.Label3.Size = New System.Drawing.Size(70, 20)
        Me.Label3.Text = Localization.StringTable.GetString186()
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label61
        '
        Me.label61.Location = New System.Drawing.Point(15, 148)
        Me.label61.Size = New System.Drawing.Size(135, 20)
        Me.label61.Text = Localization.StringTable.GetString191()
        '
        'label2
        '
        Me.label2.Location = New System.Drawing.Point(150, 148)
        Me.label2.Size = New System.Drawing.Size(70, 20)
        Me.label2.Text = Localization.StringTable.GetString186()
        Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label47
        '
        Me.label47.Location = New System.Drawing.Point(15, 175)
        Me.label47.Size = New System.Drawing.Size(135, 20)
        Me.label47.Text = Localization.StringTable.GetString193()
        '
        'label5
        '
        Me.label5.Location = New System.Drawing.Point(150, 175)
        Me.label5.Size = New System.Drawing.Size(70, 20)
        Me.label5.Text = Localization.StringTable.GetString186()
        Me.label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label12
        '
        Me.label12.Location = New System.Drawing.Point(15, 202)
        Me.label12.Size = New System.Drawing.Size(135, 20)
        Me.label12.Text = Localization.StringTable.GetString23()
        '
        'label9
        '
        Me.label9.Location = New System.Drawing.Point(150, 202)
        Me.label9.Size = New System.Drawing.Size(70, 20)
        Me.label9.Text = Localization.StringTable.GetString186()
        Me.label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(230, 40)
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(195, 20)
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(230, 67)
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(195, 20)
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(230, 94)
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(195, 20)
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(230, 121)
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(195, 20)
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(230, 148)
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(195, 20)
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(230, 175)
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(195, 20)
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(230, 202)
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(195, 20)
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(230, 229)
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(195, 20)
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(230, 256)
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(195, 20)
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(140, 350)
        Me.Button2.Size = New System.Drawing.Size(150, 28)
        Me.Button2.Text = Localization.StringTable.GetString5()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(300, 350)
        Me.Button1.Size = New System.Drawing.Size(100, 28)
        Me.Button1.Text = Localization.StringTable.GetString62()
        '
        'panelCleanList
        '
        Me.panelCleanList.Controls.Add(Me.label51)
        Me.panelCleanList.Controls.Add(Me.optRemoveUncounted)
        Me.panelCleanList.Controls.Add(Me.optRemoveZeroAmount)
        Me.panelCleanList.Controls.Add(Me.btnCleanList)
        Me.panelCleanList.Controls.Add(Me.btnCancelCleanList)
        Me.panelCleanList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelCleanList.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelCleanList.Location = New System.Drawing.Point(312, 245)
        Me.panelCleanList.Size = New System.Drawing.Size(360, 170)
        Me.panelCleanList.Visible = False
        Me.panelCleanList.Anchor = System.Windows.Forms.AnchorStyles.None
        '
        'label51
        '
        Me.label51.Location = New System.Drawing.Point(10, 10)
        Me.label51.Size = New System.Drawing.Size(338, 20)
        Me.label51.Text = Localization.StringTable.GetString10()
        '
        'optRemoveUncounted
        '
        Me.optRemoveUncounted.Location = New System.Drawing.Point(15, 40)
        Me.optRemoveUncounted.Size = New System.Drawing.Size(330, 22)
        Me.optRemoveUncounted.Text = Localization.StringTable.GetString76()
        Me.optRemoveUncounted.Checked = True
        '
        'optRemoveZeroAmount
        '
        Me.optRemoveZeroAmount.Location = New System.Drawing.Point(15, 68)
        Me.optRemoveZeroAmount.Size = New System.Drawing.Size(330, 22)
        Me.optRemoveZeroAmount.Text = Localization.StringTable.GetString77()
        '
        'btnCleanList
        '
        Me.btnCleanList.Location = New System.Drawing.Point(80, 120)
        Me.btnCleanList.Size = New System.Drawing.Size(100, 28)
        Me.btnCleanList.Text = Localization.StringTable.GetString78()
        '
        'btnCancelCleanList
        '
        Me.btnCancelCleanList.Location = New System.Drawing.Point(190, 120)
        Me.btnCancelCleanList.Size = New System.Drawing.Size(100, 28)
        Me.btnCancelCleanList.Text = Localization.StringTable.GetString66()
        '
        'panelExit
        '
        Me.panelExit.Controls.Add(Me.label46)
        Me.panelExit.Controls.Add(Me.button12)
        Me.panelExit.Controls.Add(Me.btnExitCancel)
        Me.panelExit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelExit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelExit.Location = New System.Drawing.Point(350, 270)
        Me.panelExit.Size = New System.Drawing.Size(300, 120)
        Me.panelExit.Visible = False
        '
        'label46
        '
        Me.label46.Location = New System.Drawing.Point(10, 15)
        Me.label46.Size = New System.Drawing.Size(278, 20)
        Me.label46.Text = Localization.StringTable.GetString991()
        '
        'button12
        '
        Me.button12.Location = New System.Drawing.Point(50, 70)
        Me.button12.Size = New System.Drawing.Size(90, 28)
        Me.button12.Text = Localization.StringTable.GetString992()
        '
        'btnExitCancel
        '
        Me.btnExitCancel.Location = New System.Drawing.Point(160, 70)
        Me.btnExitCancel.Size = New System.Drawing.Size(90, 28)
        Me.btnExitCancel.Text = Localization.StringTable.GetString66()
        '
        'FileDialog
        '
        Me.FileDialog.Multiselect = True
        '
        'FolderDialog
        '
        '
        'backgroundWorker1
        '
        '
        'myBgWorker
        '
        '
        'imageList1
        '
        Me.imageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.imageList1.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.imageList1.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.imageList1.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.imageList1.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.imageList1.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.imageList1.Images.Add(New System.Drawing.Bitmap(16, 16))
        Me.imageList1.Images.Add(New System.Drawing.Bitmap(16, 16))
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 661)
        Me.Controls.Add(Me.panelFileProcessing)
        Me.Controls.Add(Me.panelSearchDir)
        Me.Controls.Add(Me.panelReport)
        Me.Controls.Add(Me.panelStats)
        Me.Controls.Add(Me.panel8)
        Me.Controls.Add(Me.panelCleanList)
        Me.Controls.Add(Me.panelExit)
        Me.Controls.Add(Me.tblMain)
        Me.Controls.Add(Me.statusStrip1)
        Me.Controls.Add(Me.tlsMain)
        Me.Controls.Add(Me.MainMenu)
        Me.MainMenuStrip = Me.MainMenu
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Localization.StringTable.GetString1006()
        AddHandler Me.cmdAddFiles.Click, AddressOf Me.OnAddFilesClick
        AddHandler Me.AddFilesMenuItem.Click, AddressOf Me.OnAddFilesMenuClick
        AddHandler Me.cmdAddFolder.Click, AddressOf Me.OnAddFolderClick
        AddHandler Me.AddFolderMenuItem.Click, AddressOf Me.OnAddFolderMenuClick
        AddHandler Me.btnLoadFiles.Click, AddressOf Me.OnScanClick
        AddHandler Me.btnCancelSer.Click, AddressOf Me.OnCancelScanClick
        AddHandler Me.btnChangeFolder.Click, AddressOf Me.OnChangeFolderClick
        AddHandler Me.backgroundWorker1.DoWork, AddressOf Me.OnWorkerDoWork
        AddHandler Me.myBgWorker.DoWork, AddressOf Me.RunBackgroundWork
        AddHandler Me.cmdRemoveSelected.Click, AddressOf Me.OnDeleteClick
        AddHandler Me.cmdRemoveAll.Click, AddressOf Me.OnClearClick
        AddHandler Me.RemoveSelectedMenuItem.Click, AddressOf Me.OnDeleteMenuClick
        AddHandler Me.RemoveAllMenuItem.Click, AddressOf Me.OnClearMenuClick
        AddHandler Me.ResultsList.ColumnClick, AddressOf Me.OnAllFilesColumnClick
        AddHandler Me.lstWordFiles.ColumnClick, AddressOf Me.OnWordListColumnClick
        AddHandler Me.lstExcelFiles.ColumnClick, AddressOf Me.OnExcelListColumnClick
        AddHandler Me.lstPowerPointFiles.ColumnClick, AddressOf Me.OnPowerPointListColumnClick
        AddHandler Me.lstPDFFiles.ColumnClick, AddressOf Me.OnPdfListColumnClick
        AddHandler Me.lstOtherFiles.ColumnClick, AddressOf Me.OnOtherListColumnClick
        AddHandler Me.ResultsList.ColumnWidthChanging, AddressOf Me.EnforceColumnWidths
        AddHandler Me.lstWordFiles.ColumnWidthChanging, AddressOf Me.EnforceColumnWidths
        AddHandler Me.lstExcelFiles.ColumnWidthChanging, AddressOf Me.EnforceColumnWidths
        AddHandler Me.lstPowerPointFiles.ColumnWidthChanging, AddressOf Me.EnforceColumnWidths
        AddHandler Me.lstPublisherFiles.ColumnWidthChanging, AddressOf Me.EnforceColumnWidths
        AddHandler Me.lstPDFFiles.ColumnWidthChanging, AddressOf Me.EnforceColumnWidths
        AddHandler Me.lstOtherFiles.ColumnWidthChanging, AddressOf Me.EnforceColumnWidths
        AddHandler Me.ResultsList.KeyDown, AddressOf Me.OnKeyDownHandler
        AddHandler Me.lstWordFiles.KeyDown, AddressOf Me.OnKeyDownHandler
        AddHandler Me.lstExcelFiles.KeyDown, AddressOf Me.OnKeyDownHandler
        AddHandler Me.lstPowerPointFiles.KeyDown, AddressOf Me.OnKeyDownHandler
        AddHandler Me.lstPublisherFiles.KeyDown, AddressOf Me.OnKeyDownHandler
        AddHandler Me.lstPDFFiles.KeyDown, AddressOf Me.OnKeyDownHandler
        AddHandler Me.lstOtherFiles.KeyDown, AddressOf Me.OnKeyDownHandler
        AddHandler Me.ResultsList.MouseDoubleClick, AddressOf Me.OpenSelectedLink
        AddHandler Me.cmdStartCounting.Click, AddressOf Me.OnCountClick
        AddHandler Me.CountMenuItem.Click, AddressOf Me.OnCountMenuClick
        AddHandler Me.btnStartCounting.Click, AddressOf Me.OnCountButtonClick
        AddHandler Me.cmdStop.Click, AddressOf Me.OnStopClick
        AddHandler Me.cmdSaveReport.Click, AddressOf Me.OnExportReportClick
        AddHandler Me.ExportReportMenuItem.Click, AddressOf Me.OnExportReportMenuClick
        AddHandler Me.ExportSplitButton.Click, AddressOf Me.OnExportReportToolClick
        AddHandler Me.ExportButton.Click, AddressOf Me.OnExportReportButtonClick
        AddHandler Me.btnOpenReport.Click, AddressOf Me.OnRunExportClick
        AddHandler Me.btnCancelReport.Click, AddressOf Me.HideReportPanel
        AddHandler Me.btnExportStats.Click, AddressOf Me.OnExportStatsClick
        AddHandler Me.ExportStatsMenuItem.Click, AddressOf Me.OnExportStatsMenuClick
        AddHandler Me.btnOpenStats.Click, AddressOf Me.OnSaveStatsClick
        AddHandler Me.btnCancelStats.Click, AddressOf Me.HideStatsPanel
        AddHandler Me.tabMain.SelectedIndexChanged, AddressOf Me.SelectedTabChanged
        AddHandler Me.chkAllFilesStats.CheckedChanged, AddressOf Me.SyncAllFilesStats
        AddHandler Me.chkActiveListStats.CheckedChanged, AddressOf Me.SyncActiveListStats
        AddHandler Me.chkAllFilesReport.CheckedChanged, AddressOf Me.SyncAllFilesReport
        AddHandler Me.chkActiveListReport.CheckedChanged, AddressOf Me.SyncActiveListReport
        AddHandler Me.cmdRefreshAmount.Click, AddressOf Me.RefreshAllTotals
        AddHandler Me.cmdRefreshReport.Click, AddressOf Me.RefreshAllStats
        AddHandler Me.chkWordFiles.CheckedChanged, AddressOf Me.OnWordFilesChecked
        AddHandler Me.chkExcelFiles.CheckedChanged, AddressOf Me.OnExcelFilesChecked
        AddHandler Me.chkPowerpointFiles.CheckedChanged, AddressOf Me.OnPowerPointFilesChecked
        AddHandler Me.chkPDFFiles.CheckedChanged, AddressOf Me.OnPdfFilesChecked
        AddHandler Me.chkPublisherFiles.CheckedChanged, AddressOf Me.OnPublisherFilesChecked
        AddHandler Me.chkTextFiles.CheckedChanged, AddressOf Me.OnTextFilesChecked
        AddHandler Me.chkLoadOnly.CheckedChanged, AddressOf Me.OnLoadOnlyChecked
        AddHandler Me.chkAllFilesSerOn.CheckedChanged, AddressOf Me.OnAllFilesChecked
        AddHandler Me.cmdSetting.Click, AddressOf Me.ShowSettingsTab
        AddHandler Me.SettingsMenuItem.Click, AddressOf Me.ShowSettingsTabMenu
        AddHandler Me.BackButton.Click, AddressOf Me.ShowFilesTab
        AddHandler Me.cmdHelp.Click, AddressOf Me.ShowHelpWindow
        AddHandler Me.HelpMenuItem.Click, AddressOf Me.ShowHelpWindow
        AddHandler Me.MenuItem1.Click, AddressOf Me.OnHomePageClick
        AddHandler Me.HomePageMenuItem.Click, AddressOf Me.OnHomePageMenuClick
        AddHandler Me.MenuItem2.Click, AddressOf Me.OnSupportClick
        AddHandler Me.MenuItem3.Click, AddressOf Me.OnBuyClick
        AddHandler Me.OpenToolButton.Click, AddressOf Me.OnBuyClick
        AddHandler Me.MenuItem4.Click, AddressOf Me.OnEnterKeyClick
        AddHandler Me.MenuItem6.Click, AddressOf Me.OnConfirmResetClick
        AddHandler Me.cmdExit.Click, AddressOf Me.CloseFormClick
        AddHandler Me.ExitMenuItem.Click, AddressOf Me.CloseAppClick
        AddHandler Me.button12.Click, AddressOf Me.ForceQuitApp
        AddHandler Me.btnExitCancel.Click, AddressOf Me.HideExitPanel
        AddHandler Me.CleanListMenuItem.Click, AddressOf Me.OnShowCleanListClick
        AddHandler Me.btnCleanList.Click, AddressOf Me.OnCleanListClick
        AddHandler Me.btnCancelCleanList.Click, AddressOf Me.HideCleanListPanel
        AddHandler Me.Button1.Click, AddressOf Me.HideStatsPopup
        AddHandler Me.Button2.Click, AddressOf Me.ExportAndHide
        AddHandler Me.Button3.Click, AddressOf Me.ShowStatsPopupClick
        AddHandler Me.txtRate.Leave, AddressOf Me.ResetRateIfEmpty
        AddHandler Me.txtLine.Leave, AddressOf Me.ResetLineIfEmpty
        AddHandler Me.txtPage.Leave, AddressOf Me.ResetPageIfEmpty
        AddHandler Me.txtTax.Leave, AddressOf Me.ResetTaxIfEmpty
        AddHandler Me.txtDiscount.Leave, AddressOf Me.ResetDiscountIfEmpty
        AddHandler Me.txtTaxStats.Leave, AddressOf Me.ResetTaxStatsIfEmpty
        AddHandler Me.txtDiscountStats.Leave, AddressOf Me.ResetDiscountStatsIfEmpty
        AddHandler Me.txtTaxStats.TextChanged, AddressOf Me.CopyTaxStatsToTax
        AddHandler Me.txtDiscountStats.TextChanged, AddressOf Me.CopyDiscountStatsToDiscount
        AddHandler Me.txtTax.TextChanged, AddressOf Me.CopyTaxToTaxStats
        AddHandler Me.txtDiscount.TextChanged, AddressOf Me.CopyDiscountToDiscountStats
        Me.panelExit.ResumeLayout(False)
        Me.panelCleanList.ResumeLayout(False)
        Me.panel8.ResumeLayout(False)
        Me.panelStats.ResumeLayout(False)
        Me.panelReport.ResumeLayout(False)
        Me.panel82.ResumeLayout(False)
        Me.gbxLoadOptions.ResumeLayout(False)
        Me.panelSearchDir.ResumeLayout(False)
        Me.panelFileProcessing.ResumeLayout(False)
        Me.groupBox5.ResumeLayout(False)
        Me.groupBox4.ResumeLayout(False)
        Me.groupBox3.ResumeLayout(False)
        Me.groupBox2.ResumeLayout(False)
        Me.grpButtons.ResumeLayout(False)
        Me.grpStatsOther.ResumeLayout(False)
        Me.grpStatsPdf.ResumeLayout(False)
        Me.grpStatsPub.ResumeLayout(False)
        Me.grpStatsPpt.ResumeLayout(False)
        Me.grpStatsXls.ResumeLayout(False)
        Me.grpStatsDoc.ResumeLayout(False)
        Me.grpStats.ResumeLayout(False)
        Me.SidePanel.ResumeLayout(False)
        Me.tabOtherFiles.ResumeLayout(False)
        Me.tabPDFFiles.ResumeLayout(False)
        Me.tabPublisher.ResumeLayout(False)
        Me.tabPowerPointFiles.ResumeLayout(False)
        Me.tabExcelFiles.ResumeLayout(False)
        Me.tabWordFiles.ResumeLayout(False)
        Me.tabAllFile.ResumeLayout(False)
        Me.tabMain.ResumeLayout(False)
        Me.tabPage2.ResumeLayout(False)
        Me.tabPage1.ResumeLayout(False)
        Me.tabControl1.ResumeLayout(False)
        Me.tblMain.ResumeLayout(False)
        Me.statusStrip1.ResumeLayout(False)
        Me.statusStrip1.PerformLayout()
        Me.tlsMain.ResumeLayout(False)
        Me.tlsMain.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace

Namespace WordCount_Mini
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These fields are declared Friend, so any code in the same assembly can reach these controls
    ''' directly and not only the form. Each field holds Nothing until a control is assigned to it,
    ''' and any member access before that throws a NullReferenceException.
    ''' </summary>
    Friend WithEvents panel42 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The PDF and Other groups declare matching labels for files, pages, words, characters,
    ''' characters with spaces, lines and amount. Keep the two sets in step when one is added or
    ''' renamed.
    ''' </summary>
    Friend WithEvents grpStatsPdf As System.Windows.Forms.GroupBox
    Friend WithEvents panel43 As System.Windows.Forms.Panel
    Friend WithEvents label32 As System.Windows.Forms.Label
    Friend WithEvents panel44 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The per-metric labels in this group appear in the order lines, characters with spaces,
    ''' characters, pages, words, amount and files, interleaved with label33, label34, label35 and
    ''' label36.
    ''' </summary>
    Friend WithEvents lblLinesPdf As System.Windows.Forms.Label
    Friend WithEvents lblCharsSpPdf As System.Windows.Forms.Label
    Friend WithEvents lblCharsPdf As System.Windows.Forms.Label
    Friend WithEvents lblPagesPdf As System.Windows.Forms.Label
    Friend WithEvents label33 As System.Windows.Forms.Label
    Friend WithEvents lblWordsPdf As System.Windows.Forms.Label
    Friend WithEvents label34 As System.Windows.Forms.Label
    Friend WithEvents lblAmountPdf As System.Windows.Forms.Label
    Friend WithEvents panel45 As System.Windows.Forms.Panel
    Friend WithEvents lblFilesPdf As System.Windows.Forms.Label
    Friend WithEvents label35 As System.Windows.Forms.Label
    Friend WithEvents label36 As System.Windows.Forms.Label
    Friend WithEvents panel46 As System.Windows.Forms.Panel
    Friend WithEvents panel47 As System.Windows.Forms.Panel
    Friend WithEvents label37 As System.Windows.Forms.Label
    Friend WithEvents label38 As System.Windows.Forms.Label
    Friend WithEvents panel48 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The Other group repeats the PDF block position for position, with panel49 to panel54 and
    ''' label39 to label45 standing where panel43 to panel48 and label32 to label38 stand. For
    ''' example, lblWordsPdf follows label33 and lblWordsOther follows label40, so a counterpart can
    ''' be found by the same offset from each group's start.
    ''' </summary>
    Friend WithEvents grpStatsOther As System.Windows.Forms.GroupBox
    Friend WithEvents panel49 As System.Windows.Forms.Panel
    Friend WithEvents label39 As System.Windows.Forms.Label
    Friend WithEvents panel50 As System.Windows.Forms.Panel
    Friend WithEvents lblLinesOther As System.Windows.Forms.Label
    Friend WithEvents lblCharsSpOther As System.Windows.Forms.Label
    Friend WithEvents lblCharsOther As System.Windows.Forms.Label
    Friend WithEvents lblPagesOther As System.Windows.Forms.Label
    Friend WithEvents label40 As System.Windows.Forms.Label
    Friend WithEvents lblWordsOther As System.Windows.Forms.Label
    Friend WithEvents label41 As System.Windows.Forms.Label
    Friend WithEvents lblAmountOther As System.Windows.Forms.Label
    Friend WithEvents panel51 As System.Windows.Forms.Panel
    Friend WithEvents lblFilesOther As System.Windows.Forms.Label
    Friend WithEvents label42 As System.Windows.Forms.Label
    Friend WithEvents label43 As System.Windows.Forms.Label
    Friend WithEvents panel52 As System.Windows.Forms.Panel
    Friend WithEvents panel53 As System.Windows.Forms.Panel
    Friend WithEvents label44 As System.Windows.Forms.Label
    Friend WithEvents label45 As System.Windows.Forms.Label
    Friend WithEvents panel54 As System.Windows.Forms.Panel
    Friend WithEvents panelExit As System.Windows.Forms.Panel
    Friend WithEvents label46 As System.Windows.Forms.Label
    Friend WithEvents panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Because the field is WithEvents, assigning a different Button to it detaches every
    ''' Handles-bound handler from the old instance and attaches it to the new one. Assigning
    ''' Nothing leaves those handlers with no event source.
    ''' </summary>
    Friend WithEvents btnExitCancel As System.Windows.Forms.Button
    ''' <summary>
    ''' Renaming a field such as button12 breaks every Handles clause that refers to it by name.
    ''' </summary>
    Friend WithEvents button12 As System.Windows.Forms.Button
    Friend WithEvents panel55 As System.Windows.Forms.Panel
    Friend WithEvents label47 As System.Windows.Forms.Label
    ''' <summary>
    ''' cmdRefreshAmount and cmdRefreshReport are separate Button fields, so each one raises its own
    ''' events. A handler written for one fires for the other only if its Handles clause lists both.
    ''' </summary>
    Friend WithEvents cmdRefreshAmount As System.Windows.Forms.Button
    Friend WithEvents cmdRefreshReport As System.Windows.Forms.Button
    ''' <summary>
    ''' A TabPage appears on screen only after it is added to a TabControl's TabPages collection.
    ''' Declaring the field alone displays nothing.
    ''' </summary>
    Friend WithEvents tabPublisher As System.Windows.Forms.TabPage
    Friend WithEvents panel56 As System.Windows.Forms.Panel
    Friend WithEvents label48 As System.Windows.Forms.Label
    Friend WithEvents panel57 As System.Windows.Forms.Panel
    Friend WithEvents label49 As System.Windows.Forms.Label
    Friend WithEvents label50 As System.Windows.Forms.Label
    Friend WithEvents label51 As System.Windows.Forms.Label
    Friend WithEvents label52 As System.Windows.Forms.Label
End Class
End Namespace

' Declares the control fields of the main form's three statistics group boxes, whose names end in
' Doc, Xls and Ppt. Each group has panels, numbered plain labels, and labels named after a count
' such as lines, words, pages or files. The fields have no initializers, so each stays Nothing
' until other code of the form assigns it, and reading a label's Text before then throws a
' NullReferenceException. WithEvents lets any method of the partial class bind to their events
' with a Handles clause, and Friend makes them reachable from the whole assembly.
Namespace WordCount_Mini
    Partial Class frmMain
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' grpStatsDoc heads the Doc set: panels 25 to 30, seven numbered plain labels and seven
        ''' lbl...Doc labels. Its characters label is lblCharactersDoc, not lblCharsDoc, so a name
        ''' made by swapping the suffix of lblCharsXls or lblCharsPpt will not match it.
        ''' </summary>
        Friend WithEvents grpStatsDoc As System.Windows.Forms.GroupBox
        Friend WithEvents panel25 As System.Windows.Forms.Panel
        Friend WithEvents label5 As System.Windows.Forms.Label
        Friend WithEvents panel26 As System.Windows.Forms.Panel
        Friend WithEvents lblLinesDoc As System.Windows.Forms.Label
        Friend WithEvents lblCharsSpDoc As System.Windows.Forms.Label
        Friend WithEvents lblCharactersDoc As System.Windows.Forms.Label
        Friend WithEvents lblPagesDoc As System.Windows.Forms.Label
        Friend WithEvents label12 As System.Windows.Forms.Label
        Friend WithEvents lblWordsDoc As System.Windows.Forms.Label
        Friend WithEvents label17 As System.Windows.Forms.Label
        Friend WithEvents lblAmountDoc As System.Windows.Forms.Label
        Friend WithEvents panel27 As System.Windows.Forms.Panel
        Friend WithEvents lblFilesDoc As System.Windows.Forms.Label
        Friend WithEvents label21 As System.Windows.Forms.Label
        Friend WithEvents label22 As System.Windows.Forms.Label
        Friend WithEvents panel28 As System.Windows.Forms.Panel
        Friend WithEvents panel29 As System.Windows.Forms.Panel
        Friend WithEvents label23 As System.Windows.Forms.Label
        Friend WithEvents label24 As System.Windows.Forms.Label
        Friend WithEvents panel30 As System.Windows.Forms.Panel
        ''' <summary>
        ''' grpStatsXls has the same seven named labels with the Xls suffix and panels 31 to 36. Its
        ''' plain labels are not in sequence: label13 sits among label8 to label11 and label19,
        ''' label20. The number in a plain label's name therefore does not show which group it
        ''' belongs to.
        ''' </summary>
        Friend WithEvents grpStatsXls As System.Windows.Forms.GroupBox
        Friend WithEvents panel31 As System.Windows.Forms.Panel
        Friend WithEvents label8 As System.Windows.Forms.Label
        Friend WithEvents panel32 As System.Windows.Forms.Panel
        Friend WithEvents lblLinesXls As System.Windows.Forms.Label
        Friend WithEvents lblCharsSpXls As System.Windows.Forms.Label
        Friend WithEvents lblCharsXls As System.Windows.Forms.Label
        Friend WithEvents lblPagesXls As System.Windows.Forms.Label
        Friend WithEvents label9 As System.Windows.Forms.Label
        Friend WithEvents lblWordsXls As System.Windows.Forms.Label
        Friend WithEvents label10 As System.Windows.Forms.Label
        Friend WithEvents lblAmountXls As System.Windows.Forms.Label
        Friend WithEvents panel33 As System.Windows.Forms.Panel
        Friend WithEvents lblFilesXls As System.Windows.Forms.Label
        Friend WithEvents label11 As System.Windows.Forms.Label
        Friend WithEvents label13 As System.Windows.Forms.Label
        Friend WithEvents panel34 As System.Windows.Forms.Panel
        Friend WithEvents panel35 As System.Windows.Forms.Panel
        Friend WithEvents label19 As System.Windows.Forms.Label
        Friend WithEvents label20 As System.Windows.Forms.Label
        Friend WithEvents panel36 As System.Windows.Forms.Panel
        ''' <summary>
        ''' grpStatsPpt uses panels 37 to 41, one panel fewer than each of the other two sets, while
        ''' keeping seven plain and seven named labels. Code that pairs panels across all three
        ''' groups must allow for this.
        ''' </summary>
        Friend WithEvents grpStatsPpt As System.Windows.Forms.GroupBox
        Friend WithEvents panel37 As System.Windows.Forms.Panel
        Friend WithEvents label25 As System.Windows.Forms.Label
        Friend WithEvents panel38 As System.Windows.Forms.Panel
        Friend WithEvents lblLinesPpt As System.Windows.Forms.Label
        Friend WithEvents lblCharsSpPpt As System.Windows.Forms.Label
        Friend WithEvents lblCharsPpt As System.Windows.Forms.Label
        Friend WithEvents lblPagesPpt As System.Windows.Forms.Label
        Friend WithEvents label26 As System.Windows.Forms.Label
        Friend WithEvents lblWordsPpt As System.Windows.Forms.Label
        Friend WithEvents label27 As System.Windows.Forms.Label
        Friend WithEvents lblAmountPpt As System.Windows.Forms.Label
        Friend WithEvents panel39 As System.Windows.Forms.Panel
        Friend WithEvents lblFilesPpt As System.Windows.Forms.Label
        Friend WithEvents label28 As System.Windows.Forms.Label
        Friend WithEvents label29 As System.Windows.Forms.Label
        Friend WithEvents panel40 As System.Windows.Forms.Panel
        Friend WithEvents panel41 As System.Windows.Forms.Panel
        Friend WithEvents label30 As System.Windows.Forms.Label
        Friend WithEvents label31 As System.Windows.Forms.Label
    End Class
End Namespace

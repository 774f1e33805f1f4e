' Declares the form's controls for per-type file lists: a list view each for word, Excel,
' PowerPoint, PDF and other files, each declared beside nine column headers, plus tab pages for
' the last four types, two report check boxes and a panel. Declaring them WithEvents lets methods
' elsewhere in the partial class use Handles clauses to receive their events. Those bindings
' follow whatever instance is assigned to the field, so replacing a control moves its handlers to
' the new one. Every field is Nothing until something assigns it, so code that touches these
' controls must run after that assignment.
Namespace WordCount_Mini
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Local Word Count"
    ''' <summary>
    ''' Unlike the four lists below it, the word-file list has no tab page declared in this file;
    ''' the nine headers numbered 1 to 9 follow it.
    ''' </summary>
    Friend WithEvents lstWordFiles As System.Windows.Forms.ListView
    Friend WithEvents columnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader9 As System.Windows.Forms.ColumnHeader

    ''' <summary>
    ''' Three tab pages are declared together here, while tabOtherFiles is declared further down
    ''' next to its list.
    ''' </summary>
    Friend WithEvents tabExcelFiles As System.Windows.Forms.TabPage
    Friend WithEvents tabPowerPointFiles As System.Windows.Forms.TabPage
    Friend WithEvents tabPDFFiles As System.Windows.Forms.TabPage
    Friend WithEvents lstExcelFiles As System.Windows.Forms.ListView
    Friend WithEvents columnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader18 As System.Windows.Forms.ColumnHeader

    Friend WithEvents lstPowerPointFiles As System.Windows.Forms.ListView
    Friend WithEvents columnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader27 As System.Windows.Forms.ColumnHeader

    ''' <summary>
    ''' The headers declared next to this list are numbered 37 to 45, after the 28 to 36 declared
    ''' beside the other-files list below, so refer to headers by field name rather than by their
    ''' number sequence.
    ''' </summary>
    Friend WithEvents lstPDFFiles As System.Windows.Forms.ListView
    Friend WithEvents columnHeader37 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader38 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader39 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader40 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader41 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader42 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader43 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader44 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader45 As System.Windows.Forms.ColumnHeader

    Friend WithEvents tabOtherFiles As System.Windows.Forms.TabPage
    Friend WithEvents lstOtherFiles As System.Windows.Forms.ListView
    Friend WithEvents columnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader32 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader33 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader34 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader35 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader36 As System.Windows.Forms.ColumnHeader

    ''' <summary>
    ''' Both report check boxes are Private, unlike the Friend controls around them, so only code
    ''' inside frmMain can reach them.
    ''' </summary>
    Private WithEvents chkAllFilesReport As System.Windows.Forms.CheckBox
    Friend WithEvents panel18 As System.Windows.Forms.Panel
    Private WithEvents chkActiveListReport As System.Windows.Forms.CheckBox

#End Region


End Class
End Namespace

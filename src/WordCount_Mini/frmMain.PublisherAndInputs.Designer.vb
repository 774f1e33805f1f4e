Namespace WordCount_Mini
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents label53 As System.Windows.Forms.Label
    Friend WithEvents label54 As System.Windows.Forms.Label
    Friend WithEvents label55 As System.Windows.Forms.Label
    Friend WithEvents label56 As System.Windows.Forms.Label
    Friend WithEvents panel58 As System.Windows.Forms.Panel
    Friend WithEvents label57 As System.Windows.Forms.Label
    Friend WithEvents label58 As System.Windows.Forms.Label
    Friend WithEvents label59 As System.Windows.Forms.Label
    Friend WithEvents panel59 As System.Windows.Forms.Panel
    Friend WithEvents panel60 As System.Windows.Forms.Panel
    Friend WithEvents label60 As System.Windows.Forms.Label
    Friend WithEvents label61 As System.Windows.Forms.Label
    Friend WithEvents panel61 As System.Windows.Forms.Panel
    Friend WithEvents grpStatsPub As System.Windows.Forms.GroupBox
    Friend WithEvents panel62 As System.Windows.Forms.Panel
    Friend WithEvents label62 As System.Windows.Forms.Label
    Friend WithEvents panel63 As System.Windows.Forms.Panel
    Friend WithEvents lblLinesPub As System.Windows.Forms.Label
    Friend WithEvents lblCharsSpPub As System.Windows.Forms.Label
    Friend WithEvents lblCharsPub As System.Windows.Forms.Label
    Friend WithEvents lblPagesPub As System.Windows.Forms.Label
    Friend WithEvents label67 As System.Windows.Forms.Label
    Friend WithEvents lblWordsPub As System.Windows.Forms.Label
    Friend WithEvents label69 As System.Windows.Forms.Label
    Friend WithEvents lblAmountPub As System.Windows.Forms.Label
    Friend WithEvents panel64 As System.Windows.Forms.Panel
    Friend WithEvents lblFilesPub As System.Windows.Forms.Label
    Friend WithEvents label72 As System.Windows.Forms.Label
    Friend WithEvents label73 As System.Windows.Forms.Label
    Friend WithEvents panel65 As System.Windows.Forms.Panel
    Friend WithEvents panel66 As System.Windows.Forms.Panel
    Friend WithEvents label74 As System.Windows.Forms.Label
    Friend WithEvents label75 As System.Windows.Forms.Label
    Friend WithEvents panel67 As System.Windows.Forms.Panel
    Friend WithEvents lstPublisherFiles As System.Windows.Forms.ListView
    Friend WithEvents columnHeader46 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader47 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader48 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader49 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader50 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader51 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader52 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader53 As System.Windows.Forms.ColumnHeader
    Friend WithEvents columnHeader54 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtDiscount As App.Licensing.IntegerTextBox
    Friend WithEvents txtTax As App.Licensing.IntegerTextBox
    Friend WithEvents txtRate As App.Licensing.IntegerTextBox
    Friend WithEvents txtLine As App.Licensing.IntegerTextBox
    Friend WithEvents txtPage As App.Licensing.IntegerTextBox
    Friend WithEvents backgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents myBgWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents tblMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panel72 As System.Windows.Forms.Panel
    Friend WithEvents btnStartCounting As System.Windows.Forms.Button
    Friend WithEvents tableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents grpButtons As System.Windows.Forms.Panel
    Private WithEvents chkOtherSlides As System.Windows.Forms.CheckBox
    Friend WithEvents panelFileProcessing As System.Windows.Forms.Panel

End Class
End Namespace

Imports System.ComponentModel
Imports Localization

Namespace WordCount_Mini
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Dim _fileCount As Integer = 0

    Dim _charTally As Integer = 0

    Dim _charTotal As Integer = 0

    Dim _charCount As Integer = 0

    Dim _pageCount As Integer = 0

    Dim _sentenceTally As Integer = 0

    Dim _handledByType As Boolean = False
    Dim _hasError As Boolean = False
    Dim _cancelRequested As Boolean = False

    ''' <summary>
    ''' Field initializers run before InitializeComponent in New.
    ''' </summary>
    Private _filePath As String = StringTable.GetString81()
    Private _fileType As String = StringTable.GetString81()
    Private _selectedItem As ListViewItem = Nothing


    Private _controlText As String = StringTable.GetString186()

    Dim _errorCount As Integer = 0

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, so managed components are
            ' left alone.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace

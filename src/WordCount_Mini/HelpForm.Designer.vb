Namespace WordCount_Mini
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class HelpForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtHelp As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtHelp = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtHelp
        '
        Me.txtHelp.BackColor = System.Drawing.Color.White
        Me.txtHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtHelp.Lines = New String() {Localization.StringTable.GetString1105(), Localization.StringTable.GetString81(), Localization.StringTable.GetString1106(), Localization.StringTable.GetString1107(), Localization.StringTable.GetString1108(), Localization.StringTable.GetString1109(), Localization.StringTable.GetString1110(), Localization.StringTable.GetString1111(), Localization.StringTable.GetString1112(), Localization.StringTable.GetString1113(), Localization.StringTable.GetString1114(), Localization.StringTable.GetString1115(), Localization.StringTable.GetString1116(), Localization.StringTable.GetString1117(), Localization.StringTable.GetString1118(), Localization.StringTable.GetString1119(), Localization.StringTable.GetString1120(), Localization.StringTable.GetString1121()}
        Me.txtHelp.Multiline = True
        Me.txtHelp.Name = Localization.StringTable.GetString1055()
        Me.txtHelp.ReadOnly = True
        Me.txtHelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHelp.TabIndex = 0
        '
        'HelpForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 380)
        Me.Controls.Add(Me.txtHelp)
        Me.Name = Localization.StringTable.GetString1053()
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Localization.StringTable.GetString1054()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace

Namespace WordCount_Mini
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class BuyForm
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

    Friend WithEvents lblKey As System.Windows.Forms.Label
    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents btnBuy As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblKey = New System.Windows.Forms.Label()
        Me.txtKey = New System.Windows.Forms.TextBox()
        Me.btnRegister = New System.Windows.Forms.Button()
        Me.btnBuy = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblKey
        '
        Me.lblKey.AutoSize = True
        Me.lblKey.Location = New System.Drawing.Point(12, 15)
        Me.lblKey.Name = Localization.StringTable.GetString1045()
        Me.lblKey.TabIndex = 0
        Me.lblKey.Text = Localization.StringTable.GetString1044()
        '
        'txtKey
        '
        Me.txtKey.Location = New System.Drawing.Point(12, 38)
        Me.txtKey.Name = Localization.StringTable.GetString1046()
        Me.txtKey.Size = New System.Drawing.Size(396, 20)
        Me.txtKey.TabIndex = 1
        '
        'btnBuy
        '
        Me.btnBuy.Location = New System.Drawing.Point(12, 76)
        Me.btnBuy.Name = Localization.StringTable.GetString1049()
        Me.btnBuy.Size = New System.Drawing.Size(120, 26)
        Me.btnBuy.TabIndex = 3
        Me.btnBuy.Text = Localization.StringTable.GetString1050()
        '
        'btnRegister
        '
        Me.btnRegister.Location = New System.Drawing.Point(206, 76)
        Me.btnRegister.Name = Localization.StringTable.GetString1047()
        Me.btnRegister.Size = New System.Drawing.Size(96, 26)
        Me.btnRegister.TabIndex = 2
        Me.btnRegister.Text = Localization.StringTable.GetString1048()
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(312, 76)
        Me.btnClose.Name = Localization.StringTable.GetString1051()
        Me.btnClose.Size = New System.Drawing.Size(96, 26)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = Localization.StringTable.GetString1052()
        '
        'BuyForm
        '
        Me.AcceptButton = Me.btnRegister
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(420, 114)
        Me.Controls.Add(Me.lblKey)
        Me.Controls.Add(Me.txtKey)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.btnBuy)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = Localization.StringTable.GetString1042()
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Localization.StringTable.GetString1043()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace

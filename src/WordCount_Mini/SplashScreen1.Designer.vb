Namespace WordCount_Mini
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SplashScreen1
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

    Friend WithEvents MainLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Private WithEvents pictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CopyrightLabel As System.Windows.Forms.Label
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents DetailsPanel As System.Windows.Forms.Panel
    Friend WithEvents ProductImage As System.Windows.Forms.PictureBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TitleLabel As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SplashScreen1))
        Me.MainLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.DetailsPanel = New System.Windows.Forms.Panel()
        Me.ProductImage = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.CopyrightLabel = New System.Windows.Forms.Label()
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.MainLayoutPanel.SuspendLayout()
        Me.DetailsPanel.SuspendLayout()
        CType(Me.ProductImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayoutPanel
        '
        Me.MainLayoutPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.MainLayoutPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MainLayoutPanel.ColumnCount = 2
        Me.MainLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 192.0!))
        Me.MainLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 306.0!))
        Me.MainLayoutPanel.Controls.Add(Me.DetailsPanel, 1, 0)
        Me.MainLayoutPanel.Controls.Add(Me.CopyrightLabel, 1, 1)
        Me.MainLayoutPanel.Controls.Add(Me.pictureBox1, 0, 0)
        Me.MainLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainLayoutPanel.Name = Localization.StringTable.GetString1001()
        Me.MainLayoutPanel.RowCount = 2
        Me.MainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 212.0!))
        Me.MainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.MainLayoutPanel.Size = New System.Drawing.Size(498, 248)
        Me.MainLayoutPanel.TabIndex = 7
        '
        'DetailsPanel
        '
        Me.DetailsPanel.BackColor = System.Drawing.Color.Transparent
        Me.DetailsPanel.Controls.Add(Me.ProductImage)
        Me.DetailsPanel.Controls.Add(Me.Label2)
        Me.DetailsPanel.Controls.Add(Me.TitleLabel)
        Me.DetailsPanel.Location = New System.Drawing.Point(195, 3)
        Me.DetailsPanel.Name = Localization.StringTable.GetString545()
        Me.DetailsPanel.Size = New System.Drawing.Size(298, 193)
        Me.DetailsPanel.TabIndex = 71
        '
        'ProductImage
        '
        Me.ProductImage.BackgroundImage = CType(resources.GetObject(Localization.StringTable.GetString1002()), System.Drawing.Image)
        Me.ProductImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ProductImage.Location = New System.Drawing.Point(186, 3)
        Me.ProductImage.Name = Localization.StringTable.GetString1003()
        Me.ProductImage.Size = New System.Drawing.Size(109, 30)
        Me.ProductImage.TabIndex = 49
        Me.ProductImage.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font(Localization.StringTable.GetString45(), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.IndianRed
        Me.Label2.Location = New System.Drawing.Point(8, 9)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = Localization.StringTable.GetString515()
        Me.Label2.Size = New System.Drawing.Size(114, 17)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = Localization.StringTable.GetString1004()
        '
        'TitleLabel
        '
        Me.TitleLabel.BackColor = System.Drawing.Color.Transparent
        Me.TitleLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TitleLabel.Font = New System.Drawing.Font(Localization.StringTable.GetString45(), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.FromArgb(52, 96, 133)
        Me.TitleLabel.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.TitleLabel.Location = New System.Drawing.Point(0, 90)
        Me.TitleLabel.Margin = New System.Windows.Forms.Padding(3, 0, 15, 15)
        Me.TitleLabel.Name = Localization.StringTable.GetString1005()
        Me.TitleLabel.Size = New System.Drawing.Size(298, 103)
        Me.TitleLabel.TabIndex = 1
        Me.TitleLabel.Text = Localization.StringTable.GetString1006()
        Me.TitleLabel.UseMnemonic = False
        '
        'CopyrightLabel
        '
        Me.CopyrightLabel.BackColor = System.Drawing.Color.Transparent
        Me.CopyrightLabel.Font = New System.Drawing.Font(Localization.StringTable.GetString497(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CopyrightLabel.ForeColor = System.Drawing.Color.Indigo
        Me.CopyrightLabel.Location = New System.Drawing.Point(195, 212)
        Me.CopyrightLabel.Name = Localization.StringTable.GetString72()
        Me.CopyrightLabel.Size = New System.Drawing.Size(298, 19)
        Me.CopyrightLabel.TabIndex = 4
        Me.CopyrightLabel.Text = Localization.StringTable.GetString72()
        '
        'pictureBox1
        '
        Me.pictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.pictureBox1.BackgroundImage = App.Licensing.ImageCache.SplashImage()
        Me.pictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pictureBox1.Location = New System.Drawing.Point(15, 19)
        Me.pictureBox1.Margin = New System.Windows.Forms.Padding(15, 19, 3, 3)
        Me.pictureBox1.Name = Localization.StringTable.GetString1007()
        Me.MainLayoutPanel.SetRowSpan(Me.pictureBox1, 2)
        Me.pictureBox1.Size = New System.Drawing.Size(155, 217)
        Me.pictureBox1.TabIndex = 2
        Me.pictureBox1.TabStop = False
        '
        'CancelButton
        '
        Me.CancelButton.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(235, 0)
        Me.CancelButton.Name = Localization.StringTable.GetString62()
        Me.CancelButton.Size = New System.Drawing.Size(62, 24)
        Me.CancelButton.TabIndex = 8
        Me.CancelButton.Text = Localization.StringTable.GetString62()
        Me.CancelButton.UseVisualStyleBackColor = False
        '
        'SplashScreen1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(498, 248)
        Me.ControlBox = False
        Me.Controls.Add(Me.MainLayoutPanel)
        Me.Controls.Add(Me.CancelButton)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = Localization.StringTable.GetString1008()
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MainLayoutPanel.ResumeLayout(False)
        Me.DetailsPanel.ResumeLayout(False)
        Me.DetailsPanel.PerformLayout()
        CType(Me.ProductImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace

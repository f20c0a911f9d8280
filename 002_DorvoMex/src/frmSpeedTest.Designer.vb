<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSpeedTest
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSpeedTest))
        Me.btnWindowMin = New System.Windows.Forms.PictureBox()
        Me.btnWindowExit = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.speedTestBrowser = New System.Windows.Forms.WebBrowser()
        CType(Me.btnWindowMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnWindowExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnWindowMin
        '
        Me.btnWindowMin.BackColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.btnWindowMin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnWindowMin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWindowMin.Image = My.Resources.Resources.minimize
        Me.btnWindowMin.Location = New System.Drawing.Point(441, 4)
        Me.btnWindowMin.Name = "btnWindowMin"
        Me.btnWindowMin.Size = New System.Drawing.Size(16, 17)
        Me.btnWindowMin.TabIndex = 19
        Me.btnWindowMin.TabStop = False
        '
        'btnWindowExit
        '
        Me.btnWindowExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.btnWindowExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnWindowExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWindowExit.Image = My.Resources.Resources.exit1
        Me.btnWindowExit.Location = New System.Drawing.Point(464, 4)
        Me.btnWindowExit.Name = "btnWindowExit"
        Me.btnWindowExit.Size = New System.Drawing.Size(16, 17)
        Me.btnWindowExit.TabIndex = 18
        Me.btnWindowExit.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.wizard_banner
        Me.PictureBox1.Location = New System.Drawing.Point(-2, -7)
        Me.PictureBox1.MaximumSize = New System.Drawing.Size(557, 81)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(557, 76)
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'speedTestBrowser
        '
        Me.speedTestBrowser.IsWebBrowserContextMenuEnabled = False
        Me.speedTestBrowser.Location = New System.Drawing.Point(3, 70)
        Me.speedTestBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.speedTestBrowser.Name = "speedTestBrowser"
        Me.speedTestBrowser.ScriptErrorsSuppressed = True
        Me.speedTestBrowser.ScrollBarsEnabled = False
        Me.speedTestBrowser.Size = New System.Drawing.Size(478, 339)
        Me.speedTestBrowser.TabIndex = 20
        Me.speedTestBrowser.Url = New System.Uri("http://www.provider.example/speedtest/", System.UriKind.Absolute)
        Me.speedTestBrowser.WebBrowserShortcutsEnabled = False
        '
        'frmSpeedTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.wizard_bg
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(484, 412)
        Me.Controls.Add(Me.speedTestBrowser)
        Me.Controls.Add(Me.btnWindowMin)
        Me.Controls.Add(Me.btnWindowExit)
        Me.Controls.Add(Me.PictureBox1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(484, 412)
        Me.Name = "frmSpeedTest"
        Me.Text = "Speed Test"
        CType(Me.btnWindowMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnWindowExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnWindowMin As System.Windows.Forms.PictureBox
    Friend WithEvents btnWindowExit As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents speedTestBrowser As System.Windows.Forms.WebBrowser
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.btnWindowExit = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblNotify = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnSetup = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.lstConnections = New System.Windows.Forms.ComboBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.btnSaveAndClose = New System.Windows.Forms.PictureBox()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.QuaneVoSupportLinks1 = New QuaneVoSupportLinks()
        Me.tglNotifyExpiry = New QuaneVoYesNoToggle()
        Me.tglNotifySecure = New QuaneVoYesNoToggle()
        Me.tglNotifyConnection = New QuaneVoYesNoToggle()
        Me.btnRoutes = New System.Windows.Forms.PictureBox()
        CType(Me.btnWindowExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSetup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSaveAndClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRoutes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnWindowExit
        '
        Me.btnWindowExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.btnWindowExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnWindowExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWindowExit.Image = My.Resources.Resources.exit1
        Me.btnWindowExit.Location = New System.Drawing.Point(541, 3)
        Me.btnWindowExit.Name = "btnWindowExit"
        Me.btnWindowExit.Size = New System.Drawing.Size(16, 17)
        Me.btnWindowExit.TabIndex = 18
        Me.btnWindowExit.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.wizard_banner
        Me.PictureBox1.Location = New System.Drawing.Point(2, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(557, 81)
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'lblNotify
        '
        Me.lblNotify.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotify.Location = New System.Drawing.Point(41, 311)
        Me.lblNotify.Name = "lblNotify"
        Me.lblNotify.Size = New System.Drawing.Size(386, 19)
        Me.lblNotify.TabIndex = 79
        Me.lblNotify.Text = "Notify me when my connection is lost"
        Me.lblNotify.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(41, 343)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(386, 19)
        Me.Label1.TabIndex = 81
        Me.Label1.Text = "Notify me when I am not verifed as ‘Secure’"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(41, 374)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(386, 19)
        Me.Label2.TabIndex = 83
        Me.Label2.Text = "Notify me when my account is less than 1 day from expiry"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSetup
        '
        Me.btnSetup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSetup.Image = My.Resources.Resources.wizard_step1_connect
        Me.btnSetup.Location = New System.Drawing.Point(361, 148)
        Me.btnSetup.Name = "btnSetup"
        Me.btnSetup.Size = New System.Drawing.Size(138, 35)
        Me.btnSetup.TabIndex = 84
        Me.btnSetup.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(41, 148)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(362, 38)
        Me.Label3.TabIndex = 79
        Me.Label3.Text = "To change your saved Username " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or Password click ‘Setup’."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox13
        '
        Me.PictureBox13.Image = My.Resources.Resources.Settings_title_account
        Me.PictureBox13.Location = New System.Drawing.Point(38, 128)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(69, 18)
        Me.PictureBox13.TabIndex = 85
        Me.PictureBox13.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.Settings_title_server
        Me.PictureBox2.Location = New System.Drawing.Point(38, 213)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(127, 19)
        Me.PictureBox2.TabIndex = 86
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.Settings_title_notif
        Me.PictureBox3.Location = New System.Drawing.Point(38, 286)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(127, 19)
        Me.PictureBox3.TabIndex = 87
        Me.PictureBox3.TabStop = False
        '
        'lstConnections
        '
        Me.lstConnections.BackColor = System.Drawing.Color.White
        Me.lstConnections.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstConnections.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lstConnections.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstConnections.ForeColor = System.Drawing.Color.Black
        Me.lstConnections.FormattingEnabled = True
        Me.lstConnections.Location = New System.Drawing.Point(217, 250)
        Me.lstConnections.Name = "lstConnections"
        Me.lstConnections.Size = New System.Drawing.Size(276, 26)
        Me.lstConnections.TabIndex = 89
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = My.Resources.Resources.textbox_bg
        Me.PictureBox7.Location = New System.Drawing.Point(210, 246)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(290, 33)
        Me.PictureBox7.TabIndex = 88
        Me.PictureBox7.TabStop = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(41, 252)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(127, 19)
        Me.Label4.TabIndex = 90
        Me.Label4.Text = "Default VPN Server"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.Settings_title_settings
        Me.PictureBox4.Location = New System.Drawing.Point(11, 93)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(83, 22)
        Me.PictureBox4.TabIndex = 91
        Me.PictureBox4.TabStop = False
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveAndClose.Image = My.Resources.Resources.btn_saveandclose
        Me.btnSaveAndClose.Location = New System.Drawing.Point(362, 485)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(138, 35)
        Me.btnSaveAndClose.TabIndex = 92
        Me.btnSaveAndClose.TabStop = False
        '
        'lblVersion
        '
        Me.lblVersion.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(41, 499)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(157, 19)
        Me.lblVersion.TabIndex = 94
        Me.lblVersion.Text = "Version: 0.0.0.0"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'QuaneVoSupportLinks1
        '
        Me.QuaneVoSupportLinks1.BackColor = System.Drawing.Color.Transparent
        Me.QuaneVoSupportLinks1.Location = New System.Drawing.Point(44, 457)
        Me.QuaneVoSupportLinks1.Name = "QuaneVoSupportLinks1"
        Me.QuaneVoSupportLinks1.Size = New System.Drawing.Size(117, 39)
        Me.QuaneVoSupportLinks1.TabIndex = 93
        '
        'tglNotifyExpiry
        '
        Me.tglNotifyExpiry.Location = New System.Drawing.Point(432, 374)
        Me.tglNotifyExpiry.Name = "tglNotifyExpiry"
        Me.tglNotifyExpiry.Size = New System.Drawing.Size(66, 19)
        Me.tglNotifyExpiry.TabIndex = 82
        Me.tglNotifyExpiry.ToggleState = QuaneVoYesNoToggle.ButtonToggleState.Yes
        '
        'tglNotifySecure
        '
        Me.tglNotifySecure.Location = New System.Drawing.Point(432, 343)
        Me.tglNotifySecure.Name = "tglNotifySecure"
        Me.tglNotifySecure.Size = New System.Drawing.Size(66, 19)
        Me.tglNotifySecure.TabIndex = 80
        Me.tglNotifySecure.ToggleState = QuaneVoYesNoToggle.ButtonToggleState.Yes
        '
        'tglNotifyConnection
        '
        Me.tglNotifyConnection.Location = New System.Drawing.Point(432, 311)
        Me.tglNotifyConnection.Name = "tglNotifyConnection"
        Me.tglNotifyConnection.Size = New System.Drawing.Size(66, 19)
        Me.tglNotifyConnection.TabIndex = 19
        Me.tglNotifyConnection.ToggleState = QuaneVoYesNoToggle.ButtonToggleState.Yes
        '
        'btnRoutes
        '
        Me.btnRoutes.BackgroundImage = My.Resources.Resources.routes
        Me.btnRoutes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRoutes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRoutes.Location = New System.Drawing.Point(253, 485)
        Me.btnRoutes.Name = "btnRoutes"
        Me.btnRoutes.Size = New System.Drawing.Size(104, 35)
        Me.btnRoutes.TabIndex = 96
        Me.btnRoutes.TabStop = False
        '
        'frmSettings
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.wizard_bg
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(561, 540)
        Me.Controls.Add(Me.btnRoutes)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.QuaneVoSupportLinks1)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lstConnections)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox13)
        Me.Controls.Add(Me.btnSetup)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tglNotifyExpiry)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tglNotifySecure)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblNotify)
        Me.Controls.Add(Me.tglNotifyConnection)
        Me.Controls.Add(Me.btnWindowExit)
        Me.Controls.Add(Me.PictureBox1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VPN Secure.me Settings"
        Me.TransparencyKey = System.Drawing.Color.Magenta
        CType(Me.btnWindowExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSetup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSaveAndClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRoutes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnWindowExit As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tglNotifyConnection As QuaneVoYesNoToggle
    Private WithEvents lblNotify As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tglNotifySecure As QuaneVoYesNoToggle
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tglNotifyExpiry As QuaneVoYesNoToggle
    Friend WithEvents btnSetup As System.Windows.Forms.PictureBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents lstConnections As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.PictureBox
    Friend WithEvents QuaneVoSupportLinks1 As QuaneVoSupportLinks
    Private WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents btnRoutes As System.Windows.Forms.PictureBox
End Class

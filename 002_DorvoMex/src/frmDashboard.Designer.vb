<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDashboard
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDashboard))
        Me.btnExit = New System.Windows.Forms.PictureBox()
        Me.btnLog = New System.Windows.Forms.PictureBox()
        Me.btnSpeedTest = New System.Windows.Forms.PictureBox()
        Me.btnSupport = New System.Windows.Forms.PictureBox()
        Me.btnSettings = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.btnConnection = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.btnWindowExit = New System.Windows.Forms.PictureBox()
        Me.btnWindowMin = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.lstConnections = New System.Windows.Forms.ComboBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.lblKeyPassword = New System.Windows.Forms.Label()
        Me.pnlConnectionDetails = New System.Windows.Forms.Panel()
        Me.lblConnectionDetails6 = New System.Windows.Forms.Label()
        Me.lblSecure = New System.Windows.Forms.Label()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.picCountry = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.picStatus = New System.Windows.Forms.PictureBox()
        Me.lblConnectionDetails5 = New System.Windows.Forms.Label()
        Me.lblSpeed = New System.Windows.Forms.Label()
        Me.lblConnectionDetails4 = New System.Windows.Forms.Label()
        Me.lblConnectionDetails1 = New System.Windows.Forms.Label()
        Me.lblConnectionDetails3 = New System.Windows.Forms.Label()
        Me.lblConnectionDetails2 = New System.Windows.Forms.Label()
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.lblConnectionStatus = New System.Windows.Forms.Label()
        Me.lblExternalIP = New System.Windows.Forms.Label()
        Me.lblInternalIP = New System.Windows.Forms.Label()
        Me.picConnectionDetailsHeading = New System.Windows.Forms.PictureBox()
        Me.pnlLog = New System.Windows.Forms.Panel()
        Me.btnSubmitLog = New System.Windows.Forms.Label()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.lstConsole = New System.Windows.Forms.ListBox()
        Me.RefreshThreadedValues = New System.Windows.Forms.Timer(Me.components)
        Me.OpenVPNProcess = New System.Diagnostics.Process()
        Me.CheckSecureConnectionTimer = New System.Windows.Forms.Timer(Me.components)
        Me.pnlLoading = New System.Windows.Forms.Panel()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.pnlAccountDetails = New System.Windows.Forms.Panel()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblAccountName = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblExpiry = New System.Windows.Forms.Label()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.CheckConnectionDurationTimer = New System.Windows.Forms.Timer(Me.components)
        Me.txtUsername = New System.Windows.Forms.Label()
        Me.QuaneVoQuickLaunch1 = New QuaneVoQuickLaunch()
        Me.QuaneVoSupportLinks1 = New QuaneVoSupportLinks()
        CType(Me.btnExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSpeedTest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSupport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnConnection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnWindowExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnWindowMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlConnectionDetails.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCountry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picConnectionDetailsHeading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLog.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLoading.SuspendLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAccountDetails.SuspendLayout()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.Image = Global.DorvoMex.My.Resources.Resources.footer_grey_exit
        Me.btnExit.Location = New System.Drawing.Point(324, 532)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 67)
        Me.btnExit.TabIndex = 14
        Me.btnExit.TabStop = False
        '
        'btnLog
        '
        Me.btnLog.Image = Global.DorvoMex.My.Resources.Resources.footer_grey_log
        Me.btnLog.Location = New System.Drawing.Point(244, 532)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(82, 67)
        Me.btnLog.TabIndex = 13
        Me.btnLog.TabStop = False
        '
        'btnSpeedTest
        '
        Me.btnSpeedTest.Image = Global.DorvoMex.My.Resources.Resources.footer_grey_test
        Me.btnSpeedTest.Location = New System.Drawing.Point(164, 532)
        Me.btnSpeedTest.Name = "btnSpeedTest"
        Me.btnSpeedTest.Size = New System.Drawing.Size(82, 67)
        Me.btnSpeedTest.TabIndex = 12
        Me.btnSpeedTest.TabStop = False
        '
        'btnSupport
        '
        Me.btnSupport.Image = Global.DorvoMex.My.Resources.Resources.footer_grey_support
        Me.btnSupport.Location = New System.Drawing.Point(84, 532)
        Me.btnSupport.Name = "btnSupport"
        Me.btnSupport.Size = New System.Drawing.Size(82, 67)
        Me.btnSupport.TabIndex = 11
        Me.btnSupport.TabStop = False
        '
        'btnSettings
        '
        Me.btnSettings.Image = Global.DorvoMex.My.Resources.Resources.footer_grey_settings
        Me.btnSettings.Location = New System.Drawing.Point(4, 532)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(80, 67)
        Me.btnSettings.TabIndex = 10
        Me.btnSettings.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = Global.DorvoMex.My.Resources.Resources.quicklaunch
        Me.PictureBox6.Location = New System.Drawing.Point(17, 440)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(372, 19)
        Me.PictureBox6.TabIndex = 8
        Me.PictureBox6.TabStop = False
        '
        'btnConnection
        '
        Me.btnConnection.BackgroundImage = Global.DorvoMex.My.Resources.Resources.btn_connect
        Me.btnConnection.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnConnection.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConnection.Location = New System.Drawing.Point(253, 158)
        Me.btnConnection.Name = "btnConnection"
        Me.btnConnection.Size = New System.Drawing.Size(147, 36)
        Me.btnConnection.TabIndex = 6
        Me.btnConnection.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = Global.DorvoMex.My.Resources.Resources.login_labels
        Me.PictureBox3.Location = New System.Drawing.Point(19, 84)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(69, 26)
        Me.PictureBox3.TabIndex = 3
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.DorvoMex.My.Resources.Resources.banner1
        Me.PictureBox1.Location = New System.Drawing.Point(4, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(400, 68)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.DorvoMex.My.Resources.Resources.textbox_bg
        Me.PictureBox2.Location = New System.Drawing.Point(101, 77)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(290, 33)
        Me.PictureBox2.TabIndex = 2
        Me.PictureBox2.TabStop = False
        '
        'btnWindowExit
        '
        Me.btnWindowExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.btnWindowExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnWindowExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWindowExit.Image = Global.DorvoMex.My.Resources.Resources.exit1
        Me.btnWindowExit.Location = New System.Drawing.Point(389, 3)
        Me.btnWindowExit.Name = "btnWindowExit"
        Me.btnWindowExit.Size = New System.Drawing.Size(16, 17)
        Me.btnWindowExit.TabIndex = 15
        Me.btnWindowExit.TabStop = False
        '
        'btnWindowMin
        '
        Me.btnWindowMin.BackColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.btnWindowMin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnWindowMin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWindowMin.Image = Global.DorvoMex.My.Resources.Resources.minimize
        Me.btnWindowMin.Location = New System.Drawing.Point(367, 3)
        Me.btnWindowMin.Name = "btnWindowMin"
        Me.btnWindowMin.Size = New System.Drawing.Size(16, 17)
        Me.btnWindowMin.TabIndex = 16
        Me.btnWindowMin.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = Global.DorvoMex.My.Resources.Resources.textbox_bg
        Me.PictureBox7.Location = New System.Drawing.Point(101, 115)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(290, 33)
        Me.PictureBox7.TabIndex = 17
        Me.PictureBox7.TabStop = False
        '
        'lstConnections
        '
        Me.lstConnections.BackColor = System.Drawing.Color.White
        Me.lstConnections.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstConnections.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lstConnections.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstConnections.ForeColor = System.Drawing.Color.Black
        Me.lstConnections.FormattingEnabled = True
        Me.lstConnections.Location = New System.Drawing.Point(108, 119)
        Me.lstConnections.Name = "lstConnections"
        Me.lstConnections.Size = New System.Drawing.Size(276, 26)
        Me.lstConnections.TabIndex = 18
        '
        'PictureBox13
        '
        Me.PictureBox13.Image = Global.DorvoMex.My.Resources.Resources.server
        Me.PictureBox13.Location = New System.Drawing.Point(22, 125)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(69, 18)
        Me.PictureBox13.TabIndex = 19
        Me.PictureBox13.TabStop = False
        '
        'TrayIcon
        '
        Me.TrayIcon.Icon = CType(resources.GetObject("TrayIcon.Icon"), System.Drawing.Icon)
        Me.TrayIcon.Text = "ElneVo.Me Client"
        Me.TrayIcon.Visible = True
        '
        'lblKeyPassword
        '
        Me.lblKeyPassword.Font = New System.Drawing.Font("Trebuchet MS", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKeyPassword.Location = New System.Drawing.Point(17, 146)
        Me.lblKeyPassword.Name = "lblKeyPassword"
        Me.lblKeyPassword.Size = New System.Drawing.Size(76, 19)
        Me.lblKeyPassword.TabIndex = 77
        Me.lblKeyPassword.Text = "HiddenKeyPassword"
        Me.lblKeyPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblKeyPassword.Visible = False
        '
        'pnlConnectionDetails
        '
        Me.pnlConnectionDetails.Controls.Add(Me.lblConnectionDetails6)
        Me.pnlConnectionDetails.Controls.Add(Me.lblSecure)
        Me.pnlConnectionDetails.Controls.Add(Me.PictureBox12)
        Me.pnlConnectionDetails.Controls.Add(Me.picCountry)
        Me.pnlConnectionDetails.Controls.Add(Me.PictureBox10)
        Me.pnlConnectionDetails.Controls.Add(Me.PictureBox8)
        Me.pnlConnectionDetails.Controls.Add(Me.picStatus)
        Me.pnlConnectionDetails.Controls.Add(Me.lblConnectionDetails5)
        Me.pnlConnectionDetails.Controls.Add(Me.lblSpeed)
        Me.pnlConnectionDetails.Controls.Add(Me.lblConnectionDetails4)
        Me.pnlConnectionDetails.Controls.Add(Me.lblConnectionDetails1)
        Me.pnlConnectionDetails.Controls.Add(Me.lblConnectionDetails3)
        Me.pnlConnectionDetails.Controls.Add(Me.lblConnectionDetails2)
        Me.pnlConnectionDetails.Controls.Add(Me.lblCountry)
        Me.pnlConnectionDetails.Controls.Add(Me.lblConnectionStatus)
        Me.pnlConnectionDetails.Controls.Add(Me.lblExternalIP)
        Me.pnlConnectionDetails.Controls.Add(Me.lblInternalIP)
        Me.pnlConnectionDetails.Controls.Add(Me.picConnectionDetailsHeading)
        Me.pnlConnectionDetails.Location = New System.Drawing.Point(12, 278)
        Me.pnlConnectionDetails.Name = "pnlConnectionDetails"
        Me.pnlConnectionDetails.Size = New System.Drawing.Size(379, 157)
        Me.pnlConnectionDetails.TabIndex = 80
        Me.pnlConnectionDetails.Visible = False
        '
        'lblConnectionDetails6
        '
        Me.lblConnectionDetails6.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnectionDetails6.Location = New System.Drawing.Point(46, 131)
        Me.lblConnectionDetails6.Name = "lblConnectionDetails6"
        Me.lblConnectionDetails6.Size = New System.Drawing.Size(82, 24)
        Me.lblConnectionDetails6.TabIndex = 94
        Me.lblConnectionDetails6.Text = "Secure:"
        Me.lblConnectionDetails6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblConnectionDetails6.Visible = False
        '
        'lblSecure
        '
        Me.lblSecure.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSecure.Location = New System.Drawing.Point(128, 131)
        Me.lblSecure.Name = "lblSecure"
        Me.lblSecure.Size = New System.Drawing.Size(232, 24)
        Me.lblSecure.TabIndex = 93
        Me.lblSecure.Text = "Not Secure"
        Me.lblSecure.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSecure.Visible = False
        '
        'PictureBox12
        '
        Me.PictureBox12.BackgroundImage = Global.DorvoMex.My.Resources.Resources.download
        Me.PictureBox12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox12.Location = New System.Drawing.Point(8, 113)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(26, 18)
        Me.PictureBox12.TabIndex = 92
        Me.PictureBox12.TabStop = False
        '
        'picCountry
        '
        Me.picCountry.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picCountry.Location = New System.Drawing.Point(8, 89)
        Me.picCountry.Name = "picCountry"
        Me.picCountry.Size = New System.Drawing.Size(26, 21)
        Me.picCountry.TabIndex = 91
        Me.picCountry.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.BackgroundImage = Global.DorvoMex.My.Resources.Resources.external
        Me.PictureBox10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox10.Location = New System.Drawing.Point(8, 68)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(26, 18)
        Me.PictureBox10.TabIndex = 90
        Me.PictureBox10.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.BackgroundImage = Global.DorvoMex.My.Resources.Resources.internal
        Me.PictureBox8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox8.Location = New System.Drawing.Point(8, 46)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(26, 18)
        Me.PictureBox8.TabIndex = 89
        Me.PictureBox8.TabStop = False
        '
        'picStatus
        '
        Me.picStatus.BackgroundImage = Global.DorvoMex.My.Resources.Resources.vpnsec_notconnected
        Me.picStatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picStatus.Location = New System.Drawing.Point(8, 24)
        Me.picStatus.Name = "picStatus"
        Me.picStatus.Size = New System.Drawing.Size(26, 18)
        Me.picStatus.TabIndex = 88
        Me.picStatus.TabStop = False
        '
        'lblConnectionDetails5
        '
        Me.lblConnectionDetails5.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnectionDetails5.Location = New System.Drawing.Point(46, 109)
        Me.lblConnectionDetails5.Name = "lblConnectionDetails5"
        Me.lblConnectionDetails5.Size = New System.Drawing.Size(82, 24)
        Me.lblConnectionDetails5.TabIndex = 87
        Me.lblConnectionDetails5.Text = "Speed:"
        Me.lblConnectionDetails5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpeed
        '
        Me.lblSpeed.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpeed.Location = New System.Drawing.Point(128, 109)
        Me.lblSpeed.Name = "lblSpeed"
        Me.lblSpeed.Size = New System.Drawing.Size(232, 24)
        Me.lblSpeed.TabIndex = 86
        Me.lblSpeed.Text = "Not Connected"
        Me.lblSpeed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConnectionDetails4
        '
        Me.lblConnectionDetails4.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnectionDetails4.Location = New System.Drawing.Point(46, 87)
        Me.lblConnectionDetails4.Name = "lblConnectionDetails4"
        Me.lblConnectionDetails4.Size = New System.Drawing.Size(82, 24)
        Me.lblConnectionDetails4.TabIndex = 83
        Me.lblConnectionDetails4.Text = "Country:"
        Me.lblConnectionDetails4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConnectionDetails1
        '
        Me.lblConnectionDetails1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnectionDetails1.Location = New System.Drawing.Point(46, 21)
        Me.lblConnectionDetails1.Name = "lblConnectionDetails1"
        Me.lblConnectionDetails1.Size = New System.Drawing.Size(82, 24)
        Me.lblConnectionDetails1.TabIndex = 82
        Me.lblConnectionDetails1.Text = "Status:"
        Me.lblConnectionDetails1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConnectionDetails3
        '
        Me.lblConnectionDetails3.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnectionDetails3.Location = New System.Drawing.Point(46, 65)
        Me.lblConnectionDetails3.Name = "lblConnectionDetails3"
        Me.lblConnectionDetails3.Size = New System.Drawing.Size(82, 24)
        Me.lblConnectionDetails3.TabIndex = 84
        Me.lblConnectionDetails3.Text = "External IP:"
        Me.lblConnectionDetails3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConnectionDetails2
        '
        Me.lblConnectionDetails2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnectionDetails2.Location = New System.Drawing.Point(46, 43)
        Me.lblConnectionDetails2.Name = "lblConnectionDetails2"
        Me.lblConnectionDetails2.Size = New System.Drawing.Size(82, 24)
        Me.lblConnectionDetails2.TabIndex = 85
        Me.lblConnectionDetails2.Text = "Internal IP:"
        Me.lblConnectionDetails2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCountry
        '
        Me.lblCountry.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountry.Location = New System.Drawing.Point(128, 87)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(232, 24)
        Me.lblCountry.TabIndex = 79
        Me.lblCountry.Text = "Not Connected"
        Me.lblCountry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConnectionStatus
        '
        Me.lblConnectionStatus.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnectionStatus.Location = New System.Drawing.Point(128, 21)
        Me.lblConnectionStatus.Name = "lblConnectionStatus"
        Me.lblConnectionStatus.Size = New System.Drawing.Size(232, 24)
        Me.lblConnectionStatus.TabIndex = 78
        Me.lblConnectionStatus.Text = "Not Connected"
        Me.lblConnectionStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExternalIP
        '
        Me.lblExternalIP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExternalIP.Location = New System.Drawing.Point(128, 65)
        Me.lblExternalIP.Name = "lblExternalIP"
        Me.lblExternalIP.Size = New System.Drawing.Size(232, 24)
        Me.lblExternalIP.TabIndex = 80
        Me.lblExternalIP.Text = "Not Connected"
        Me.lblExternalIP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInternalIP
        '
        Me.lblInternalIP.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInternalIP.Location = New System.Drawing.Point(128, 43)
        Me.lblInternalIP.Name = "lblInternalIP"
        Me.lblInternalIP.Size = New System.Drawing.Size(232, 24)
        Me.lblInternalIP.TabIndex = 81
        Me.lblInternalIP.Text = "Not Connected"
        Me.lblInternalIP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picConnectionDetailsHeading
        '
        Me.picConnectionDetailsHeading.Image = Global.DorvoMex.My.Resources.Resources.connection_details
        Me.picConnectionDetailsHeading.Location = New System.Drawing.Point(4, 3)
        Me.picConnectionDetailsHeading.Name = "picConnectionDetailsHeading"
        Me.picConnectionDetailsHeading.Size = New System.Drawing.Size(119, 19)
        Me.picConnectionDetailsHeading.TabIndex = 77
        Me.picConnectionDetailsHeading.TabStop = False
        '
        'pnlLog
        '
        Me.pnlLog.Controls.Add(Me.btnSubmitLog)
        Me.pnlLog.Controls.Add(Me.PictureBox11)
        Me.pnlLog.Controls.Add(Me.lstConsole)
        Me.pnlLog.Location = New System.Drawing.Point(411, 8)
        Me.pnlLog.Name = "pnlLog"
        Me.pnlLog.Size = New System.Drawing.Size(387, 332)
        Me.pnlLog.TabIndex = 85
        Me.pnlLog.Visible = False
        '
        'btnSubmitLog
        '
        Me.btnSubmitLog.BackColor = System.Drawing.Color.Transparent
        Me.btnSubmitLog.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSubmitLog.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSubmitLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSubmitLog.Location = New System.Drawing.Point(226, 7)
        Me.btnSubmitLog.Name = "btnSubmitLog"
        Me.btnSubmitLog.Size = New System.Drawing.Size(157, 19)
        Me.btnSubmitLog.TabIndex = 103
        Me.btnSubmitLog.Text = "Submit Log to Support"
        Me.btnSubmitLog.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox11
        '
        Me.PictureBox11.Image = Global.DorvoMex.My.Resources.Resources.log_heading
        Me.PictureBox11.Location = New System.Drawing.Point(15, 9)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(46, 19)
        Me.PictureBox11.TabIndex = 93
        Me.PictureBox11.TabStop = False
        '
        'lstConsole
        '
        Me.lstConsole.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lstConsole.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstConsole.FormattingEnabled = True
        Me.lstConsole.ItemHeight = 12
        Me.lstConsole.Location = New System.Drawing.Point(13, 34)
        Me.lstConsole.Name = "lstConsole"
        Me.lstConsole.Size = New System.Drawing.Size(368, 292)
        Me.lstConsole.TabIndex = 54
        '
        'RefreshThreadedValues
        '
        Me.RefreshThreadedValues.Interval = 1000
        '
        'OpenVPNProcess
        '
        Me.OpenVPNProcess.EnableRaisingEvents = True
        Me.OpenVPNProcess.StartInfo.CreateNoWindow = True
        Me.OpenVPNProcess.StartInfo.Domain = ""
        Me.OpenVPNProcess.StartInfo.LoadUserProfile = False
        Me.OpenVPNProcess.StartInfo.Password = Nothing
        Me.OpenVPNProcess.StartInfo.RedirectStandardError = True
        Me.OpenVPNProcess.StartInfo.RedirectStandardInput = True
        Me.OpenVPNProcess.StartInfo.RedirectStandardOutput = True
        Me.OpenVPNProcess.StartInfo.StandardErrorEncoding = Nothing
        Me.OpenVPNProcess.StartInfo.StandardOutputEncoding = Nothing
        Me.OpenVPNProcess.StartInfo.UserName = ""
        Me.OpenVPNProcess.StartInfo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Hidden
        Me.OpenVPNProcess.SynchronizingObject = Me
        '
        'CheckSecureConnectionTimer
        '
        Me.CheckSecureConnectionTimer.Interval = 500
        '
        'pnlLoading
        '
        Me.pnlLoading.Controls.Add(Me.PictureBox14)
        Me.pnlLoading.Controls.Add(Me.PictureBox5)
        Me.pnlLoading.Location = New System.Drawing.Point(411, 346)
        Me.pnlLoading.Name = "pnlLoading"
        Me.pnlLoading.Size = New System.Drawing.Size(389, 236)
        Me.pnlLoading.TabIndex = 86
        Me.pnlLoading.Visible = False
        '
        'PictureBox14
        '
        Me.PictureBox14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox14.Image = Global.DorvoMex.My.Resources.Resources.connecting
        Me.PictureBox14.Location = New System.Drawing.Point(146, 57)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(91, 36)
        Me.PictureBox14.TabIndex = 91
        Me.PictureBox14.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox5.Image = Global.DorvoMex.My.Resources.Resources.loading
        Me.PictureBox5.Location = New System.Drawing.Point(158, 100)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(67, 66)
        Me.PictureBox5.TabIndex = 90
        Me.PictureBox5.TabStop = False
        '
        'pnlAccountDetails
        '
        Me.pnlAccountDetails.Controls.Add(Me.PictureBox16)
        Me.pnlAccountDetails.Controls.Add(Me.PictureBox17)
        Me.pnlAccountDetails.Controls.Add(Me.Label4)
        Me.pnlAccountDetails.Controls.Add(Me.lblAccountName)
        Me.pnlAccountDetails.Controls.Add(Me.Label2)
        Me.pnlAccountDetails.Controls.Add(Me.lblExpiry)
        Me.pnlAccountDetails.Controls.Add(Me.PictureBox15)
        Me.pnlAccountDetails.Location = New System.Drawing.Point(12, 200)
        Me.pnlAccountDetails.Name = "pnlAccountDetails"
        Me.pnlAccountDetails.Size = New System.Drawing.Size(378, 73)
        Me.pnlAccountDetails.TabIndex = 95
        '
        'PictureBox16
        '
        Me.PictureBox16.BackgroundImage = Global.DorvoMex.My.Resources.Resources.user
        Me.PictureBox16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox16.Location = New System.Drawing.Point(8, 49)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(26, 18)
        Me.PictureBox16.TabIndex = 101
        Me.PictureBox16.TabStop = False
        '
        'PictureBox17
        '
        Me.PictureBox17.BackgroundImage = Global.DorvoMex.My.Resources.Resources.calendar
        Me.PictureBox17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox17.Location = New System.Drawing.Point(8, 28)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(26, 18)
        Me.PictureBox17.TabIndex = 100
        Me.PictureBox17.TabStop = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(46, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 24)
        Me.Label4.TabIndex = 99
        Me.Label4.Text = "Account:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAccountName
        '
        Me.lblAccountName.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccountName.Location = New System.Drawing.Point(128, 44)
        Me.lblAccountName.Name = "lblAccountName"
        Me.lblAccountName.Size = New System.Drawing.Size(232, 24)
        Me.lblAccountName.TabIndex = 98
        Me.lblAccountName.Text = "OpenVPN or PPTP From $6p/m"
        Me.lblAccountName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(46, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 24)
        Me.Label2.TabIndex = 97
        Me.Label2.Text = "Expires In:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExpiry
        '
        Me.lblExpiry.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiry.Location = New System.Drawing.Point(128, 24)
        Me.lblExpiry.Name = "lblExpiry"
        Me.lblExpiry.Size = New System.Drawing.Size(232, 24)
        Me.lblExpiry.TabIndex = 96
        Me.lblExpiry.Text = "110 days (12/04/2010)"
        Me.lblExpiry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox15
        '
        Me.PictureBox15.Image = Global.DorvoMex.My.Resources.Resources.account_details1
        Me.PictureBox15.Location = New System.Drawing.Point(5, 3)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(119, 19)
        Me.PictureBox15.TabIndex = 95
        Me.PictureBox15.TabStop = False
        '
        'CheckConnectionDurationTimer
        '
        Me.CheckConnectionDurationTimer.Interval = 45000
        '
        'txtUsername
        '
        Me.txtUsername.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsername.Location = New System.Drawing.Point(109, 81)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(263, 24)
        Me.txtUsername.TabIndex = 102
        Me.txtUsername.Text = "     "
        Me.txtUsername.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'QuaneVoQuickLaunch1
        '
        Me.QuaneVoQuickLaunch1.BackColor = System.Drawing.Color.White
        Me.QuaneVoQuickLaunch1.Location = New System.Drawing.Point(19, 461)
        Me.QuaneVoQuickLaunch1.Name = "QuaneVoQuickLaunch1"
        Me.QuaneVoQuickLaunch1.Size = New System.Drawing.Size(370, 72)
        Me.QuaneVoQuickLaunch1.TabIndex = 96
        '
        'QuaneVoSupportLinks1
        '
        Me.QuaneVoSupportLinks1.BackColor = System.Drawing.Color.Transparent
        Me.QuaneVoSupportLinks1.Location = New System.Drawing.Point(104, 152)
        Me.QuaneVoSupportLinks1.Name = "QuaneVoSupportLinks1"
        Me.QuaneVoSupportLinks1.Size = New System.Drawing.Size(117, 39)
        Me.QuaneVoSupportLinks1.TabIndex = 59
        '
        'frmDashboard
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = Global.DorvoMex.My.Resources.Resources.form_bg
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(825, 601)
        Me.Controls.Add(Me.pnlLoading)
        Me.Controls.Add(Me.pnlLog)
        Me.Controls.Add(Me.txtUsername)
        Me.Controls.Add(Me.QuaneVoQuickLaunch1)
        Me.Controls.Add(Me.pnlAccountDetails)
        Me.Controls.Add(Me.QuaneVoSupportLinks1)
        Me.Controls.Add(Me.PictureBox13)
        Me.Controls.Add(Me.lstConnections)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.btnWindowMin)
        Me.Controls.Add(Me.lblKeyPassword)
        Me.Controls.Add(Me.btnWindowExit)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnLog)
        Me.Controls.Add(Me.btnSpeedTest)
        Me.Controls.Add(Me.btnSupport)
        Me.Controls.Add(Me.btnSettings)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.btnConnection)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.pnlConnectionDetails)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDashboard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ElneVo.me Client"
        Me.TransparencyKey = System.Drawing.Color.Magenta
        CType(Me.btnExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSpeedTest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSupport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSettings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnConnection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnWindowExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnWindowMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlConnectionDetails.ResumeLayout(False)
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCountry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picConnectionDetailsHeading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLog.ResumeLayout(False)
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLoading.ResumeLayout(False)
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAccountDetails.ResumeLayout(False)
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents btnConnection As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents btnSettings As System.Windows.Forms.PictureBox
    Friend WithEvents btnSupport As System.Windows.Forms.PictureBox
    Friend WithEvents btnSpeedTest As System.Windows.Forms.PictureBox
    Friend WithEvents btnLog As System.Windows.Forms.PictureBox
    Friend WithEvents btnExit As System.Windows.Forms.PictureBox
    Friend WithEvents btnWindowExit As System.Windows.Forms.PictureBox
    Friend WithEvents btnWindowMin As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents lstConnections As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents QuaneVoSupportLinks1 As QuaneVoSupportLinks
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Private WithEvents lblKeyPassword As System.Windows.Forms.Label
    Friend WithEvents pnlConnectionDetails As System.Windows.Forms.Panel
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents picCountry As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents picStatus As System.Windows.Forms.PictureBox
    Private WithEvents lblConnectionDetails5 As System.Windows.Forms.Label
    Private WithEvents lblSpeed As System.Windows.Forms.Label
    Private WithEvents lblConnectionDetails4 As System.Windows.Forms.Label
    Private WithEvents lblConnectionDetails1 As System.Windows.Forms.Label
    Private WithEvents lblConnectionDetails3 As System.Windows.Forms.Label
    Private WithEvents lblConnectionDetails2 As System.Windows.Forms.Label
    Private WithEvents lblCountry As System.Windows.Forms.Label
    Private WithEvents lblConnectionStatus As System.Windows.Forms.Label
    Private WithEvents lblExternalIP As System.Windows.Forms.Label
    Private WithEvents lblInternalIP As System.Windows.Forms.Label
    Friend WithEvents picConnectionDetailsHeading As System.Windows.Forms.PictureBox
    Friend WithEvents pnlLog As System.Windows.Forms.Panel
    Friend WithEvents lstConsole As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents RefreshThreadedValues As System.Windows.Forms.Timer
    Friend WithEvents OpenVPNProcess As System.Diagnostics.Process
    Friend WithEvents CheckSecureConnectionTimer As System.Windows.Forms.Timer
    Private WithEvents lblConnectionDetails6 As System.Windows.Forms.Label
    Private WithEvents lblSecure As System.Windows.Forms.Label
    Friend WithEvents pnlLoading As System.Windows.Forms.Panel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlAccountDetails As System.Windows.Forms.Panel
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents lblAccountName As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents lblExpiry As System.Windows.Forms.Label
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents QuaneVoQuickLaunch1 As QuaneVoQuickLaunch
    Friend WithEvents CheckConnectionDurationTimer As System.Windows.Forms.Timer
    Private WithEvents txtUsername As System.Windows.Forms.Label
    Private WithEvents btnSubmitLog As System.Windows.Forms.Label
End Class

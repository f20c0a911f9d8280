<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetupWizard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetupWizard))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnWindowExit = New System.Windows.Forms.PictureBox()
        Me.btnWindowMin = New System.Windows.Forms.PictureBox()
        Me.pnlStep1 = New System.Windows.Forms.Panel()
        Me.btnSignup = New System.Windows.Forms.PictureBox()
        Me.btnSetup = New System.Windows.Forms.PictureBox()
        Me.pnlLogin = New System.Windows.Forms.Panel()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lblTelmeRio = New System.Windows.Forms.Label()
        Me.picTelmeRio = New System.Windows.Forms.PictureBox()
        Me.lblVPNAccessible = New System.Windows.Forms.Label()
        Me.picVPNAccessible = New System.Windows.Forms.PictureBox()
        Me.lblInternetConnection = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.picInternetConnection = New System.Windows.Forms.PictureBox()
        Me.pnlStep2 = New System.Windows.Forms.Panel()
        Me.btnBackToLogin = New System.Windows.Forms.PictureBox()
        Me.lblDownloadStatus = New System.Windows.Forms.Label()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.lblDebug = New System.Windows.Forms.Label()
        Me.pnlStep3 = New System.Windows.Forms.Panel()
        Me.pnlKeyPasswordCheck = New System.Windows.Forms.Panel()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.txtKeyPassword = New System.Windows.Forms.TextBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.btnVerify = New System.Windows.Forms.PictureBox()
        Me.pnlStep4 = New System.Windows.Forms.Panel()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.btnFinish = New System.Windows.Forms.PictureBox()
        Me.WarningMessageStep2 = New DorvoMex.ElneVoWarningMessage()
        Me.DownloadProgressBar = New DorvoMex.ElneVoProgressBar()
        Me.QuaneVoSupportLinks1 = New DorvoMex.QuaneVoSupportLinks()
        Me.WarningMessageStep1 = New DorvoMex.ElneVoWarningMessage()
        Me.WarningMessageStep3 = New DorvoMex.ElneVoWarningMessage()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnWindowExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnWindowMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStep1.SuspendLayout()
        CType(Me.btnSignup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSetup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLogin.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTelmeRio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVPNAccessible, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInternetConnection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStep2.SuspendLayout()
        CType(Me.btnBackToLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStep3.SuspendLayout()
        Me.pnlKeyPasswordCheck.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnVerify, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStep4.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnFinish, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.wizard_banner
        Me.PictureBox1.Location = New System.Drawing.Point(2, 2)
        Me.PictureBox1.MaximumSize = New System.Drawing.Size(557, 81)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(557, 81)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'btnWindowExit
        '
        Me.btnWindowExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.btnWindowExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnWindowExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWindowExit.Image = My.Resources.Resources.exit1
        Me.btnWindowExit.Location = New System.Drawing.Point(540, 3)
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
        Me.btnWindowMin.Image = My.Resources.Resources.minimize
        Me.btnWindowMin.Location = New System.Drawing.Point(518, 3)
        Me.btnWindowMin.Name = "btnWindowMin"
        Me.btnWindowMin.Size = New System.Drawing.Size(16, 17)
        Me.btnWindowMin.TabIndex = 16
        Me.btnWindowMin.TabStop = False
        '
        'pnlStep1
        '
        Me.pnlStep1.Controls.Add(Me.btnSignup)
        Me.pnlStep1.Controls.Add(Me.QuaneVoSupportLinks1)
        Me.pnlStep1.Controls.Add(Me.WarningMessageStep1)
        Me.pnlStep1.Controls.Add(Me.btnSetup)
        Me.pnlStep1.Controls.Add(Me.pnlLogin)
        Me.pnlStep1.Controls.Add(Me.lblTelmeRio)
        Me.pnlStep1.Controls.Add(Me.picTelmeRio)
        Me.pnlStep1.Controls.Add(Me.lblVPNAccessible)
        Me.pnlStep1.Controls.Add(Me.picVPNAccessible)
        Me.pnlStep1.Controls.Add(Me.lblInternetConnection)
        Me.pnlStep1.Controls.Add(Me.PictureBox3)
        Me.pnlStep1.Controls.Add(Me.picInternetConnection)
        Me.pnlStep1.Location = New System.Drawing.Point(11, 89)
        Me.pnlStep1.Name = "pnlStep1"
        Me.pnlStep1.Size = New System.Drawing.Size(545, 389)
        Me.pnlStep1.TabIndex = 46
        '
        'btnSignup
        '
        Me.btnSignup.BackgroundImage = My.Resources.Resources.wizard_step1_signup
        Me.btnSignup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSignup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSignup.Location = New System.Drawing.Point(177, 315)
        Me.btnSignup.Name = "btnSignup"
        Me.btnSignup.Size = New System.Drawing.Size(126, 36)
        Me.btnSignup.TabIndex = 59
        Me.btnSignup.TabStop = False
        '
        'btnSetup
        '
        Me.btnSetup.BackgroundImage = My.Resources.Resources.wizard_step1_loginbtn
        Me.btnSetup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSetup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSetup.Location = New System.Drawing.Point(341, 315)
        Me.btnSetup.Name = "btnSetup"
        Me.btnSetup.Size = New System.Drawing.Size(126, 36)
        Me.btnSetup.TabIndex = 54
        Me.btnSetup.TabStop = False
        '
        'pnlLogin
        '
        Me.pnlLogin.Controls.Add(Me.PictureBox6)
        Me.pnlLogin.Controls.Add(Me.txtPassword)
        Me.pnlLogin.Controls.Add(Me.PictureBox4)
        Me.pnlLogin.Controls.Add(Me.PictureBox2)
        Me.pnlLogin.Controls.Add(Me.txtUsername)
        Me.pnlLogin.Controls.Add(Me.PictureBox5)
        Me.pnlLogin.Location = New System.Drawing.Point(61, 196)
        Me.pnlLogin.Name = "pnlLogin"
        Me.pnlLogin.Size = New System.Drawing.Size(441, 111)
        Me.pnlLogin.TabIndex = 53
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.wizard_step1_login
        Me.PictureBox6.Location = New System.Drawing.Point(38, 6)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(331, 21)
        Me.PictureBox6.TabIndex = 47
        Me.PictureBox6.TabStop = False
        '
        'txtPassword
        '
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPassword.Font = New System.Drawing.Font("Trebuchet MS", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(125, 79)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(273, 20)
        Me.txtPassword.TabIndex = 2
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.textbox_bg
        Me.PictureBox4.Location = New System.Drawing.Point(116, 72)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(290, 33)
        Me.PictureBox4.TabIndex = 46
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.login_labels
        Me.PictureBox2.Location = New System.Drawing.Point(34, 40)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(69, 63)
        Me.PictureBox2.TabIndex = 44
        Me.PictureBox2.TabStop = False
        '
        'txtUsername
        '
        Me.txtUsername.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUsername.Font = New System.Drawing.Font("Trebuchet MS", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsername.Location = New System.Drawing.Point(125, 40)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(273, 20)
        Me.txtUsername.TabIndex = 1
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.textbox_bg
        Me.PictureBox5.Location = New System.Drawing.Point(116, 33)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(290, 33)
        Me.PictureBox5.TabIndex = 43
        Me.PictureBox5.TabStop = False
        '
        'lblTelmeRio
        '
        Me.lblTelmeRio.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelmeRio.Location = New System.Drawing.Point(182, 115)
        Me.lblTelmeRio.Name = "lblTelmeRio"
        Me.lblTelmeRio.Size = New System.Drawing.Size(248, 17)
        Me.lblTelmeRio.TabIndex = 52
        Me.lblTelmeRio.Text = "ElneVo.Me Adapter is not installed"
        Me.lblTelmeRio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picTelmeRio
        '
        Me.picTelmeRio.Location = New System.Drawing.Point(146, 112)
        Me.picTelmeRio.Name = "picTelmeRio"
        Me.picTelmeRio.Size = New System.Drawing.Size(23, 22)
        Me.picTelmeRio.TabIndex = 51
        Me.picTelmeRio.TabStop = False
        '
        'lblVPNAccessible
        '
        Me.lblVPNAccessible.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVPNAccessible.Location = New System.Drawing.Point(185, 87)
        Me.lblVPNAccessible.Name = "lblVPNAccessible"
        Me.lblVPNAccessible.Size = New System.Drawing.Size(248, 17)
        Me.lblVPNAccessible.TabIndex = 50
        Me.lblVPNAccessible.Text = "ElneVo.Me is not accessible"
        Me.lblVPNAccessible.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picVPNAccessible
        '
        Me.picVPNAccessible.Location = New System.Drawing.Point(146, 84)
        Me.picVPNAccessible.Name = "picVPNAccessible"
        Me.picVPNAccessible.Size = New System.Drawing.Size(23, 22)
        Me.picVPNAccessible.TabIndex = 49
        Me.picVPNAccessible.TabStop = False
        '
        'lblInternetConnection
        '
        Me.lblInternetConnection.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInternetConnection.Location = New System.Drawing.Point(185, 59)
        Me.lblInternetConnection.Name = "lblInternetConnection"
        Me.lblInternetConnection.Size = New System.Drawing.Size(248, 17)
        Me.lblInternetConnection.TabIndex = 48
        Me.lblInternetConnection.Text = "Internet Connection is not active"
        Me.lblInternetConnection.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.wizard_step1_title
        Me.PictureBox3.Location = New System.Drawing.Point(168, 20)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(265, 25)
        Me.PictureBox3.TabIndex = 47
        Me.PictureBox3.TabStop = False
        '
        'picInternetConnection
        '
        Me.picInternetConnection.Location = New System.Drawing.Point(146, 56)
        Me.picInternetConnection.Name = "picInternetConnection"
        Me.picInternetConnection.Size = New System.Drawing.Size(23, 22)
        Me.picInternetConnection.TabIndex = 46
        Me.picInternetConnection.TabStop = False
        '
        'pnlStep2
        '
        Me.pnlStep2.Controls.Add(Me.WarningMessageStep2)
        Me.pnlStep2.Controls.Add(Me.DownloadProgressBar)
        Me.pnlStep2.Controls.Add(Me.btnBackToLogin)
        Me.pnlStep2.Controls.Add(Me.lblDownloadStatus)
        Me.pnlStep2.Controls.Add(Me.PictureBox14)
        Me.pnlStep2.Location = New System.Drawing.Point(567, 12)
        Me.pnlStep2.Name = "pnlStep2"
        Me.pnlStep2.Size = New System.Drawing.Size(545, 388)
        Me.pnlStep2.TabIndex = 47
        '
        'btnBackToLogin
        '
        Me.btnBackToLogin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBackToLogin.Image = My.Resources.Resources.wizard_step2_tryagain
        Me.btnBackToLogin.Location = New System.Drawing.Point(119, 332)
        Me.btnBackToLogin.Name = "btnBackToLogin"
        Me.btnBackToLogin.Size = New System.Drawing.Size(138, 35)
        Me.btnBackToLogin.TabIndex = 54
        Me.btnBackToLogin.TabStop = False
        '
        'lblDownloadStatus
        '
        Me.lblDownloadStatus.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDownloadStatus.Location = New System.Drawing.Point(119, 159)
        Me.lblDownloadStatus.Name = "lblDownloadStatus"
        Me.lblDownloadStatus.Size = New System.Drawing.Size(304, 19)
        Me.lblDownloadStatus.TabIndex = 48
        Me.lblDownloadStatus.Text = "Initializing Connection"
        Me.lblDownloadStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox14
        '
        Me.PictureBox14.Image = My.Resources.Resources.wizard_step2_title
        Me.PictureBox14.Location = New System.Drawing.Point(187, 32)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(176, 25)
        Me.PictureBox14.TabIndex = 47
        Me.PictureBox14.TabStop = False
        '
        'lblDebug
        '
        Me.lblDebug.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDebug.Location = New System.Drawing.Point(69, 479)
        Me.lblDebug.Name = "lblDebug"
        Me.lblDebug.Size = New System.Drawing.Size(487, 17)
        Me.lblDebug.TabIndex = 58
        Me.lblDebug.Text = "Debug Text"
        Me.lblDebug.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDebug.Visible = False
        '
        'pnlStep3
        '
        Me.pnlStep3.Controls.Add(Me.pnlKeyPasswordCheck)
        Me.pnlStep3.Controls.Add(Me.WarningMessageStep3)
        Me.pnlStep3.Controls.Add(Me.PictureBox8)
        Me.pnlStep3.Controls.Add(Me.btnVerify)
        Me.pnlStep3.Location = New System.Drawing.Point(567, 406)
        Me.pnlStep3.Name = "pnlStep3"
        Me.pnlStep3.Size = New System.Drawing.Size(545, 388)
        Me.pnlStep3.TabIndex = 59
        '
        'pnlKeyPasswordCheck
        '
        Me.pnlKeyPasswordCheck.Controls.Add(Me.PictureBox11)
        Me.pnlKeyPasswordCheck.Controls.Add(Me.txtKeyPassword)
        Me.pnlKeyPasswordCheck.Controls.Add(Me.PictureBox7)
        Me.pnlKeyPasswordCheck.Location = New System.Drawing.Point(65, 194)
        Me.pnlKeyPasswordCheck.Name = "pnlKeyPasswordCheck"
        Me.pnlKeyPasswordCheck.Size = New System.Drawing.Size(413, 39)
        Me.pnlKeyPasswordCheck.TabIndex = 64
        '
        'PictureBox11
        '
        Me.PictureBox11.Image = My.Resources.Resources.wizard_step3_keypass
        Me.PictureBox11.Location = New System.Drawing.Point(24, 3)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(69, 35)
        Me.PictureBox11.TabIndex = 62
        Me.PictureBox11.TabStop = False
        '
        'txtKeyPassword
        '
        Me.txtKeyPassword.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtKeyPassword.Font = New System.Drawing.Font("Trebuchet MS", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKeyPassword.Location = New System.Drawing.Point(112, 7)
        Me.txtKeyPassword.Name = "txtKeyPassword"
        Me.txtKeyPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtKeyPassword.Size = New System.Drawing.Size(273, 20)
        Me.txtKeyPassword.TabIndex = 3
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = My.Resources.Resources.textbox_bg
        Me.PictureBox7.Location = New System.Drawing.Point(103, 0)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(290, 33)
        Me.PictureBox7.TabIndex = 61
        Me.PictureBox7.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = My.Resources.Resources.wizard_step3_title
        Me.PictureBox8.Location = New System.Drawing.Point(148, 32)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(248, 82)
        Me.PictureBox8.TabIndex = 59
        Me.PictureBox8.TabStop = False
        '
        'btnVerify
        '
        Me.btnVerify.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVerify.Image = My.Resources.Resources.wizard_step3_verify
        Me.btnVerify.Location = New System.Drawing.Point(323, 246)
        Me.btnVerify.Name = "btnVerify"
        Me.btnVerify.Size = New System.Drawing.Size(138, 35)
        Me.btnVerify.TabIndex = 54
        Me.btnVerify.TabStop = False
        '
        'pnlStep4
        '
        Me.pnlStep4.Controls.Add(Me.PictureBox12)
        Me.pnlStep4.Controls.Add(Me.btnFinish)
        Me.pnlStep4.Location = New System.Drawing.Point(10, 521)
        Me.pnlStep4.Name = "pnlStep4"
        Me.pnlStep4.Size = New System.Drawing.Size(545, 388)
        Me.pnlStep4.TabIndex = 60
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = My.Resources.Resources.wizard_step4_title
        Me.PictureBox12.Location = New System.Drawing.Point(94, 32)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(356, 183)
        Me.PictureBox12.TabIndex = 59
        Me.PictureBox12.TabStop = False
        '
        'btnFinish
        '
        Me.btnFinish.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinish.Image = My.Resources.Resources.wizard_step4_finish
        Me.btnFinish.Location = New System.Drawing.Point(323, 246)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.Size = New System.Drawing.Size(138, 35)
        Me.btnFinish.TabIndex = 54
        Me.btnFinish.TabStop = False
        '
        'WarningMessageStep2
        '
        Me.WarningMessageStep2.BackColor = System.Drawing.Color.Transparent
        Me.WarningMessageStep2.Location = New System.Drawing.Point(81, 161)
        Me.WarningMessageStep2.Message = "Warning Message"
        Me.WarningMessageStep2.Name = "WarningMessageStep2"
        Me.WarningMessageStep2.Size = New System.Drawing.Size(379, 32)
        Me.WarningMessageStep2.TabIndex = 58
        Me.WarningMessageStep2.Visible = False
        '
        'DownloadProgressBar
        '
        Me.DownloadProgressBar.BackColor = System.Drawing.Color.Transparent
        Me.DownloadProgressBar.Location = New System.Drawing.Point(119, 118)
        Me.DownloadProgressBar.MaximumSize = New System.Drawing.Size(304, 37)
        Me.DownloadProgressBar.MinimumSize = New System.Drawing.Size(304, 37)
        Me.DownloadProgressBar.Name = "DownloadProgressBar"
        Me.DownloadProgressBar.Size = New System.Drawing.Size(304, 37)
        Me.DownloadProgressBar.TabIndex = 57
        Me.DownloadProgressBar.Value = 0
        '
        'QuaneVoSupportLinks1
        '
        Me.QuaneVoSupportLinks1.BackColor = System.Drawing.Color.Transparent
        Me.QuaneVoSupportLinks1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.QuaneVoSupportLinks1.Location = New System.Drawing.Point(146, 369)
        Me.QuaneVoSupportLinks1.Name = "QuaneVoSupportLinks1"
        Me.QuaneVoSupportLinks1.Size = New System.Drawing.Size(374, 30)
        Me.QuaneVoSupportLinks1.TabIndex = 58
        '
        'WarningMessageStep1
        '
        Me.WarningMessageStep1.BackColor = System.Drawing.Color.Transparent
        Me.WarningMessageStep1.Location = New System.Drawing.Point(86, 147)
        Me.WarningMessageStep1.Message = "Warning Message"
        Me.WarningMessageStep1.Name = "WarningMessageStep1"
        Me.WarningMessageStep1.Size = New System.Drawing.Size(379, 32)
        Me.WarningMessageStep1.TabIndex = 57
        Me.WarningMessageStep1.Visible = False
        '
        'WarningMessageStep3
        '
        Me.WarningMessageStep3.BackColor = System.Drawing.Color.Transparent
        Me.WarningMessageStep3.Location = New System.Drawing.Point(83, 146)
        Me.WarningMessageStep3.Message = "Warning Message"
        Me.WarningMessageStep3.Name = "WarningMessageStep3"
        Me.WarningMessageStep3.Size = New System.Drawing.Size(379, 32)
        Me.WarningMessageStep3.TabIndex = 63
        Me.WarningMessageStep3.Visible = False
        '
        'frmSetupWizard
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.wizard_bg
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(560, 500)
        Me.Controls.Add(Me.pnlStep4)
        Me.Controls.Add(Me.lblDebug)
        Me.Controls.Add(Me.pnlStep2)
        Me.Controls.Add(Me.pnlStep1)
        Me.Controls.Add(Me.btnWindowMin)
        Me.Controls.Add(Me.btnWindowExit)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.pnlStep3)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSetupWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VPN Secure.me Client"
        Me.TransparencyKey = System.Drawing.Color.Magenta
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnWindowExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnWindowMin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStep1.ResumeLayout(False)
        CType(Me.btnSignup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSetup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLogin.ResumeLayout(False)
        Me.pnlLogin.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTelmeRio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVPNAccessible, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInternetConnection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStep2.ResumeLayout(False)
        CType(Me.btnBackToLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStep3.ResumeLayout(False)
        Me.pnlKeyPasswordCheck.ResumeLayout(False)
        Me.pnlKeyPasswordCheck.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnVerify, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStep4.ResumeLayout(False)
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnFinish, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnWindowExit As System.Windows.Forms.PictureBox
    Friend WithEvents btnWindowMin As System.Windows.Forms.PictureBox
    Friend WithEvents pnlStep1 As System.Windows.Forms.Panel
    Friend WithEvents btnSetup As System.Windows.Forms.PictureBox
    Friend WithEvents pnlLogin As System.Windows.Forms.Panel
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Private WithEvents lblTelmeRio As System.Windows.Forms.Label
    Friend WithEvents picTelmeRio As System.Windows.Forms.PictureBox
    Private WithEvents lblVPNAccessible As System.Windows.Forms.Label
    Friend WithEvents picVPNAccessible As System.Windows.Forms.PictureBox
    Private WithEvents lblInternetConnection As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents picInternetConnection As System.Windows.Forms.PictureBox
    Friend WithEvents pnlStep2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents DownloadProgressBar As ElneVoProgressBar
    Friend WithEvents btnBackToLogin As System.Windows.Forms.PictureBox
    Private WithEvents lblDownloadStatus As System.Windows.Forms.Label
    Friend WithEvents WarningMessageStep1 As ElneVoWarningMessage
    Friend WithEvents WarningMessageStep2 As ElneVoWarningMessage
    Private WithEvents lblDebug As System.Windows.Forms.Label
    Friend WithEvents pnlStep3 As System.Windows.Forms.Panel
    Friend WithEvents btnVerify As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents WarningMessageStep3 As ElneVoWarningMessage
    Friend WithEvents pnlKeyPasswordCheck As System.Windows.Forms.Panel
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents txtKeyPassword As System.Windows.Forms.TextBox
    Friend WithEvents pnlStep4 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents btnFinish As System.Windows.Forms.PictureBox
    Friend WithEvents QuaneVoSupportLinks1 As QuaneVoSupportLinks
    Friend WithEvents btnSignup As System.Windows.Forms.PictureBox
End Class

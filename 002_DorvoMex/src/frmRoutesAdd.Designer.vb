<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRoutesAdd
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
        Me.lblDomain = New System.Windows.Forms.Label()
        Me.txtDomain = New System.Windows.Forms.TextBox()
        Me.lblIp = New System.Windows.Forms.Label()
        Me.txtIp = New System.Windows.Forms.TextBox()
        Me.lblGateway = New System.Windows.Forms.Label()
        Me.txtGateway = New System.Windows.Forms.TextBox()
        Me.lblNetmask = New System.Windows.Forms.Label()
        Me.txtNetmask = New System.Windows.Forms.TextBox()
        Me.chkActivateOnStartup = New System.Windows.Forms.CheckBox()
        Me.chkDeactivateOnExit = New System.Windows.Forms.CheckBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblDomain
        '
        Me.lblDomain.Location = New System.Drawing.Point(10, 15)
        Me.lblDomain.Name = "lblDomain"
        Me.lblDomain.Size = New System.Drawing.Size(70, 20)
        Me.lblDomain.Text = "Domain"
        '
        'txtDomain
        '
        Me.txtDomain.Location = New System.Drawing.Point(85, 12)
        Me.txtDomain.Name = "txtDomain"
        Me.txtDomain.Size = New System.Drawing.Size(200, 20)
        Me.txtDomain.TabIndex = 0
        '
        'lblIp
        '
        Me.lblIp.Location = New System.Drawing.Point(10, 43)
        Me.lblIp.Name = "lblIp"
        Me.lblIp.Size = New System.Drawing.Size(70, 20)
        Me.lblIp.Text = "IP"
        '
        'txtIp
        '
        Me.txtIp.Location = New System.Drawing.Point(85, 40)
        Me.txtIp.Name = "txtIp"
        Me.txtIp.Size = New System.Drawing.Size(200, 20)
        Me.txtIp.TabIndex = 1
        '
        'lblGateway
        '
        Me.lblGateway.Location = New System.Drawing.Point(10, 71)
        Me.lblGateway.Name = "lblGateway"
        Me.lblGateway.Size = New System.Drawing.Size(70, 20)
        Me.lblGateway.Text = "Gateway"
        '
        'txtGateway
        '
        Me.txtGateway.Location = New System.Drawing.Point(85, 68)
        Me.txtGateway.Name = "txtGateway"
        Me.txtGateway.Size = New System.Drawing.Size(200, 20)
        Me.txtGateway.TabIndex = 2
        '
        'lblNetmask
        '
        Me.lblNetmask.Location = New System.Drawing.Point(10, 99)
        Me.lblNetmask.Name = "lblNetmask"
        Me.lblNetmask.Size = New System.Drawing.Size(70, 20)
        Me.lblNetmask.Text = "Netmask"
        '
        'txtNetmask
        '
        Me.txtNetmask.Location = New System.Drawing.Point(85, 96)
        Me.txtNetmask.Name = "txtNetmask"
        Me.txtNetmask.Size = New System.Drawing.Size(200, 20)
        Me.txtNetmask.TabIndex = 3
        '
        'chkActivateOnStartup
        '
        Me.chkActivateOnStartup.Location = New System.Drawing.Point(85, 124)
        Me.chkActivateOnStartup.Name = "chkActivateOnStartup"
        Me.chkActivateOnStartup.Size = New System.Drawing.Size(200, 20)
        Me.chkActivateOnStartup.TabIndex = 4
        Me.chkActivateOnStartup.Text = "Activate on startup"
        '
        'chkDeactivateOnExit
        '
        Me.chkDeactivateOnExit.Location = New System.Drawing.Point(85, 148)
        Me.chkDeactivateOnExit.Name = "chkDeactivateOnExit"
        Me.chkDeactivateOnExit.Size = New System.Drawing.Size(200, 20)
        Me.chkDeactivateOnExit.TabIndex = 5
        Me.chkDeactivateOnExit.Text = "Deactivate on exit"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(210, 176)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 6
        Me.btnAdd.Text = "Add"
        '
        'frmRoutesAdd
        '
        Me.AcceptButton = Me.btnAdd
        Me.ClientSize = New System.Drawing.Size(300, 210)
        Me.Controls.Add(Me.lblDomain)
        Me.Controls.Add(Me.txtDomain)
        Me.Controls.Add(Me.lblIp)
        Me.Controls.Add(Me.txtIp)
        Me.Controls.Add(Me.lblGateway)
        Me.Controls.Add(Me.txtGateway)
        Me.Controls.Add(Me.lblNetmask)
        Me.Controls.Add(Me.txtNetmask)
        Me.Controls.Add(Me.chkActivateOnStartup)
        Me.Controls.Add(Me.chkDeactivateOnExit)
        Me.Controls.Add(Me.btnAdd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRoutesAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Route"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDomain As System.Windows.Forms.Label
    Friend WithEvents txtDomain As System.Windows.Forms.TextBox
    Friend WithEvents lblIp As System.Windows.Forms.Label
    Friend WithEvents txtIp As System.Windows.Forms.TextBox
    Friend WithEvents lblGateway As System.Windows.Forms.Label
    Friend WithEvents txtGateway As System.Windows.Forms.TextBox
    Friend WithEvents lblNetmask As System.Windows.Forms.Label
    Friend WithEvents txtNetmask As System.Windows.Forms.TextBox
    Friend WithEvents chkActivateOnStartup As System.Windows.Forms.CheckBox
    Friend WithEvents chkDeactivateOnExit As System.Windows.Forms.CheckBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button

End Class

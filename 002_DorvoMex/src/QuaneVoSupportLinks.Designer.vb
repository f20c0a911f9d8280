<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QuaneVoSupportLinks
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.btnLiveSupportLauncher = New System.Windows.Forms.Label()
        Me.btnForgotPassword = New System.Windows.Forms.Label()
        Me.btnHelpMe = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnLiveSupportLauncher
        '
        Me.btnLiveSupportLauncher.BackColor = System.Drawing.Color.Transparent
        Me.btnLiveSupportLauncher.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLiveSupportLauncher.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLiveSupportLauncher.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnLiveSupportLauncher.Location = New System.Drawing.Point(123, 0)
        Me.btnLiveSupportLauncher.Name = "btnLiveSupportLauncher"
        Me.btnLiveSupportLauncher.Size = New System.Drawing.Size(87, 20)
        Me.btnLiveSupportLauncher.TabIndex = 58
        Me.btnLiveSupportLauncher.Text = "Live Support"
        '
        'btnForgotPassword
        '
        Me.btnForgotPassword.BackColor = System.Drawing.Color.Transparent
        Me.btnForgotPassword.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnForgotPassword.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnForgotPassword.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnForgotPassword.Location = New System.Drawing.Point(-3, 0)
        Me.btnForgotPassword.Name = "btnForgotPassword"
        Me.btnForgotPassword.Size = New System.Drawing.Size(140, 19)
        Me.btnForgotPassword.TabIndex = 57
        Me.btnForgotPassword.Text = "Forgot Password?"
        '
        'btnHelpMe
        '
        Me.btnHelpMe.BackColor = System.Drawing.Color.Transparent
        Me.btnHelpMe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelpMe.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelpMe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnHelpMe.Location = New System.Drawing.Point(216, 0)
        Me.btnHelpMe.Name = "btnHelpMe"
        Me.btnHelpMe.Size = New System.Drawing.Size(120, 18)
        Me.btnHelpMe.TabIndex = 58
        Me.btnHelpMe.Text = "Support Forums"
        '
        'QuaneVoSupportLinks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.btnLiveSupportLauncher)
        Me.Controls.Add(Me.btnHelpMe)
        Me.Controls.Add(Me.btnForgotPassword)
        Me.Name = "QuaneVoSupportLinks"
        Me.Size = New System.Drawing.Size(330, 23)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents btnLiveSupportLauncher As System.Windows.Forms.Label
    Private WithEvents btnForgotPassword As System.Windows.Forms.Label
    Private WithEvents btnHelpMe As System.Windows.Forms.Label

End Class

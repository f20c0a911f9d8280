<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QuaneVoYesNoToggle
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
        Me.lblToggle = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblToggle
        '
        Me.lblToggle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblToggle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblToggle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblToggle.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToggle.Location = New System.Drawing.Point(0, 0)
        Me.lblToggle.Name = "lblToggle"
        Me.lblToggle.Size = New System.Drawing.Size(66, 19)
        Me.lblToggle.TabIndex = 0
        Me.lblToggle.Text = "Yes"
        Me.lblToggle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'QuaneVoYesNoToggle
        '
        Me.Controls.Add(Me.lblToggle)
        Me.Name = "QuaneVoYesNoToggle"
        Me.Size = New System.Drawing.Size(66, 19)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblToggle As System.Windows.Forms.Label

End Class

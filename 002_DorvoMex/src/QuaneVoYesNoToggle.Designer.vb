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
        Me.btnToggle = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnToggle
        '
        Me.btnToggle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnToggle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnToggle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnToggle.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnToggle.Location = New System.Drawing.Point(0, 0)
        Me.btnToggle.Name = "btnToggle"
        Me.btnToggle.Size = New System.Drawing.Size(66, 19)
        Me.btnToggle.TabIndex = 0
        Me.btnToggle.Text = "Yes"
        '
        'QuaneVoYesNoToggle
        '
        Me.Controls.Add(Me.btnToggle)
        Me.Name = "QuaneVoYesNoToggle"
        Me.Size = New System.Drawing.Size(66, 19)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnToggle As System.Windows.Forms.Button

End Class

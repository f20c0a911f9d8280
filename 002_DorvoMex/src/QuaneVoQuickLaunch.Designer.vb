<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QuaneVoQuickLaunch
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
        Me.btnLink4 = New System.Windows.Forms.PictureBox()
        Me.btnLink2 = New System.Windows.Forms.PictureBox()
        Me.btnLink5 = New System.Windows.Forms.PictureBox()
        Me.btnLink3 = New System.Windows.Forms.PictureBox()
        Me.btnLink1 = New System.Windows.Forms.PictureBox()
        CType(Me.btnLink4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLink2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLink5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLink3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLink1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnLink4
        '
        Me.btnLink4.BackgroundImage = Global.DorvoMex.My.Resources.Resources.bbciplayer
        Me.btnLink4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLink4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLink4.Location = New System.Drawing.Point(223, 1)
        Me.btnLink4.Name = "btnLink4"
        Me.btnLink4.Size = New System.Drawing.Size(70, 70)
        Me.btnLink4.TabIndex = 4
        Me.btnLink4.TabStop = False
        '
        'btnLink2
        '
        Me.btnLink2.BackgroundImage = Global.DorvoMex.My.Resources.Resources.hulu
        Me.btnLink2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLink2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLink2.Location = New System.Drawing.Point(77, 1)
        Me.btnLink2.Name = "btnLink2"
        Me.btnLink2.Size = New System.Drawing.Size(70, 70)
        Me.btnLink2.TabIndex = 3
        Me.btnLink2.TabStop = False
        '
        'btnLink5
        '
        Me.btnLink5.BackgroundImage = Global.DorvoMex.My.Resources.Resources.abc
        Me.btnLink5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLink5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLink5.Location = New System.Drawing.Point(296, 1)
        Me.btnLink5.Name = "btnLink5"
        Me.btnLink5.Size = New System.Drawing.Size(70, 70)
        Me.btnLink5.TabIndex = 2
        Me.btnLink5.TabStop = False
        '
        'btnLink3
        '
        Me.btnLink3.BackgroundImage = Global.DorvoMex.My.Resources.Resources.pandora
        Me.btnLink3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLink3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLink3.Location = New System.Drawing.Point(150, 1)
        Me.btnLink3.Name = "btnLink3"
        Me.btnLink3.Size = New System.Drawing.Size(70, 70)
        Me.btnLink3.TabIndex = 1
        Me.btnLink3.TabStop = False
        '
        'btnLink1
        '
        Me.btnLink1.BackgroundImage = Global.DorvoMex.My.Resources.Resources.netflix
        Me.btnLink1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLink1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLink1.Location = New System.Drawing.Point(4, 1)
        Me.btnLink1.Name = "btnLink1"
        Me.btnLink1.Size = New System.Drawing.Size(70, 70)
        Me.btnLink1.TabIndex = 0
        Me.btnLink1.TabStop = False
        '
        'QuaneVoQuickLaunch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.btnLink4)
        Me.Controls.Add(Me.btnLink2)
        Me.Controls.Add(Me.btnLink5)
        Me.Controls.Add(Me.btnLink3)
        Me.Controls.Add(Me.btnLink1)
        Me.Name = "QuaneVoQuickLaunch"
        Me.Size = New System.Drawing.Size(370, 72)
        CType(Me.btnLink4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLink2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLink5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLink3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLink1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnLink1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnLink3 As System.Windows.Forms.PictureBox
    Friend WithEvents btnLink5 As System.Windows.Forms.PictureBox
    Friend WithEvents btnLink2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnLink4 As System.Windows.Forms.PictureBox

End Class

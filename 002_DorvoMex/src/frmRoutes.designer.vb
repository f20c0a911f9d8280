<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRoutes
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
        Me.components = New System.ComponentModel.Container
        Me.lstRoutes = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.RoutesListViewContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ActivateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeactivateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToggleStartupActivationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToggleExitDeactivationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnWindowMin = New System.Windows.Forms.PictureBox
        Me.btnWindowExit = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.refreshRoutesWorker = New System.ComponentModel.BackgroundWorker
        Me.btnRefresh = New System.Windows.Forms.PictureBox
        Me.btnAdd = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.RoutesListViewContext.SuspendLayout()
        CType(Me.btnWindowMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnWindowExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstRoutes
        '
        Me.lstRoutes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.lstRoutes.ContextMenuStrip = Me.RoutesListViewContext
        Me.lstRoutes.Location = New System.Drawing.Point(28, 154)
        Me.lstRoutes.MultiSelect = False
        Me.lstRoutes.Name = "lstRoutes"
        Me.lstRoutes.Size = New System.Drawing.Size(798, 305)
        Me.lstRoutes.TabIndex = 4
        Me.lstRoutes.UseCompatibleStateImageBehavior = False
        Me.lstRoutes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Domain Name"
        Me.ColumnHeader1.Width = 215
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "IP Address"
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Gateway"
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Netmask"
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Activate on Start"
        Me.ColumnHeader5.Width = 100
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Deactivate on Exit"
        Me.ColumnHeader6.Width = 105
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Active"
        '
        'RoutesListViewContext
        '
        Me.RoutesListViewContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActivateToolStripMenuItem, Me.DeactivateToolStripMenuItem, Me.ToggleStartupActivationToolStripMenuItem, Me.ToggleExitDeactivationToolStripMenuItem, Me.DeleteToolStripMenuItem})
        Me.RoutesListViewContext.Name = "RoutesListViewContext"
        Me.RoutesListViewContext.Size = New System.Drawing.Size(210, 114)
        '
        'ActivateToolStripMenuItem
        '
        Me.ActivateToolStripMenuItem.Name = "ActivateToolStripMenuItem"
        Me.ActivateToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.ActivateToolStripMenuItem.Text = "&Activate"
        '
        'DeactivateToolStripMenuItem
        '
        Me.DeactivateToolStripMenuItem.Name = "DeactivateToolStripMenuItem"
        Me.DeactivateToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.DeactivateToolStripMenuItem.Text = "&Deactivate"
        '
        'ToggleStartupActivationToolStripMenuItem
        '
        Me.ToggleStartupActivationToolStripMenuItem.Name = "ToggleStartupActivationToolStripMenuItem"
        Me.ToggleStartupActivationToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.ToggleStartupActivationToolStripMenuItem.Text = "Toggle Startup &Activation"
        '
        'ToggleExitDeactivationToolStripMenuItem
        '
        Me.ToggleExitDeactivationToolStripMenuItem.Name = "ToggleExitDeactivationToolStripMenuItem"
        Me.ToggleExitDeactivationToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.ToggleExitDeactivationToolStripMenuItem.Text = "&Toggle Exit Deactivation"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.DeleteToolStripMenuItem.Text = "De&lete"
        '
        'btnWindowMin
        '
        Me.btnWindowMin.BackColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.btnWindowMin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnWindowMin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWindowMin.Image = My.Resources.Resources.minimize
        Me.btnWindowMin.Location = New System.Drawing.Point(808, 3)
        Me.btnWindowMin.Name = "btnWindowMin"
        Me.btnWindowMin.Size = New System.Drawing.Size(16, 17)
        Me.btnWindowMin.TabIndex = 22
        Me.btnWindowMin.TabStop = False
        '
        'btnWindowExit
        '
        Me.btnWindowExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(28, Byte), Integer))
        Me.btnWindowExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnWindowExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWindowExit.Image = My.Resources.Resources.exit1
        Me.btnWindowExit.Location = New System.Drawing.Point(831, 3)
        Me.btnWindowExit.Name = "btnWindowExit"
        Me.btnWindowExit.Size = New System.Drawing.Size(16, 17)
        Me.btnWindowExit.TabIndex = 21
        Me.btnWindowExit.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.banner_long
        Me.PictureBox1.Location = New System.Drawing.Point(3, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(847, 73)
        Me.PictureBox1.TabIndex = 20
        Me.PictureBox1.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.Routes_title
        Me.PictureBox4.Location = New System.Drawing.Point(12, 87)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(83, 22)
        Me.PictureBox4.TabIndex = 93
        Me.PictureBox4.TabStop = False
        '
        'PictureBox13
        '
        Me.PictureBox13.Image = My.Resources.Resources.Routes_description
        Me.PictureBox13.Location = New System.Drawing.Point(29, 115)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(238, 18)
        Me.PictureBox13.TabIndex = 92
        Me.PictureBox13.TabStop = False
        '
        'refreshRoutesWorker
        '
        '
        'btnRefresh
        '
        Me.btnRefresh.BackgroundImage = My.Resources.Resources.arrow_circle_135_left
        Me.btnRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRefresh.Location = New System.Drawing.Point(808, 133)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(20, 21)
        Me.btnRefresh.TabIndex = 103
        Me.btnRefresh.TabStop = False
        '
        'btnAdd
        '
        Me.btnAdd.BackgroundImage = My.Resources.Resources.addroute
        Me.btnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdd.Location = New System.Drawing.Point(688, 461)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(147, 36)
        Me.btnAdd.TabIndex = 104
        Me.btnAdd.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.routeinfo
        Me.PictureBox2.Location = New System.Drawing.Point(29, 135)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(402, 18)
        Me.PictureBox2.TabIndex = 105
        Me.PictureBox2.TabStop = False
        '
        'frmRoutes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.wizard_bg
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(853, 501)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox13)
        Me.Controls.Add(Me.btnWindowMin)
        Me.Controls.Add(Me.btnWindowExit)
        Me.Controls.Add(Me.lstRoutes)
        Me.Controls.Add(Me.PictureBox1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmRoutes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setup Routes"
        Me.RoutesListViewContext.ResumeLayout(False)
        CType(Me.btnWindowMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnWindowExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstRoutes As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnWindowMin As System.Windows.Forms.PictureBox
    Friend WithEvents btnWindowExit As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents RoutesListViewContext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ActivateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeactivateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToggleStartupActivationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToggleExitDeactivationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents refreshRoutesWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnRefresh As System.Windows.Forms.PictureBox
    Friend WithEvents btnAdd As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class

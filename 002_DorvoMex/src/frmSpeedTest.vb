''' <summary>
''' Lets the user drag the form by PictureBox1: releasing the picture box's mouse capture and
''' passing a caption-area WM_NCLBUTTONDOWN to the default window procedure starts a normal window
''' move. The minimize button minimizes the form; the exit button disposes speedTestBrowser,
''' swallowing any exception, before closing.
''' </summary>
Public Class frmSpeedTest

    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Const HTCAPTION As Integer = 2
    'methods
    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        PictureBox1.Capture = False
        Me.DefWndProc(Message.Create(Me.Handle, WM_NCLBUTTONDOWN, CType(HTCAPTION, IntPtr), IntPtr.Zero))
    End Sub

    Private Sub btnWindowMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWindowMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub btnWindowExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWindowExit.Click
        Try
            speedTestBrowser.Dispose()
        Catch ex As Exception

        End Try
        Me.Close()
    End Sub
End Class

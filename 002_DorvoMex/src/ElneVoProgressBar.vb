''' <summary>
''' The setup wizard's download progress, 0 to 100, drawn as a bar.
''' </summary>
Public Class ElneVoProgressBar
    Private _Value As Integer = 0
    Public Property Value() As Integer
        Get
            Return _Value
        End Get
        Set(ByVal value As Integer)
            _Value = value
            Invalidate()
        End Set
    End Property

    Public Sub Reset()
        Value = 0
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        Dim Bar As New Rectangle(0, 0, Width - 1, Height - 1)
        e.Graphics.DrawRectangle(Pens.Gray, Bar)
        e.Graphics.FillRectangle(Brushes.SteelBlue, 1, 1, CInt((Width - 2) * _Value / 100), Height - 2)
    End Sub
End Class

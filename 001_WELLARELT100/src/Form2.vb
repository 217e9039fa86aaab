' Places this small form near the desktop's lower right, and sets Form1's canceled flag when the
' mouse moves over Label1.
Partial Public Class Form2

    ''' <summary>
    ''' The working area excludes the taskbar, so subtracting 150 and 155 from its size keeps the
    ''' form clear of it.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '右下へ
        Me.SetDesktopLocation( _
            Screen.GetWorkingArea(Me).Width - 150, _
            Screen.GetWorkingArea(Me).Height - 155)
    End Sub

    Private Sub Label1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        ' Merely passing the mouse over the label, without clicking, sets this flag.
        Form1.canceled = True
    End Sub

End Class

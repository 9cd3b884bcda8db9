''' <summary>
''' Pins Picture1 at the top-left corner and sizes the form around it, both on load and on every
''' repaint, so the window keeps following the picture's size.
''' </summary>
Class FrmPreview

    'Picture1 Sizemode 속성은 AutoSize 이다.
    Private Sub FrmPreview_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Picture1.Left = 0
        Picture1.Top = 0

        Me.Width = Picture1.Width + 16
        Me.Height = Picture1.Height + 40
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub FrmPreview_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Picture1.Left = 0
        Picture1.Top = 0

        ' Repeating the sizing here lets the form follow Picture1 if its auto-sized dimensions
        ' change after loading.
        Me.Width = Picture1.Width + 16
        Me.Height = Picture1.Height + 40
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class

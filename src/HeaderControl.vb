''' <summary>
''' Shows BackImage's current image as the control's background on each paint.
''' </summary>
Public Class HeaderControl

    Private Sub HeaderControl_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        BackgroundImage = BackImage.Image
    End Sub
End Class

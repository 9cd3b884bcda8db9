Imports System.Reflection

Public Class ControlTests
    ''' <summary>Raises a control's protected mouse or click event, as the pointer does.</summary>
    Private Shared Sub Raise(ByVal target As Control, ByVal handler As String, Optional ByVal e As EventArgs = Nothing)
        ' The method is looked up on Control and invoked on the target, so a subclass's override
        ' runs as it would for real input; without e it passes a left-button single click at
        ' (5,5), while Enter, Leave and Click callers pass EventArgs.Empty.
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {If(e, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))})
    End Sub

    ''' <summary>
    ''' Renders the control's current look at its own size, so states can be compared without
    ''' reading the screen.
    ''' </summary>
    Private Shared Function Painted(ByVal target As Control) As Bitmap
        Dim shot As New Bitmap(target.Width, target.Height)
        target.DrawToBitmap(shot, New Rectangle(Point.Empty, target.Size))
        Return shot
    End Function

    ''' <summary>
    ''' Checks every pixel over a's size and stops at the first difference; callers pass two shots
    ''' of one control, so the sizes match.
    ''' </summary>
    Private Shared Function Same(ByVal a As Bitmap, ByVal b As Bitmap) As Boolean
        For x As Integer = 0 To a.Width - 1
            For y As Integer = 0 To a.Height - 1
                If a.GetPixel(x, y) <> b.GetPixel(x, y) Then Return False
            Next
        Next
        Return True
    End Function

    <Fact>
    Sub ThemeLaysOutMaximizesRestoresAndCutsItsOutline()
        RunUI(Sub()
                  ' Borderless, so the docked skin is exactly 500 by 300 and the restore step has
                  ' known bounds to return to.
                  Dim host As New Form With {.FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.Manual, .Bounds = New Rectangle(40, 30, 500, 300)}
                  Dim skin As New Theme With {.Dock = DockStyle.Fill, .Text = "Skin"}
                  host.Controls.Add(skin)
                  host.Show()
                  skin.Refresh()
                  ' Layout follows that size: ImageBox6 at 488 and ImageBox7 at 492 sit 12 and 8
                  ' pixels from the right edge, and PictureBox1 and PictureBox2 share left 430,
                  ' the spot the maximize and restore buttons use.
                  Assert.Equal({0, 369, 369, 0, 237, 470, 0, 492, 459, 430, 430, 405},
                               {skin.ImageBox1.Left - 15, skin.ImageBox1.Width, skin.ImageBox2.Left, skin.ImageBox3.Left, skin.ImageBox3.Height,
                                skin.ImageBox5.Width, skin.ImageBox6.Left - 488, skin.ImageBox7.Left, skin.PictureBox0.Left, skin.PictureBox1.Left, skin.PictureBox2.Left, skin.PictureBox3.Left})
                  Assert.Equal({244, 282, 359, "Skin"}, {skin.ImageBox7.Height, skin.ImageBox4.Top, skin.HeaderControl.Width, skin.HeaderControl.HeadLabel.Text})

                  skin.SethWndRgn(host)
                  Assert.True(skin.TimerTheme.Enabled)
                  ' A hover tick finds the pointer over none of the buttons.
                  Dim deadline As Date = Now.AddSeconds(3)
                  ' The test itself runs on the UI thread, so DoEvents must pump messages for a
                  ' tick to arrive; after three seconds the loop gives up and the assertion below
                  ' fails instead of hanging.
                  Do Until skin.PictureBox0.Image Is skin.PictureBox41.Image OrElse Now > deadline
                      Application.DoEvents()
                  Loop
                  Assert.Same(skin.PictureBox41.Image, skin.PictureBox0.Image)
                  Assert.Same(skin.PictureBox71.Image, skin.PictureBox3.Image)

                  ' Pressing and releasing PictureBox1 fills the primary screen from the origin
                  ' and shows PictureBox2.
                  Raise(skin.PictureBox1, "OnMouseDown")
                  Raise(skin.PictureBox1, "OnMouseUp")
                  Assert.Equal(New Rectangle(Point.Empty, Screen.PrimaryScreen.Bounds.Size), host.Bounds)
                  Assert.True(skin.PictureBox2.Visible)
                  ' PictureBox2 brings back exactly the bounds the form had before the maximize.
                  Raise(skin.PictureBox2, "OnMouseDown")
                  Raise(skin.PictureBox2, "OnMouseUp")
                  Assert.Equal(New Rectangle(40, 30, 500, 300), host.Bounds)

                  ' With MaxButton off, the same click leaves the bounds alone and PictureBox1
                  ' takes PictureBox54's image.
                  skin.MaxButton = False
                  Raise(skin.PictureBox1, "OnMouseDown")
                  Raise(skin.PictureBox1, "OnMouseUp")
                  Assert.Same(skin.PictureBox54.Image, skin.PictureBox1.Image)
                  Assert.Equal(New Rectangle(40, 30, 500, 300), host.Bounds)
                  host.Close()
              End Sub)
    End Sub
    <Fact>
    Sub ShapesCutTheirRegionAndRebuildItOnResize()
        RunUI(Sub()
                  ' No Shape is set here, so the first checks run on the default cut, the hexagon.
                  Dim shape As New SHAPES With {.Size = New Size(100, 120)}
                  Using g As Graphics = shape.CreateGraphics()
                      ' The hexagon's points are (50,0) (100,35) (100,85) (50,120) (0,85) (0,35).
                      Assert.Equal(New RectangleF(0, 0, 100, 120), shape.Region.GetBounds(g))
                      Assert.True(shape.Region.IsVisible(50, 2) AndAlso shape.Region.IsVisible(98, 60) AndAlso shape.Region.IsVisible(2, 60))
                      ' Both points lie outside slanted edges: at x=5 the edge from (0,35) to
                      ' (50,0) is at y=31.5, and (5,5) is above it; at x=95 the edge from (100,85)
                      ' to (50,120) is at y=88.5, and (95,115) is below it.
                      Assert.False(shape.Region.IsVisible(5, 5) OrElse shape.Region.IsVisible(95, 115))

                      ' Setting Shape cuts the region again at once; the points put the apex at
                      ' top middle and the base along the bottom.
                      shape.Shape = Shape_Value.Triangle
                      Assert.True(shape.Region.IsVisible(50, 3) AndAlso shape.Region.IsVisible(2, 118) AndAlso shape.Region.IsVisible(97, 118))
                      Assert.False(shape.Region.IsVisible(10, 10) OrElse shape.Region.IsVisible(90, 10))

                      shape.Shape = Shape_Value.Round
                      ' The ellipse still touches all four sides, yet its corner point (3,3) is
                      ' outside.
                      Assert.Equal(New RectangleF(0, 0, 100, 120), shape.Region.GetBounds(g))
                      Assert.False(shape.Region.IsVisible(3, 3))

                      shape.Shape = Shape_Value.Rectangle
                      Assert.True(shape.Region.IsVisible(0, 0) AndAlso shape.Region.IsVisible(99, 119))
                      ' Resizing rebuilds the region to the new size instead of keeping the 100 by
                      ' 120 cut.
                      shape.Size = New Size(200, 50)
                      Assert.Equal(New RectangleF(0, 0, 200, 50), shape.Region.GetBounds(g))
                  End Using
                  shape.Dispose()
              End Sub)
    End Sub

    <Fact>
    Sub ShapesShadeAlongTheirGradientMode()
        RunUI(Sub()
                  Dim shape As New SHAPES With {.Size = New Size(100, 120), .Shape = Shape_Value.Rectangle, .Style = Style_Value.Gradient,
                                                .Gradient_Color_1 = Color.Gold, .Gradient_Color_2 = Color.OrangeRed}
                  ' Vertical mode shades from top to bottom only, so samples near the top and
                  ' bottom differ while left and right samples on one row match; horizontal mode
                  ' swaps which pair differs.
                  shape.Gradient_Mode = LinearGradientMode.Vertical
                  Dim shot As Bitmap = Painted(shape)
                  Assert.NotEqual(shot.GetPixel(50, 2), shot.GetPixel(50, 117))
                  Assert.Equal(shot.GetPixel(2, 60), shot.GetPixel(97, 60))

                  shape.Gradient_Mode = LinearGradientMode.Horizontal
                  shot = Painted(shape)
                  Assert.NotEqual(shot.GetPixel(2, 60), shot.GetPixel(97, 60))
                  Assert.Equal(shot.GetPixel(50, 2), shot.GetPixel(50, 117))
                  shape.Dispose()
              End Sub)
    End Sub

    <Fact>
    Sub ImagepositionFitsAndCentresTallAndWideImages()
        RunUI(Sub()
                  Dim panel As New Panel
                  Dim picture As New PictureBox
                  panel.Controls.Add(picture)
                  ' Panel size, image size, then the picture's bounds: fitted by height, by width,
                  ' and each clamped by the other side.
                  For Each fit In {({400, 200, 300, 600, 150, 0, 100, 200}), ({400, 200, 800, 200, 0, 50, 400, 100}),
                                   ({100, 200, 300, 400, 0, 34, 100, 133}), ({400, 200, 400, 300, 66, 0, 267, 200})}
                      ' In the third row, a 300 by 400 image fitted to height 200 would be 150
                      ' wide, over 100, so width wins: height 400*100/300 = 133.3, drawn as 133,
                      ' and the 67 spare pixels give a top of 34. The fourth row clamps the other
                      ' way to 267 wide, with a left of 66.
                      panel.Size = New Size(fit(0), fit(1))
                      picture.Image = New Bitmap(fit(2), fit(3))
                      Call New Imageposition().SetPosition(panel, picture)
                      Assert.Equal(New Rectangle(fit(4), fit(5), fit(6), fit(7)), picture.Bounds)
                      Assert.Equal(PictureBoxSizeMode.StretchImage, picture.SizeMode)
                  Next
                  panel.Dispose()
              End Sub)
    End Sub

    <Fact>
    Sub ButtonsLookDifferentWhenHoveredAndPressed()
        RunUI(Sub()
                  Dim host As New Form
                  Dim plain As New MyButton With {.Text = "OK"}
                  Dim gradient As New GradiantButton With {.ButtonText = "OK"}
                  host.Controls.AddRange({plain, gradient})
                  host.Show()
                  ' The host is shown first so both buttons paint; hover and pressed must each
                  ' differ from the states before them, and after release and leave the button
                  ' must match its first shot.
                  For Each button As Control In {plain, gradient}
                      Dim normal As Bitmap = Painted(button)
                      Raise(button, "OnMouseEnter", EventArgs.Empty)
                      Dim hover As Bitmap = Painted(button)
                      Assert.False(Same(normal, hover), button.GetType().Name & " hover")
                      Raise(button, "OnMouseDown")
                      Dim pressed As Bitmap = Painted(button)
                      Assert.False(Same(normal, pressed) OrElse Same(hover, pressed), button.GetType().Name & " pressed")
                      Raise(button, "OnMouseUp")
                      Raise(button, "OnMouseLeave", EventArgs.Empty)
                      Assert.True(Same(normal, Painted(button)), button.GetType().Name & " normal again")
                  Next
                  host.Close()
              End Sub)
    End Sub

    <Fact>
    Sub HeaderTakesItsBackgroundFromBackImage()
        RunUI(Sub()
                  Dim header As New HeaderControl
                  Dim art As New Bitmap(13, 46)
                  header.BackImage.Image = art
                  ' After one paint, BackgroundImage is the very picture set in BackImage, not a
                  ' copy.
                  Painted(header)
                  Assert.Same(art, header.BackgroundImage)
                  header.Dispose()
              End Sub)
    End Sub

    <Fact>
    Sub MessageDialogClosesOnItsButton()
        RunUI(Sub()
                  Dim dialog As New FrmMensaje
                  Dim labels As String() = Nothing
                  ' ShowDialog blocks in its modal loop, so Drive answers from inside it: the
                  ' labels are read while the dialog is up, and its button must close the dialog
                  ' for ShowDialog to return.
                  Drive(Sub() dialog.ShowDialog(),
                        Sub(f)
                            labels = {dialog.LblHeader.Text, dialog.LblTitle.Text, dialog.LblText.Text, dialog.CmdCommand.ButtonText}
                            Raise(dialog.CmdCommand, "OnClick", EventArgs.Empty)
                        End Sub)
                  Assert.Equal({"[Header]", "[Title]", "[Text]", "了解"}, labels)
                  Assert.False(dialog.Visible)
              End Sub)
    End Sub
End Class

''' <summary>
''' Lays out a skinned frame around the form that hosts this control and runs its four caption
''' buttons. SetFramePos places eight edge image boxes, the header and the button boxes from the
''' client size on load and on every paint, while SethWndRgn cuts the host form to a rounded shape
''' with GDI regions and starts TimerTheme. Each button box takes its pictures from other picture
''' boxes: a press stops TimerTheme and shows a pressed picture, each tick swaps normal and hover
''' pictures by asking which window lies under the cursor, and mouse-up closes, maximizes, restores
''' or minimizes the host form. Maximize and restore share one spot and one set of saved bounds
''' guarded by SetMaxRes, and setting MaxButton or MinButton to False keeps that button's picture
''' fixed and makes it ignore clicks.
''' </summary>
Public Class Theme
    ''' <summary>
    ''' Win32 region and window calls; handles are passed as 32-bit Integers throughout, matching
    ''' HostForm.Handle.ToInt32() and the control handles compared in TimerTheme_Tick.
    ''' </summary>
    Private Declare Function CreateRectRgn Lib "gdi32" (
            ByVal X1 As Integer,
            ByVal Y1 As Integer,
            ByVal X2 As Integer,
            ByVal Y2 As Integer) As Integer

    Private Declare Function CombineRgn Lib "gdi32" (
            ByVal hDestRgn As Integer,
            ByVal hSrcRgn1 As Integer,
            ByVal hSrcRgn2 As Integer,
            ByVal nCombineMode As Integer) As Integer

    Private Declare Function SetWindowRgn Lib "user32" (
            ByVal hWnd As Integer,
            ByVal hRgn As Integer,
            ByVal bRedraw As Boolean) As Integer

    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (
                    ByVal hWnd As Integer,
                    ByVal wMsg As Integer,
                    ByVal wParam As Integer,
                    ByVal lParam As Integer) As Integer
    Private Declare Function ReleaseCapture Lib "user32" () As Integer

    Private Declare Function WindowFromPoint Lib "user32" (
            ByVal xPoint As Integer,
            ByVal yPoint As Integer) As Integer
    Private Declare Function GetCursorPos Lib "user32" (ByRef lpPoint As POINTAPI) As Integer

    Private Declare Function SetWindowPos Lib "user32" (
            ByVal hWnd As Integer,
            ByVal hWndInsertAfter As Integer,
            ByVal x As Integer, ByRef y As Object,
            ByVal cx As Integer,
            ByVal cy As Integer,
            ByVal wFlags As Integer) As Integer
    Private Declare Function DeleteObject Lib "gdi32" (ByVal hObject As Integer) As Integer

    Event MaxButtonChange()
    Event MinButtonChange()

    ''' <summary>
    ''' Same layout as the Win32 POINT, two 32-bit screen coordinates, so GetCursorPos can fill it
    ''' through the ByRef argument.
    ''' </summary>
    Private Structure POINTAPI
        Dim x As Integer
        Dim y As Integer
    End Structure

    ''' <summary>
    ''' Backing fields for MaxButton and MinButton; while one is False, the mouse handlers and the
    ''' timer leave that button's picture alone.
    ''' </summary>
    Private m_MaxButton As Boolean = True
    Private m_MinButton As Boolean = True
    ''' <summary>
    ''' Host form bounds saved by the maximize click and put back by the restore click; they only
    ''' hold meaning while SetMaxRes is True.
    ''' </summary>
    Dim hWidth As Integer
    Dim hTop As Integer
    Dim hLeft As Integer
    Dim hHeight As Integer
    ''' <summary>
    ''' True from a maximize click until the next restore click, so a second maximize click cannot
    ''' overwrite the saved bounds with the full-screen ones.
    ''' </summary>
    Dim SetMaxRes As Boolean

    ''' <summary>
    ''' Running the layout on every paint keeps the frame and the title text in step with resizes
    ''' and with changes to Text.
    ''' </summary>
    Private Sub Theme_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        SetFramePos()
    End Sub
    Private Sub Theme_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetFramePos()
    End Sub

    ''' <summary>
    ''' Places each piece from the client size: corners at fixed spots, strips stretched between
    ''' them, and the button boxes at fixed offsets from the right edge. For a client 300 wide,
    ''' ImageBox5 becomes 270 wide and PictureBox0 lands at x 259.
    ''' </summary>
    Private Sub SetFramePos()
        Dim lWidth As Integer
        Dim lHeight As Integer

        lWidth = Me.ClientRectangle.Width
        lHeight = Me.ClientRectangle.Height
        ImageBox0.Left = 0
        ImageBox0.Top = 0
        ImageBox1.Left = ImageBox0.Width
        ImageBox1.Top = 0
        ImageBox1.Width = lWidth - ImageBox2.Width
        ' ImageBox1.Width is lWidth minus ImageBox2.Width, so this puts ImageBox2 flush with the
        ' right edge.
        ImageBox2.Left = ImageBox1.Width
        ImageBox2.Top = 0
        ImageBox3.Left = 0
        ImageBox3.Top = ImageBox0.Height
        ' The side strips shrink by fixed amounts to leave room for the corner pieces; at a client
        ' height of 200, ImageBox3 is 137 high and ImageBox7 is 144.
        ImageBox3.Height = lHeight - 63
        ImageBox4.Left = 0
        ImageBox4.Top = lHeight - ImageBox4.Height
        ImageBox5.Left = ImageBox4.Width
        ImageBox5.Top = lHeight - ImageBox5.Height
        ImageBox5.Width = lWidth - 31 + 1
        ImageBox6.Left = lWidth - ImageBox6.Width
        ImageBox6.Top = lHeight - ImageBox6.Height
        ImageBox7.Left = lWidth - ImageBox7.Width
        ImageBox7.Top = ImageBox2.Height
        ImageBox7.Height = lHeight - 57 + 1
        HeaderControl.Top = 0
        HeaderControl.Left = ImageBox1.Left
        ' The header stops 10 pixels short of ImageBox1's width, and its label copies this
        ' control's Text on each layout pass.
        HeaderControl.Width = ImageBox1.Width - 10
        HeaderControl.HeadLabel.Width = HeaderControl.Width
        HeaderControl.HeadLabel.Text = Me.Text
        PictureBox0.Left = lWidth - 41
        PictureBox0.Top = 8
        ' PictureBox1 and PictureBox2 share one spot; the maximize and restore clicks toggle which
        ' of them is visible.
        PictureBox1.Left = lWidth - 70
        PictureBox1.Top = 10
        PictureBox2.Left = lWidth - 70
        PictureBox2.Top = 10
        PictureBox3.Left = lWidth - 95
        PictureBox3.Top = 10
    End Sub
    ''' <summary>
    ''' Every row is computed from HostForm.Width and Height when this runs, so the shape only fits
    ''' the size the form had at that moment; a later resize keeps the old region until this is
    ''' called again.
    ''' </summary>
    Sub SethWndRgn(ByRef HostForm As Form)
        Dim Win2Width As Integer
        Dim Win2Height As Integer
        Dim hRgn As Integer
        Dim tRgn As Integer
        Dim Y As Integer

        Win2Width = HostForm.Width
        Win2Height = HostForm.Height

        ' Builds the form's shape one pixel row at a time, with the size taken from the form.
        ' CreateRectRgn leaves out the right and bottom edges, so each
        ' rect is one row high. At width 339, row 0 spans x 239 to 329. Rows 0 to 12 cover only
        ' the right-hand part, and the left end steps outward row by row.
        hRgn = CreateRectRgn(Win2Width - 100, 0, Win2Width - 9, 1)

        ' Mode 2 is RGN_OR, so each row rect is merged into hRgn, after which the temporary rect
        ' is freed.
        tRgn = CreateRectRgn(Win2Width - 104, 1, Win2Width - 6, 2)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(Win2Width - 106, 2, Win2Width - 4, 3)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(Win2Width - 108, 3, Win2Width - 3, 4)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(Win2Width - 109, 4, Win2Width - 2, 5)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(Win2Width - 110, 5, Win2Width - 2, 6)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(Win2Width - 111, 6, Win2Width - 1, 7)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(Win2Width - 112, 7, Win2Width - 1, 8)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(Win2Width - 114, 8, Win2Width - 0, 9)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(Win2Width - 116, 9, Win2Width - 0, 10)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(Win2Width - 118, 10, Win2Width - 0, 11)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(Win2Width - 121, 11, Win2Width - 0, 12)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(Win2Width - 125, 12, Win2Width - 0, 13)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        ' From row 13 the shape spans from the left side; left ends of 7, 5, 3, 2 and 1 round the
        ' top-left corner while the right end stays at the full width.
        tRgn = CreateRectRgn(7, 13, Win2Width - 0, 14)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(5, 14, Win2Width - 0, 15)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(3, 15, Win2Width - 0, 16)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(2, 16, Win2Width - 0, 17)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(1, 17, Win2Width - 0, 18)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        ' Row 18's rect is freed at the start of the first loop pass, and each pass frees the
        ' previous row's rect; below a height of 37 the loop does not run and the DeleteObject
        ' after it frees row 18's rect instead.
        tRgn = CreateRectRgn(1, 18, Win2Width, 19)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        ' Full-width rows fill the middle; for a height of 200 this covers rows 19 to 182, and row
        ' 183 begins the rounded bottom.
        For Y = 19 To Win2Height - 18
            DeleteObject(tRgn)
            tRgn = CreateRectRgn(0, Y, Win2Width - 0, Y + 1)
            CombineRgn(hRgn, hRgn, tRgn, 2)
        Next Y
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(1, Win2Height - 17, Win2Width - 0, Win2Height - 16)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(2, Win2Height - 16, Win2Width - 0, Win2Height - 15)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(3, Win2Height - 15, Win2Width - 0, Win2Height - 14)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(4, Win2Height - 14, Win2Width - 0, Win2Height - 13)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(5, Win2Height - 13, Win2Width - 0, Win2Height - 12)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(6, Win2Height - 12, Win2Width - 0, Win2Height - 11)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(7, Win2Height - 11, Win2Width - 0, Win2Height - 10)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(7, Win2Height - 10, Win2Width - 0, Win2Height - 9)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(7, Win2Height - 9, Win2Width - 0, Win2Height - 8)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        ' The right end now steps in too, from Win2Width minus 1 to minus 9 on the last row,
        ' rounding the bottom-right corner while the left end steps from 7 to 12.
        tRgn = CreateRectRgn(7, Win2Height - 8, Win2Width - 1, Win2Height - 7)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(7, Win2Height - 7, Win2Width - 1, Win2Height - 6)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(7, Win2Height - 6, Win2Width - 2, Win2Height - 5)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(8, Win2Height - 5, Win2Width - 2, Win2Height - 4)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(9, Win2Height - 4, Win2Width - 3, Win2Height - 3)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(10, Win2Height - 3, Win2Width - 4, Win2Height - 2)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(11, Win2Height - 2, Win2Width - 6, Win2Height - 1)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(12, Win2Height - 1, Win2Width - 9, Win2Height - 0)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        tRgn = CreateRectRgn(0, Win2Height - 0, Win2Width, Win2Height)
        CombineRgn(hRgn, hRgn, tRgn, 2)
        DeleteObject(tRgn)

        ' Once SetWindowRgn succeeds the window owns the region, so only a refused one is freed.
        Dim applied As Integer = SetWindowRgn(HostForm.Handle.ToInt32(), hRgn, True)

        ' Starts the hover polling in TimerTheme_Tick whether or not the region was accepted.
        TimerTheme.Enabled = True

        If applied = 0 Then DeleteObject(hRgn)
    End Sub
    ''' <summary>
    ''' Setting it gives PictureBox1 the picture held by PictureBox54 when False or by PictureBox51
    ''' when True, and raises MaxButtonChange on every set, even when the value is unchanged.
    ''' </summary>
    Public Property MaxButton() As Boolean
        Get
            Return m_MaxButton
        End Get
        Set(ByVal NewvalueMaxButton As Boolean)
            m_MaxButton = NewvalueMaxButton
            If Not m_MaxButton Then
                PictureBox1.Image = PictureBox54.Image
            Else
                PictureBox1.Image = PictureBox51.Image
            End If
            RaiseEvent MaxButtonChange()
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as MaxButton for PictureBox3, using PictureBox74 and PictureBox71 and raising
    ''' MinButtonChange.
    ''' </summary>
    Public Property MinButton() As Boolean
        Get
            Return m_MinButton
        End Get
        Set(ByVal NewvalueMinButton As Boolean)
            m_MinButton = NewvalueMinButton
            If Not m_MinButton Then
                PictureBox3.Image = PictureBox74.Image
            Else
                PictureBox3.Image = PictureBox71.Image
            End If
            RaiseEvent MinButtonChange()
        End Set
    End Property

    ''' <summary>
    ''' Stopping TimerTheme keeps the next tick from replacing the pressed picture before the mouse
    ''' is released.
    ''' </summary>
    Private Sub PictureBox0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox0.MouseDown
        TimerTheme.Enabled = False
        PictureBox0.Image = PictureBox42.Image
    End Sub
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' While MaxButton is False the press is ignored, so the picture set by the property stays
        ' and the timer keeps running.
        If m_MaxButton = False Then
        Else
            TimerTheme.Enabled = False
            PictureBox1.Image = PictureBox52.Image
        End If
    End Sub

    Private Sub PictureBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseDown
        TimerTheme.Enabled = False
        PictureBox2.Image = PictureBox62.Image
    End Sub

    Private Sub PictureBox3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseDown
        If m_MinButton = False Then
        Else
            TimerTheme.Enabled = False
            PictureBox3.Image = PictureBox72.Image
        End If
    End Sub
    ''' <summary>
    ''' Closing goes through FindForm, so it closes whichever form contains this control.
    ''' </summary>
    Private Sub PictureBox0_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox0.MouseUp
        TimerTheme.Enabled = True
        Call Timeout(0.1)
        Me.FindForm.Close()
    End Sub
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        Dim HostForm As Form
        If m_MaxButton = False Then
        Else
            TimerTheme.Enabled = True
            Call Timeout(0.1)
            HostForm = Me.FindForm
            ' Bounds are saved only on the first maximize; once SetMaxRes is set, further clicks
            ' do nothing, so the saved bounds still describe the window to restore.
            If SetMaxRes Then
            Else
                SetMaxRes = True
                hTop = HostForm.Top
                hLeft = HostForm.Left
                hWidth = HostForm.Width
                hHeight = HostForm.Height
                PictureBox1.Visible = False
                PictureBox2.Visible = True
                ' Uses Bounds rather than WorkingArea, so the form covers the whole primary
                ' screen, taskbar area included.
                HostForm.SetBounds(0, 0, Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
            End If
            HostForm = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Puts back the bounds saved by the maximize click and swaps the boxes back; with no prior
    ''' maximize SetMaxRes is False and nothing moves.
    ''' </summary>
    Private Sub PictureBox2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseUp
        Dim HostForm As Form
        TimerTheme.Enabled = True
        Call Timeout(0.1)
        HostForm = Me.FindForm
        If Not SetMaxRes Then
        Else
            SetMaxRes = False
            PictureBox1.Visible = True
            PictureBox2.Visible = False
            HostForm.SetBounds(hLeft, hTop, hWidth, hHeight)
        End If
        HostForm = Nothing
    End Sub

    Private Sub PictureBox3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseUp
        If m_MinButton = False Then
        Else
            TimerTheme.Enabled = True
            Call Timeout(0.1)
            ' Minimizing goes through WindowState rather than bounds, so the saved restore bounds
            ' and SetMaxRes are untouched.
            Me.FindForm.WindowState = FormWindowState.Minimized
        End If
    End Sub

    ''' <summary>
    ''' Its only effect is to switch TimerTheme off, halting the hover polling.
    ''' </summary>
    Sub Timeout(ByRef Interval As Single)
        TimerTheme.Enabled = False
    End Sub

    ''' <summary>
    ''' Reads the cursor's screen position and asks WindowFromPoint which window lies under it; a
    ''' box counts as hovered only when that window is the box's own handle, so another window on
    ''' top of it reads as not hovered. Each box then shows its hover picture or its normal one.
    ''' </summary>
    Private Sub TimerTheme_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerTheme.Tick
        Dim POINT As POINTAPI
        GetCursorPos(POINT)
        If WindowFromPoint(POINT.x, POINT.y) = PictureBox0.Handle.ToInt32 Then
            PictureBox0.Image = PictureBox43.Image
        Else
            PictureBox0.Image = PictureBox41.Image
        End If

        ' Skipped while MaxButton is False so the picture set by the property is not overwritten;
        ' PictureBox3 is skipped the same way for MinButton.
        If m_MaxButton = False Then
        Else
            If WindowFromPoint(POINT.x, POINT.y) = PictureBox1.Handle.ToInt32 Then
                PictureBox1.Image = PictureBox53.Image
            Else
                PictureBox1.Image = PictureBox51.Image
            End If
        End If

        ' PictureBox2 is polled even while hidden; WindowFromPoint does not return hidden windows,
        ' so a hidden box just gets its normal picture.
        If WindowFromPoint(POINT.x, POINT.y) = PictureBox2.Handle.ToInt32 Then
            PictureBox2.Image = PictureBox63.Image
        Else
            PictureBox2.Image = PictureBox61.Image
        End If

        If m_MinButton = False Then
        Else
            If WindowFromPoint(POINT.x, POINT.y) = PictureBox3.Handle.ToInt32 Then
                PictureBox3.Image = PictureBox73.Image
            Else
                PictureBox3.Image = PictureBox71.Image
            End If
        End If
    End Sub

End Class

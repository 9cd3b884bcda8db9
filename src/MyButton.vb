' Draws a Button entirely by hand. It picks a gradient background, a border color and a text color
' from the last mouse event it saw. Each mouse override records the previous and new state, then
' calls Refresh so OnPaint runs at once. OnPaint measures the text, places text and image by their
' alignment properties, and paints one of four looks. The color and font properties only store a
' value and Invalidate, so their effect appears on the next paint, and MouseUp uses the previous
' state to tell a just-finished click from other cases.
Imports System.Drawing.Drawing2D
Public Class MyButton
    Inherits Button

    ''' <summary>
    ''' Each value is named after the mouse event that set it; OnPaint picks a look from it, and
    ''' MouseUp means the normal look unless it directly follows MouseDown.
    ''' </summary>
    Private Enum MouseState As Integer
        MouseHover
        MouseDown
        MouseLeave
        MouseUp
    End Enum
    'Variable To Hold the Mouse State.
    Private _MouseState As MouseState = MouseState.MouseUp 'Default is Normal.
    ''' <summary>
    ''' State before the latest mouse event; OnPaint reads it only in the MouseUp case, to decide
    ''' whether a click just ended.
    ''' </summary>
    Private _OldMouseState As MouseState = MouseState.MouseUp
    ''' <summary>
    ''' The normal-state gradient runs from color 1 at the top edge to color 2 at the bottom; the
    ''' Hover and Click pairs below work the same way.
    ''' </summary>
    Private _FillColor1 As Color = Color.FromName("Control") 'Default Color.
    Private _FillColor2 As Color = Color.FromName("Control") 'Default Color.
    Private _HoverColor1 As Color = Color.SkyBlue 'Default Color.
    Private _HoverColor2 As Color = Color.Azure 'Default Color.
    Private _ClickColor1 As Color = Color.Azure 'Default Color.
    Private _ClickColor2 As Color = Color.SkyBlue 'Default Color.
    ''' <summary>
    ''' Border color 1 frames the normal look, and color 2 frames the hover and pressed looks.
    ''' </summary>
    Private _BorderColor1 As Color = Color.Black 'Default Color.
    Private _BorderColor2 As Color = Color.Blue 'Default Color.
    ''' <summary>
    ''' Text color for the hover and pressed looks; the normal look uses ForeColor instead.
    ''' </summary>
    Private _FontHoverColor As Color = Color.Black
    ''' <summary>
    ''' Backing field for the overridden Font property, which OnPaint uses both to measure and to
    ''' draw the text.
    ''' </summary>
    Private _Font As New Font("Verdana", 9)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Special Button Background Color.
    'Button Maximum Normal State Color.
    Public Property NormalColor1() As Color
        Get
            'Must Return the Same Variable That is Set.
            'Don't Make Chaos...
            Return _FillColor1
        End Get
        Set(c As Color)
            'Can be Set to New Created Color or Existing One...
            _FillColor1 = c
            ' Invalidate only queues a repaint, so several property changes made together end in a
            ' single OnPaint.
            Me.Invalidate()
        End Set
    End Property
    Public Property NormalColor2() As Color
        Get
            Return _FillColor2
        End Get
        Set(c As Color)
            _FillColor2 = c
            Me.Invalidate()
        End Set
    End Property

    'Button Maximum Hover Color.
    Public Property HoverColor1() As Color
        Get
            Return _HoverColor1
        End Get
        Set(c As Color)
            _HoverColor1 = c
            Me.Invalidate()
        End Set
    End Property
    Public Property HoverColor2() As Color
        Get
            Return _HoverColor2
        End Get
        Set(c As Color)
            _HoverColor2 = c
            Me.Invalidate()
        End Set
    End Property

    'Button Maximum Click Color.
    Public Property DownColor1() As Color
        Get
            Return _ClickColor1
        End Get
        Set(c As Color)
            _ClickColor1 = c
            Me.Invalidate()
        End Set
    End Property
    Public Property DownColor2() As Color
        Get
            Return _ClickColor2
        End Get
        Set(c As Color)
            _ClickColor2 = c
            Me.Invalidate()
        End Set
    End Property

    'Button Maximum Border Color.
    Public Property BorderColor() As Color
        Get
            Return _BorderColor1
        End Get
        Set(c As Color)
            _BorderColor1 = c
            Me.Invalidate()
        End Set
    End Property
    'Button Maximum Border Focus Color.
    Public Property BorderFocusColor() As Color
        Get
            Return _BorderColor2
        End Get
        Set(c As Color)
            _BorderColor2 = c
            Me.Invalidate()
        End Set
    End Property
    Public Property FontHoverColor As Color
        Get
            Return _FontHoverColor
        End Get
        Set(c As Color)
            _FontHoverColor = c
            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Overrides the base Font with its own field; setting it stores the font and repaints, and
    ''' does nothing else.
    ''' </summary>
    Public Overrides Property Font As Font
        Get
            Return _Font
        End Get
        Set(c As Font)
            _Font = c
            Me.Invalidate()
        End Set
    End Property


    ''' <summary>
    ''' Rebuilds every brush from the current size and colors on each paint, computes the text and
    ''' image positions, then draws background, border, image and text in that order, so later items
    ''' sit on top.
    ''' </summary>
    Protected Overrides Sub OnPaint(pevent As PaintEventArgs)
        Dim TextRectangle As New SizeF
        'Text Layout Point
        Dim X1 As New Integer, Y1 As New Integer
        'Image Layout Point
        Dim X2 As New Integer, Y2 As New Integer

        'Text Format.
        Dim TextFormat As Drawing.StringFormat
        TextFormat = New StringFormat(StringFormatFlags.NoWrap)
        'Button Gradient Brushes.
        'Background Color.

        'Get The Gradient Colors First.
        Dim MouseHover1 As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(0, Me.Height), _HoverColor1, _HoverColor2)
        ' This and the other brushes run vertically from y 0 to y Height, putting color 1 at the
        ' top and color 2 at the bottom; the two font brushes repeat one color and so paint a flat
        ' color.
        Dim MouseLeave1 As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(0, Me.Height), _FillColor1, _FillColor2)
        'Font Color.
        Dim MouseLeaveFont As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(0, Me.Height), Me.ForeColor, Me.ForeColor)
        'Font Hover Color.
        Dim MouseHoverFont As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(0, Me.Height), _FontHoverColor, _FontHoverColor)
        'Background Down Color.
        Dim MouseDown1 As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(0, Me.Height), _ClickColor1, _ClickColor2)

        ' With Show, an ampersand is drawn as an underline under the next character rather than as
        ' a character, which is why the measurement below drops it; only the first one is removed,
        ' so in "Save && Exit" the remaining ampersand is measured as a real character, matching
        ' what is drawn.
        TextFormat.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.Show
        '------------------------------------------------------------------
        If Me.Text.IndexOf("&") = -1 Then
            'No Special Character Found for Mnemonics.
            'Now Measure the Displayed Text Size.
            TextRectangle = pevent.Graphics.MeasureString(Me.Text, Font)
        Else
            'Mnemonics Character is Found.
            'We Need to Find Text Size Without Mnemonics Because it Changes the Text Size Measure.
            Dim TextNoMnemonics As String = Me.Text.Remove(Me.Text.IndexOf("&"), 1)
            'Now Measure the Displayed Text Size.
            TextRectangle = pevent.Graphics.MeasureString(TextNoMnemonics, Font)
        End If


        '----------------------------------------------------------------
        Select Case Me.TextAlign
            'So if my button is 40px high and my text 20px, then the point (Y1) would be 10.
            Case ContentAlignment.BottomCenter
                ' Centering is half the width minus half the text width; Convert.ToInt32 rounds
                ' halves to even, so for Width 101 and text width 40 this gives 50 - 20 = 30.
                ' Bottom rows keep a 2 pixel gap above the lower edge, and left and top ones a 1
                ' pixel inset.
                X1 = Convert.ToInt32(Me.Width / 2) - Convert.ToInt32(TextRectangle.Width / 2)
                Y1 = Me.Height - Convert.ToInt32(TextRectangle.Height) - 2
            Case ContentAlignment.BottomLeft
                X1 = 1
                Y1 = Me.Height - Convert.ToInt32(TextRectangle.Height) - 2
            Case ContentAlignment.BottomRight
                ' Right alignment puts the text flush with the right edge with no inset; for Width
                ' 100 and text width 42.6, the width rounds to 43 and X1 is 57.
                X1 = Me.Width - Convert.ToInt32(TextRectangle.Width)
                Y1 = Me.Height - Convert.ToInt32(TextRectangle.Height) - 2
            Case ContentAlignment.MiddleCenter
                X1 = Convert.ToInt32(Me.Width / 2) - Convert.ToInt32(TextRectangle.Width / 2)
                Y1 = Convert.ToInt32(Me.Height / 2) - Convert.ToInt32(TextRectangle.Height / 2)
            Case ContentAlignment.MiddleLeft
                X1 = 1
                Y1 = Convert.ToInt32(Me.Height / 2) - Convert.ToInt32(TextRectangle.Height / 2)
            Case ContentAlignment.MiddleRight
                X1 = Me.Width - Convert.ToInt32(TextRectangle.Width)
                Y1 = Convert.ToInt32(Me.Height / 2) - Convert.ToInt32(TextRectangle.Height / 2)
            Case ContentAlignment.TopCenter
                X1 = Convert.ToInt32(Me.Width / 2) - Convert.ToInt32(TextRectangle.Width / 2)
                Y1 = 1
            Case ContentAlignment.TopLeft
                X1 = 1
                Y1 = 1
            Case ContentAlignment.TopRight
                X1 = Me.Width - Convert.ToInt32(TextRectangle.Width)
                Y1 = 1
        End Select

        'Image Aligning Code...
        '*********************************************************
        If Not Image Is Nothing Then
            ' Uses the same placement as the text, but with a 5 pixel margin on every side that is
            ' not centred; for a 16 by 16 image in a 100 by 40 button, BottomRight gives X2 = 79
            ' and Y2 = 19.
            Select Case ImageAlign
                Case ContentAlignment.BottomCenter
                    X2 = Convert.ToInt32(Me.Width / 2) - Convert.ToInt32(Image.Width / 2)
                    Y2 = Me.Height - Image.Height - 5
                Case ContentAlignment.BottomLeft
                    X2 = 5
                    Y2 = Me.Height - Image.Height - 5
                Case ContentAlignment.BottomRight
                    X2 = Me.Width - Image.Width - 5
                    Y2 = Me.Height - Image.Height - 5
                Case ContentAlignment.MiddleCenter
                    X2 = Convert.ToInt32(Me.Width / 2) - Convert.ToInt32(Image.Width / 2)
                    Y2 = Convert.ToInt32(Me.Height / 2) - Convert.ToInt32(Image.Height / 2)
                Case ContentAlignment.MiddleLeft
                    X2 = 5
                    Y2 = Convert.ToInt32(Me.Height / 2) - Convert.ToInt32(Image.Height / 2)
                Case ContentAlignment.MiddleRight
                    X2 = Me.Width - Image.Width - 5
                    Y2 = Convert.ToInt32(Me.Height / 2) - Convert.ToInt32(Image.Height / 2)
                Case ContentAlignment.TopCenter
                    X2 = Convert.ToInt32(Me.Width / 2) - Convert.ToInt32(Image.Width / 2)
                    Y2 = 5
                Case ContentAlignment.TopLeft
                    X2 = 5
                    Y2 = 5
                Case ContentAlignment.TopRight
                    X2 = Me.Width - Image.Width - 5
                    Y2 = 5
            End Select
        End If
        '*********************************************************

        'Switching Between Mouse States.

        Select Case _MouseState

            ' The pressed look uses the click gradient and the focus border, with the image and
            ' text shifted 2 pixels right and down so the face appears pushed in; the text takes
            ' the hover font color.
            Case MouseState.MouseDown
                pevent.Graphics.FillRectangle(MouseDown1, ClientRectangle)
                ControlPaint.DrawBorder(pevent.Graphics, ClientRectangle,
                                        _BorderColor2, ButtonBorderStyle.Solid)

                If Not Image Is Nothing Then
                    pevent.Graphics.DrawImage(Image, New Point(X2 + 2, Y2 + 2))
                End If

                pevent.Graphics.DrawString(Me.Text, Font, MouseHoverFont, X1 + 2, Y1 + 2, TextFormat)


            ' The hover look uses the hover gradient, the focus border and the hover font color at
            ' the computed positions.
            Case MouseState.MouseHover
                pevent.Graphics.FillRectangle(MouseHover1, ClientRectangle)
                ControlPaint.DrawBorder(pevent.Graphics, ClientRectangle,
                                        _BorderColor2, ButtonBorderStyle.Solid)

                If Not Image Is Nothing Then
                    pevent.Graphics.DrawImage(Image, New Point(X2, Y2))
                End If

                pevent.Graphics.DrawString(Me.Text, Font, MouseHoverFont, X1, Y1, TextFormat)

            ' The normal look uses the normal gradient, the normal border and ForeColor text.
            Case MouseState.MouseLeave
                pevent.Graphics.FillRectangle(MouseLeave1, ClientRectangle)
                ControlPaint.DrawBorder(pevent.Graphics, ClientRectangle,
                                        _BorderColor1, ButtonBorderStyle.Solid)

                If Not Image Is Nothing Then
                    pevent.Graphics.DrawImage(Image, New Point(X2, Y2))
                End If

                pevent.Graphics.DrawString(Me.Text, Font, MouseLeaveFont, X1, Y1, TextFormat)

            Case MouseState.MouseUp
                ' A MouseUp that directly follows MouseDown, with no MouseLeave between them,
                ' keeps the hover look; a MouseUp from any other earlier state shows the normal
                ' look.
                If _OldMouseState = MouseState.MouseDown Then
                    pevent.Graphics.FillRectangle(MouseHover1, ClientRectangle)
                    ControlPaint.DrawBorder(pevent.Graphics, ClientRectangle,
                                            _BorderColor2, ButtonBorderStyle.Solid)

                    If Not Image Is Nothing Then
                        pevent.Graphics.DrawImage(Image, New Point(X2, Y2))
                    End If

                    pevent.Graphics.DrawString(Me.Text, Font, MouseHoverFont, X1, Y1, TextFormat)

                Else
                    pevent.Graphics.FillRectangle(MouseLeave1, ClientRectangle)
                    ControlPaint.DrawBorder(pevent.Graphics, ClientRectangle,
                                            _BorderColor1, ButtonBorderStyle.Solid)

                    If Not Image Is Nothing Then
                        pevent.Graphics.DrawImage(Image, New Point(X2, Y2))
                    End If

                    pevent.Graphics.DrawString(Me.Text, Font, MouseLeaveFont, X1, Y1, TextFormat)

                End If
        End Select

        ' All five brushes and the string format are created on every paint whichever look is
        ' chosen, so each is released here.
        MouseHover1.Dispose()
        MouseLeave1.Dispose()
        MouseLeaveFont.Dispose()
        MouseHoverFont.Dispose()
        MouseDown1.Dispose()
        TextFormat.Dispose()
    End Sub

    ''' <summary>
    ''' Each mouse override follows the same order: save the current state as the old one, set the
    ''' new one, then call Refresh, which repaints synchronously before the base handler raises the
    ''' public event.
    ''' </summary>
    Protected Overrides Sub OnMouseEnter(e As EventArgs)
        _OldMouseState = _MouseState
        _MouseState = MouseState.MouseHover
        Me.Refresh()
        MyBase.OnMouseEnter(New EventArgs())
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        _OldMouseState = _MouseState
        _MouseState = MouseState.MouseLeave
        Me.Refresh()
        MyBase.OnMouseLeave(New EventArgs())
    End Sub

    Protected Overrides Sub OnMouseDown(e As System.Windows.Forms.MouseEventArgs)
        _OldMouseState = _MouseState
        _MouseState = MouseState.MouseDown
        Me.Refresh()
        MyBase.OnMouseDown(e)
    End Sub

    ''' <summary>
    ''' Setting MouseUp after saving MouseDown as the old state is what makes OnPaint keep the hover
    ''' look after a click.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(e As System.Windows.Forms.MouseEventArgs)
        _OldMouseState = _MouseState
        _MouseState = MouseState.MouseUp
        Me.Refresh()
        MyBase.OnMouseUp(e)

    End Sub
End Class

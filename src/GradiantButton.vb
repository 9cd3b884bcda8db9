''' <summary>
''' A button-like control that draws itself: a vertical gradient fill, a 3D border and centred
''' gradient text. Each property setter stores its value and calls Invalidate, so changes appear on
''' the next paint. The mouse overrides toggle two flags and call Refresh at once. SwapMouse chooses
''' between the normal and hover fill, and DownMouse chooses between the Etched and Bump border.
''' </summary>
Public Class GradiantButton
    Inherits System.Windows.Forms.UserControl

    Private ReadOnly _OutlineColor As Color = Color.White
    Private _FillColor As Color = Color.Gray
    ''' <summary>
    ''' Each colour with the _Gradiant suffix is the bottom end of a vertical gradient, and its
    ''' plain partner is the top end.
    ''' </summary>
    Private _FillColor_Gradiant As Color = Color.SteelBlue    'Gradiant
    Private _FillColorHover As Color = Color.Beige
    Private _FillColorHover_Gradiant As Color = Color.Beige   'Gradiant
    Private _TextColor As Color = Color.Black
    Private _TextColor_Gradiant As Color = Color.Black        'Gradiant
    Private _Text As String = ""

    ''' <summary>
    ''' True while the pointer is over the control, from OnMouseEnter until OnMouseLeave; OnPaint
    ''' then uses the hover fill.
    ''' </summary>
    Private SwapMouse As Boolean = False
    ''' <summary>
    ''' True from any mouse-button press until its release; OnPaint then draws the Bump border
    ''' instead of Etched.
    ''' </summary>
    Private DownMouse As Boolean = False

    Private textFont As New Font("MS UI Gothic", 10)

    Public Property FillColor() As Color
        Get
            Return _FillColor
        End Get
        Set(ByVal value As Color)
            _FillColor = value
            ' Invalidate only queues a repaint, so several property changes in a row cost a single
            ' paint.
            Invalidate()
        End Set
    End Property

    Public Property FillColor_Gradiant() As Color
        Get
            Return _FillColor_Gradiant
        End Get
        Set(ByVal value As Color)
            _FillColor_Gradiant = value
            Invalidate()
        End Set
    End Property

    Public Property FillColorHover() As Color
        Get
            Return _FillColorHover
        End Get
        Set(ByVal value As Color)
            _FillColorHover = value
            Invalidate()
        End Set
    End Property

    Public Property FillColorHover_Gradiant() As Color
        Get
            Return _FillColorHover_Gradiant
        End Get
        Set(ByVal value As Color)
            _FillColorHover_Gradiant = value
            Invalidate()
        End Set
    End Property

    Public Property TextColor() As Color
        Get
            Return _TextColor
        End Get
        Set(ByVal value As Color)
            _TextColor = value
            Invalidate()
        End Set
    End Property

    Public Property TextColor_Gradiant() As Color
        Get
            Return _TextColor_Gradiant
        End Get
        Set(ByVal value As Color)
            _TextColor_Gradiant = value
            Invalidate()
        End Set
    End Property

    Public Property ButtonText() As String
        Get
            Return _Text
        End Get
        Set(ByVal value As String)
            _Text = value
            Invalidate()
        End Set
    End Property

    Public Property ButtonFont() As Font
        Get
            Return textFont
        End Get
        Set(ByVal value As Font)
            textFont = value
            Invalidate()
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        ' for remove flickering
        MyBase.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        MyBase.SetStyle(ControlStyles.DoubleBuffer, True)
        ' ResizeRedraw repaints the whole control on every resize, which the gradients need
        ' because they are built from the current Height.
        MyBase.SetStyle(ControlStyles.ResizeRedraw, True)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim _fillBrush, _hoverFillBrush, _TextBrush As Brush
        Dim _sizef As New SizeF
        ' Each gradient runs from y=0 to y=Height, and all three brushes are rebuilt on every
        ' paint so they always match the current size.
        _hoverFillBrush = New Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(0, Me.Height), FillColorHover, FillColorHover_Gradiant)
        _fillBrush = New Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(0, Me.Height), _FillColor, _FillColor_Gradiant)
        ' The text brush spans the whole control height, so centred text only shows the middle
        ' band of the text gradient.
        _TextBrush = New Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(0, Me.Height), _TextColor, _TextColor_Gradiant)

        If (SwapMouse) Then
            e.Graphics.FillRectangle(_hoverFillBrush, Me.ClientRectangle)
        Else
            e.Graphics.FillRectangle(_fillBrush, Me.ClientRectangle)
        End If

        If (DownMouse) Then
            ControlPaint.DrawBorder3D(e.Graphics, Me.ClientRectangle, Border3DStyle.Bump)
        Else
            ControlPaint.DrawBorder3D(e.Graphics, Me.ClientRectangle, Border3DStyle.Etched)
        End If

        ' Translates the text to the center of the button
        _sizef = e.Graphics.MeasureString(_Text, textFont)
        ' Each half is rounded separately: for Width 100 and a text width of 40, x = 50 - 20 = 30.
        e.Graphics.DrawString(_Text, textFont, _TextBrush, System.Convert.ToInt32(Me.Width / 2) - System.Convert.ToInt32(_sizef.Width / 2), System.Convert.ToInt32(Me.Height / 2) - System.Convert.ToInt32(_sizef.Height / 2))
        ' The brushes are created on each paint, so they are disposed here before OnPaint returns.
        _hoverFillBrush.Dispose()
        _fillBrush.Dispose()
        _TextBrush.Dispose()

    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)
        SwapMouse = False
        ' Refresh repaints immediately rather than queuing a repaint as Invalidate does, so the
        ' hover change shows at once.
        Me.Refresh()
        MyBase.OnMouseLeave(New System.EventArgs())
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As System.EventArgs)
        SwapMouse = True
        Me.Refresh()
        MyBase.OnMouseEnter(New System.EventArgs())
    End Sub
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        DownMouse = True
        Me.Refresh()
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        DownMouse = False
        Me.Refresh()
        MyBase.OnMouseUp(e)
    End Sub
End Class

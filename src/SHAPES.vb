Imports System.Drawing.Drawing2D
Imports System.ComponentModel

#Region "SHAPE BUTTON CLASS"
<ToolboxBitmap(GetType(UserControl)), DefaultProperty("Shape"), DefaultEvent("Click")>
Public Class SHAPES
    Inherits Control

    Private Event Shape_Changed()
    Private Event Style_Changed()

    ''' <summary>
    ''' The region is built once here from the size the control has at construction, and the private
    ''' change events are wired to their handlers so later setter calls reach them.
    ''' </summary>
    Sub New()
        InitializeComponent()

        'DRAWS THE SHAPE AT RUN-TIME

        Select Case Shape
            Case Shape_Value.Hexagon
                Drawhex()

            Case Shape_Value.Rectangle
                DrawRectangle()

            Case Shape_Value.Triangle
                DrawTriangle()

            Case Shape_Value.Round

                Drawround()
        End Select

        'WE ADD HANDLERS
        AddHandler Shape_Changed, AddressOf Me.OnshapeChange
        AddHandler Style_Changed, AddressOf Me.Onstylechange
    End Sub

    Private m_shape As Shape_Value = Shape_Value.Hexagon
    <System.ComponentModel.Category("Appearance"),
    System.ComponentModel.Description("The shape of the control"),
    System.ComponentModel.DefaultValue(1)>
    Public Property Shape() As Shape_Value
        Get
            Return m_shape
        End Get
        Set(ByVal value As Shape_Value)
            m_shape = value
            ' Only this control's own handler listens, and it rebuilds the region and then refills
            ' it.
            RaiseEvent Shape_Changed()
        End Set
    End Property


    Private m_style As Style_Value = Style_Value.Solid
    <System.ComponentModel.Category("Appearance"),
    System.ComponentModel.Description("The fill style"),
    System.ComponentModel.DefaultValue(0)>
    Public Property Style() As Style_Value
        Get
            Return m_style
        End Get
        Set(ByVal value As Style_Value)
            m_style = value
            RaiseEvent Style_Changed()
        End Set
    End Property
#Region "Gradient"
    Private m_gColor1 As Color = Color.White
    <System.ComponentModel.Category("Appearance"),
    System.ComponentModel.Description("Gradient color 1")>
    Public Property Gradient_Color_1() As Color
        Get
            Return m_gColor1
        End Get
        Set(ByVal value As Color)
            m_gColor1 = value
            CheckStyle()
        End Set
    End Property

    '--------------------------------------------------------
    Private m_gcolor2 As Color = Color.Black
    <System.ComponentModel.Category("Appearance"),
    System.ComponentModel.Description("Gradient color 2")>
    Public Property Gradient_Color_2() As Color
        Get
            Return m_gcolor2
        End Get
        Set(value As Color)
            m_gcolor2 = value
            CheckStyle()
        End Set
    End Property
    Private m_gmode As LinearGradientMode
    <System.ComponentModel.Category("Appearance"),
    System.ComponentModel.Description("Gradient mode")>
    Public Property Gradient_Mode() As LinearGradientMode
        Get
            Return m_gmode
        End Get
        Set(value As LinearGradientMode)
            m_gmode = value
            CheckStyle()
        End Set
    End Property
#End Region 'gradient settigs.

#Region "Shape Drawing"
    ''' <summary>
    ''' Sets the Region to gp, then frees gp and the Region it replaces, which nothing uses any more.
    ''' </summary>
    Private Sub SetShapeRegion(ByVal gp As Drawing2D.GraphicsPath)
        ' The old Region is read before the assignment so that it can still be released once the
        ' new one is in place.
        Dim replaced As Region = Region
        Region = New Region(gp)
        If replaced IsNot Nothing Then replaced.Dispose()
        gp.Dispose()
    End Sub
    ''' <summary>
    ''' DRAWS A HEXAGON
    ''' </summary>
    Private Sub Drawhex()
        ' An exception thrown before SetShapeRegion is swallowed, leaving the previous Region in
        ' place.
        Try
            Dim gp As New Drawing2D.GraphicsPath()
            Dim X As Double, Y As Double
            ' Half the width is both the centre x and the horizontal reach, and the slanted sides
            ' take the rest of the height; for Width 100 and Height 120, WidthHeight and Y are 50
            ' and X is 35, giving points (50,0), (100,35), (100,85), (50,120), (0,85), (0,35).
            Dim WidthHeight As Integer = CInt(Width / 2)
            X = ((Height - WidthHeight) / 2)
            Y = (WidthHeight)
            Dim pointArray As Point() = {
                New Point(WidthHeight, 0),
                New Point(CInt((WidthHeight + Y)), CInt(X)),
                New Point(CInt((WidthHeight + Y)), CInt((X + WidthHeight))),
                New Point(WidthHeight, CInt((WidthHeight + X + X))),
                New Point(CInt((WidthHeight - Y)), CInt((X + WidthHeight))),
                New Point(CInt((WidthHeight - Y)), CInt(X))
            }
            gp.AddPolygon(pointArray)
            SetShapeRegion(gp)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' DRAWS A ROUND SHAPE
    ''' </summary>
    Private Sub Drawround()
        Try
            Dim gp As New Drawing2D.GraphicsPath()
            ' The ellipse is inscribed in the full client size.
            Dim rc As New Rectangle(0, 0, Width, Height)
            gp.AddEllipse(rc)

            SetShapeRegion(gp)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' DRAWS TRIANGLE
    ''' </summary>
    Private Sub DrawTriangle()
        Try
            Dim gp As New Drawing2D.GraphicsPath()
            ' The apex sits at the middle of the top edge and the base lies along the bottom edge;
            ' for 80 by 60 the points are (40,0), (80,60), (0,60).
            Dim pointArray As Point() = {
                New Point(CInt((Width / 2)), 0),
                New Point(Width, Height),
                New Point(0, Height)
            }
            gp.AddPolygon(pointArray)
            SetShapeRegion(gp)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' DRAWS A RECTANGLE
    ''' </summary>
    Private Sub DrawRectangle()
        Try
            Dim gp As New Drawing2D.GraphicsPath()
            Dim rc As New Rectangle(0, 0, Width, Height)

            gp.AddRectangle(rc)
            SetShapeRegion(gp)
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Painting"
    ''' <summary>
    ''' PAINTS OUR SHAPES BUTTON
    ''' </summary>
    ''' <param name="e">EVENT</param>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            Select Case Style
                Case Style_Value.Solid
                    Dim sol As New SolidBrush(MyBase.BackColor)
                    ' Filling only Region keeps the paint inside the shape; the Solid style uses
                    ' BackColor.
                    e.Graphics.FillRegion(sol, Region)
                    sol.Dispose()
                Case Style_Value.Gradient
                    ' The brush spans the whole control rectangle, so the gradient keeps the same
                    ' direction and extent whatever shape clips it.
                    Dim grad As New LinearGradientBrush(New Rectangle(0, 0, Width, Height), Me.m_gColor1, Me.m_gcolor2, CType(Me.m_gmode, System.Drawing.Drawing2D.LinearGradientMode))

                    e.Graphics.FillRegion(grad, Region)
                    grad.Dispose()

            End Select
        Catch ex As Exception

        End Try


    End Sub
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Paints the current fill at once without waiting for OnPaint; the result goes straight to the
    ''' screen, and the next OnPaint draws the same fill again for the same Style.
    ''' </summary>
    Private Sub CheckStyle()
        Select Case Style

            Case Style_Value.Solid
                Paintsolid()
            Case Style_Value.Gradient
                Paintgradient()

        End Select
    End Sub
    Private Sub CheckShape()
        Select Case Shape
            Case Shape_Value.Hexagon
                Drawhex()
            Case Shape_Value.Rectangle
                DrawRectangle()
            Case Shape_Value.Triangle
                DrawTriangle()
            Case Shape_Value.Round
                Drawround()
        End Select
    End Sub

    ''' <summary>
    ''' EVENT HANDLER : CHECKS SHAPE STYLE
    ''' </summary>
    Private Sub Onstylechange()
        CheckStyle()
    End Sub
    ''' <summary>
    ''' EVENT HANDLER : REDRAWS SHAPE WHEN ON SIZE CHANGE
    ''' </summary>
    ''' <param name="sender">SENDER</param>
    ''' <param name="e">EVENTARGS</param>
    Private Sub SHAPES_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' The shapes are built from absolute sizes, so a resize has to rebuild the region before
        ' the fill is repainted into it.
        CheckShape()
        CheckStyle()
    End Sub

    ''' <summary>
    ''' EVENT HANDLER : CHECKS SHAPE
    ''' </summary>
    Private Sub OnshapeChange()
        CheckShape()
        CheckStyle()
    End Sub

#End Region

#Region "Fill Style"
    Private Sub Paintgradient()
        Try
            Dim grad As New LinearGradientBrush(New Rectangle(0, 0, Width, Height), Me.m_gColor1, Me.m_gcolor2, CType(Me.m_gmode, System.Drawing.Drawing2D.LinearGradientMode))
            ' CreateGraphics draws outside a paint cycle, and the Graphics is disposed here
            ' because this call created it.
            Dim g = CreateGraphics()
            g.FillRegion(grad, Region)
            g.Dispose()
            grad.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Paintsolid()
        Try
            Dim sol As New SolidBrush(MyBase.BackColor)
            Dim g = CreateGraphics()
            g.FillRegion(sol, Region)
            g.Dispose()
            sol.Dispose()
        Catch ex As Exception

        End Try
    End Sub
#End Region


End Class
#End Region

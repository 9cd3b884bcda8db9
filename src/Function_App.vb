#Region "Classes APP"
Public Enum Shape_Value
    Hexagon
    Rectangle
    Triangle
    Round
End Enum

Public Enum Style_Value
    Solid
    Gradient
End Enum

''' <summary>
''' Horizontal to BackwardDiagonal are 0 to 3, as in System.Drawing.Drawing2D's enum; None, 4,
''' has no counterpart there.
''' </summary>
Public Enum LinearGradientMode
    ''' <summary>Chuyển của Ngang</summary>
    Horizontal
    ''' <summary>Chuyển của dọc</summary>
    Vertical
    ''' <summary>Chuyển theo đường chéo</summary>
    ForwardDiagonal
    ''' <summary>Chuyển theo đường chéo ngược</summary>
    BackwardDiagonal
    ''' <summary>Không sử dụng</summary>
    None
End Enum
#End Region

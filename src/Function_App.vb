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
#Region "Module APP"
''' <summary>
''' Values and helpers that the forms share for the whole run.
''' </summary>
Module Function_App
    ''' <summary>The program's own folder; the forms append "\Temp\...", "\Tmp\..." to it.</summary>
    Public ApriPath As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
    ''' <summary>
    ''' The database beside the program, written with "/" only, so that the VB runtime and
    ''' SQLite's native library open the same file.
    ''' </summary>
    Public DB_Path As String = Replace(ApriPath, "\", "/") & "/SPVB17.db"
    ''' <summary>Folder of the solution chosen in FrmMente.</summary>
    Public Dir_Path As String
    Public TmpDir As String
    ''' <summary>Four-letter code of the registration type chosen in FrmMente.</summary>
    Public Get_Type As String = ""
    ''' <summary>The licence key entered in FrmDialogs.</summary>
    Public INpwdkey As String

    ''' <summary>
    ''' Writes Key=Value into [Section] of the INI file FileName, creating the file, section or
    ''' key as needed; every other section and key stays as it was.
    ''' </summary>
    Public Sub WriteIni(ByVal Section As String, ByVal Key As String, ByVal Value As String, ByVal FileName As String)
        Dim lines As New List(Of String)
        If IO.File.Exists(FileName) Then lines.AddRange(IO.File.ReadAllLines(FileName))
        Dim inSection As Boolean = False
        Dim keyAt As Integer = -1
        ' Where a new key goes: after the last non-blank line of the section.
        Dim insertAt As Integer = -1
        For i As Integer = 0 To lines.Count - 1
            Dim strLine As String = Trim(lines(i))
            If strLine.StartsWith("[") AndAlso strLine.EndsWith("]") Then
                If inSection Then Exit For
                inSection = StrComp(Trim(Mid(strLine, 2, Len(strLine) - 2)), Section, CompareMethod.Text) = 0
                If inSection Then insertAt = i + 1
            ElseIf inSection AndAlso strLine <> "" Then
                insertAt = i + 1
                If InStr(strLine, "=") > 1 AndAlso StrComp(Trim(Left(strLine, InStr(strLine, "=") - 1)), Key, CompareMethod.Text) = 0 Then
                    keyAt = i
                    Exit For
                End If
            End If
        Next
        If keyAt >= 0 Then
            lines(keyAt) = Key & "=" & Value
        Else
            If insertAt < 0 Then
                lines.Add("[" & Section & "]")
                insertAt = lines.Count
            End If
            lines.Insert(insertAt, Key & "=" & Value)
        End If
        IO.File.WriteAllLines(FileName, lines)
    End Sub
End Module
#End Region

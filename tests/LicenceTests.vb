''' <summary>
''' Covers start-up and the ini writer. A key typed into FrmDialogs is kept in INpwdkey without
''' writing an ini file, and the main window's button reaches the maintenance screen. WriteIni is
''' checked separately for rewriting one key while keeping every other line.
''' </summary>
Public Class LicenceTests
    <Fact>
    Sub OtherEntryIsKeptAndMainWindowOpensMaintenance()
        Dim ini As String = Application.StartupPath & "\" & "SPVB17.ini"
        ' Deleted first, so that its absence afterwards shows nothing was written.
        If IO.File.Exists(ini) Then IO.File.Delete(ini)
        Dim shown As New List(Of String)
        RunUI(Sub()
                  Dim dialog As New FrmDialogs
                  dialog.Show()
                  dialog.PwdKey.Text = "ABCDE-12345"
                  Drive(Sub() dialog.OK_cmd.PerformClick(),
                        Sub(f)
                            shown.Add(f.Name)
                            If TypeOf f Is FrmMain Then
                                ' Drive answers re-entrantly: this click opens FrmMente modally,
                                ' the same answer sees it and closes it with Back, and only then
                                ' is FrmMain closed.
                                DirectCast(f, FrmMain).Mente_cmd.PerformClick()
                                f.Close()
                            ElseIf TypeOf f Is FrmMente Then
                                DirectCast(f, FrmMente).Back_cmd.PerformClick()
                            End If
                        End Sub)
                  ' Closing the main window closed the start-up form, which ends the program.
                  Assert.True(dialog.IsDisposed)
              End Sub)
        Assert.Equal("ABCDE-12345", INpwdkey)
        Assert.False(IO.File.Exists(ini))
        Assert.Equal({"FrmMain", "FrmMente"}, shown)
    End Sub

    <Fact>
    Sub WriteIniSetsPromptAndKeepsTheRest()
        Dim ini As String = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(ini, {"[Other]", "A=1", "[Passwd]", "Prompt=old", "B=2"})
        WriteIni("Passwd", "Prompt", "K1", ini)
        Assert.Equal({"[Other]", "A=1", "[Passwd]", "Prompt=K1", "B=2"}, IO.File.ReadAllLines(ini))

        ' With no Passwd section present, the section and its key are appended after the existing
        ' blank line.
        IO.File.WriteAllLines(ini, {"[Other]", "A=1", ""})
        WriteIni("Passwd", "Prompt", "K2", ini)
        Assert.Equal({"[Other]", "A=1", "", "[Passwd]", "Prompt=K2"}, IO.File.ReadAllLines(ini))
        IO.File.Delete(ini)
    End Sub
End Class

Imports System.IO.Compression

Public Class RegistrationTests
    ''' <summary>Puts a PNG of the given size on the X clipboard, as a screenshot tool does.</summary>
    Private Shared Sub CopyScreenshot(ByVal width As Integer, ByVal height As Integer)
        Dim png As String = IO.Path.GetTempFileName()
        Using shot As New Bitmap(width, height)
            shot.Save(png, Imaging.ImageFormat.Png)
        End Using
        ' xclip can return before the clipboard offers the image, so the loop polls the offered
        ' TARGETS up to 50 times, 100 ms apart, until image/png appears.
        Process.Start("xclip", "-selection clipboard -t image/png -i " & png).WaitForExit()
        Dim targets As String = ""
        For tries As Integer = 1 To 50
            Dim query As New ProcessStartInfo("xclip", "-selection clipboard -t TARGETS -o") With {.UseShellExecute = False, .RedirectStandardOutput = True}
            targets = Process.Start(query).StandardOutput.ReadToEnd()
            If targets.Contains("image/png") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Contains("image/png", targets)
    End Sub

    <Fact>
    Sub Step4RegistersCaptureAndSolution()
        UseDatabaseCopy()
        ' A deleted record leaves a gap: File_001.jpg is gone and File_002.jpg stays.
        AddRows(New Byte() {}, New Byte() {})
        Query("DELETE FROM ImagenetTM17 WHERE FileName = 'File_001.jpg'")
        Dim root As String = MakeSolutionFolder()
        RunUI(Sub()
                  Dim mente As New FrmMente
                  mente.Show()
                  SelectFolder(mente, root & "/Demo")
                  ' Picking the .sln answers with one message, Demo.vbproj.
                  Assert.Equal({"Demo.vbproj"}, PickFile(mente, "Demo.sln"))
                  mente.Comment.Text = "menu sample"
                  For Each number In {"003", "004"}
                      ' Setting index 0 first makes the choice of メニュー a real change on each pass,
                      ' so the type is set anew.
                      mente.In_TypeStyle.SelectedIndex = 0
                      mente.In_TypeStyle.SelectedItem = "メニュー"
                      Assert.Empty(Messages(Sub() mente.Step3_cmd.PerformClick()))
                      ' Step3 opens the solution through the xdg-open put first on PATH, which
                      ' records the full path it received.
                      Assert.Equal(root & "/Demo/Demo.sln", IO.File.ReadAllText(root & "/opened"))
                      Assert.True(mente.Step4_cmd.Enabled)

                      CopyScreenshot(1200, 800)
                      Dim previewWidth As Integer
                      ' Step4 shows a preview of the 1200 by 800 capture at 600 wide, half size,
                      ' and then confirms; look reads the width before the preview is closed.
                      Assert.Equal({"FrmPreview", "素材のＤＢ登録が完了しました。"},
                                   Messages(Sub() mente.Step4_cmd.PerformClick(),
                                            Sub(f) If TypeOf f Is FrmPreview Then previewWidth = DirectCast(f, FrmPreview).Picture1.Image.Width))
                      Assert.Equal(600, previewWidth)
                      ' The gap left by the deleted File_001 is not reused: the first registration
                      ' is File_003, one past File_002, not 002 as the single remaining row would
                      ' suggest.
                      Assert.Equal("File_" & number & ".jpg", Query("SELECT FileName FROM ImagenetTM17").Rows.Cast(Of DataRow).Last()(0))
                  Next
                  ' Expanding the temp folder again lists the solution's folder once.
                  Dim folder As TreeNode = DirectCast(mente.Controls("tvFolders"), TreeView).SelectedNode.Parent
                  folder.Parent.Collapse()
                  folder.Parent.Expand()
                  Assert.Equal({"Demo"}, folder.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                  mente.Dispose()
              End Sub)

        ' The surviving AutoNO 2 is followed by 3 and 4 for the two registrations.
        Assert.Equal({2L, 3L, 4L}, Query("SELECT AutoNO FROM ImagenetTM17").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
        Dim row As DataRow = Query("SELECT * FROM ImagenetTM17").Rows(1)
        Assert.Equal({"MENU", "Demo.vbproj", "menu sample", "Demo"}, {row("category"), row("Memo1"), row("Memo2"), row("Memo3")})
        ' BinData is a zip holding one JPEG, whose 600 by 400 size is the clipboard capture
        ' halved.
        Using capture As New ZipArchive(New IO.MemoryStream(DirectCast(row("BinData"), Byte())))
            Using jpeg As Image = Image.FromStream(capture.Entries.Single().Open())
                Assert.Equal(Imaging.ImageFormat.Jpeg, jpeg.RawFormat)
                Assert.Equal(New Size(600, 400), jpeg.Size)
            End Using
        End Using
        ' VBP zips every file of the solution's folder; the names are sorted ordinally because
        ' entry order is not asserted.
        Using solution As New ZipArchive(New IO.MemoryStream(DirectCast(row("VBP"), Byte())))
            Assert.Equal({"Demo.sln", "Demo.vbproj", "Form1.vb"}, solution.Entries.Select(Function(e) e.FullName).OrderBy(Function(n) n, StringComparer.Ordinal))
        End Using
        ' The working files in Tmp and Temp are gone afterwards.
        Assert.Empty(IO.Directory.GetFiles(ApriPath & "/Tmp"))
        Assert.False(IO.File.Exists(ApriPath & "/Temp/TempFig.jpg"))
    End Sub

    <Fact>
    Sub StepsAskForFileTypeAndCapture()
        UseDatabaseCopy()
        Dim root As String = MakeSolutionFolder()
        RunUI(Sub()
                  Dim mente As New FrmMente
                  mente.Show()
                  mente.In_TypeStyle.SelectedItem = "メニュー"
                  ' Without a picked .sln, Step3 asks for one before anything else.
                  Assert.Equal({".slnファイルを指定して下さい。"}, Messages(Sub() mente.Step3_cmd.PerformClick()))
                  mente.Dispose()

                  ' Get_Type is shared state that outlives the disposed form, so it is emptied to
                  ' make the next Step3 see no type.
                  Get_Type = ""
                  mente = New FrmMente
                  mente.Show()
                  SelectFolder(mente, root & "/Demo")
                  PickFile(mente, "Demo.sln")
                  Assert.Equal({"登録タイプを選択して下さい。"}, Messages(Sub() mente.Step3_cmd.PerformClick()))
                  ' A refused Step3 leaves Step4 disabled; it is enabled by hand to test Step4's
                  ' own check.
                  Assert.False(mente.Step4_cmd.Enabled)
                  mente.Step4_cmd.Enabled = True
                  Assert.Equal({"素材データの登録タイプを選択して下さい。"}, Messages(Sub() mente.Step4_cmd.PerformClick()))
                  ' Step3 empties the clipboard, and Step4 then finds no capture to register.
                  mente.In_TypeStyle.SelectedItem = "メニュー"
                  Assert.Empty(Messages(Sub() mente.Step3_cmd.PerformClick()))
                  Assert.Equal({"画面コピーを取得して下さい。"}, Messages(Sub() mente.Step4_cmd.PerformClick()))
                  Assert.True(mente.Step4_cmd.Enabled)
                  mente.Dispose()
              End Sub)
        ' Nothing was registered, and no working file is left in Tmp.
        Assert.Equal(0, Query("SELECT * FROM ImagenetTM17").Rows.Count)
        Assert.Empty(IO.Directory.GetFiles(ApriPath & "/Tmp"))
    End Sub

    <Fact>
    Sub ResizingHalvesBothSides()
        RunUI(Sub()
                  Dim mente As New FrmMente
                  For Each sizes In {({1920, 1080, 960, 540}), ({1001, 801, 500, 400})}
                      Dim file As String = IO.Path.GetTempFileName()
                      Using source As New Bitmap(sizes(0), sizes(1))
                          source.Save(file, Imaging.ImageFormat.Png)
                      End Using
                      ' Both sides are halved with the half pixel dropped: 1001 by 801 gives 500
                      ' by 400.
                      Assert.Equal(New Size(sizes(2), sizes(3)), mente.FixedAspectRatioResizing(file).Size)
                  Next
                  mente.Dispose()
              End Sub)
    End Sub
End Class

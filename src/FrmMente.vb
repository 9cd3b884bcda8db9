' Stores a screenshot and a zipped copy of a chosen solution folder as one row of the SQLite table
' ImagenetTM17, and offers upkeep of that table. The user picks a folder in tvFolders, whose
' subfolders load one level ahead on expand, then a file in lvFiles and a category in
' In_TypeStyle; these set FilePath, Dir_Path and Get_Type. Step3 opens the file and Step4 takes
' the clipboard bitmap, saves it as ApriPath\Temp\TempFig.jpg and calls DataAdd. DataAdd zips the
' image and the folder into ApriPath\Tmp, inserts both archives under a new File_nnn.jpg name and
' deletes the temporary files. The other buttons recreate the database, list or bind tables,
' delete a row by number, list rows and report rows whose VBP blob is empty, each opening its own
' connection to DB_Path except ButtonOK's binding branch, which reuses conn.
Imports System.Data
Imports System.IO
Imports System.IO.Compression
Imports System.Data.SQLite

Public Class FrmMente
    ''' <summary>
    ''' Full path of the file picked in lvFiles; Step3 opens it and DataAdd takes its folder name
    ''' from it.
    ''' </summary>
    Dim FilePath As String
    ''' <summary>
    ''' Bare name of that file; DataAdd stores it in Memo1 with .sln turned into .vbproj.
    ''' </summary>
    Dim File_Name As String
    Dim DBPath As String

    ''' <summary>
    ''' Replaced by a new connection on each database click, except in ButtonOK's binding branch,
    ''' which uses the one left from before.
    ''' </summary>
    Private conn As SQLiteConnection
    Private cmd As SQLiteCommand
    Private adapter As SQLiteDataAdapter
    ''' <summary>
    ''' Table that ButtonOK binds to DataGridView1; DataGridView1_DataError reads its column types.
    ''' </summary>
    Private dtMain As DataTable

    ''' <summary>
    ''' Clears the clipboard before opening the file with its associated program, so Step4 only
    ''' finds a bitmap copied after this click.
    ''' </summary>
    Private Sub Step3_cmd_Click(sender As Object, e As EventArgs) Handles Step3_cmd.Click
        Dim lvItem As ListViewItem
        Dim strItemText As String

        Me.Cursor = Cursors.WaitCursor
        Clipboard.Clear()
        lvItem = New ListViewItem()
        ' With nothing selected the new empty item is kept, and its blank Text leads to the
        ' message branch.
        If lvFiles.SelectedItems.Count > 0 Then lvItem = lvFiles.SelectedItems(0)
        strItemText = lvItem.Text

        If strItemText <> "" Then
            Call Process.Start(FilePath)
            Step3_cmd.Enabled = False
        Else
            MsgBox(".slnファイルを指定して下さい。")
            Step3_cmd.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The placeholder from FrmMente_Load means no category is picked yet, so Step4 stays
        ' disabled and Step3 can be clicked again.
        If In_TypeStyle.Text = "選択して下さい" Then
            MsgBox("登録タイプを選択して下さい。")
            Step3_cmd.Enabled = True
        Else
            Step4_cmd.Enabled = True
        End If
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Needs a code in Get_Type and a bitmap on the clipboard; the image is written to disk first
    ''' because DataAdd zips it from the file, not from PictureSave.
    ''' </summary>
    Private Sub Step4_cmd_Click(sender As Object, e As EventArgs) Handles Step4_cmd.Click
        Dim IData As IDataObject
        Dim ImageFileName As String = ApriPath & "\Temp\TempFig.jpg"

        If Trim(Get_Type) = "" Then
            MsgBox("素材データの登録タイプを選択して下さい。")
            Step3_cmd.Enabled = True
            Step4_cmd.Enabled = True
        Else
            IData = Clipboard.GetDataObject()
            Me.Cursor = Cursors.WaitCursor

            If IData.GetDataPresent(DataFormats.Bitmap) Then
                PictureSave.Image = IData.GetData(DataFormats.Bitmap)
                Application.DoEvents()

                ' FixedAspectRatioResizing reads the capture back from ImageFileName.
                Using fs As New FileStream(ImageFileName, FileMode.Create)
                    PictureSave.Image.Save(fs, System.Drawing.Imaging.ImageFormat.Jpeg)
                End Using
                Application.DoEvents()

                ' Captures wider than 1000 pixels are halved: 1920x1080 is stored as 960x540,
                ' while a capture exactly 1000 wide is kept as is.
                If PictureSave.Image.Width > 1000 Then
                    PictureSave.Image = Nothing
                    PictureSave.Width = 10
                    PictureSave.Height = 10

                    PictureSave.Image = FixedAspectRatioResizing(ImageFileName)
                    ' The halved copy overwrites the full-size file, so DataAdd zips the smaller
                    ' image.
                    Call Kill(ImageFileName)
                    Using fs As New FileStream(ImageFileName, FileMode.Create)
                        PictureSave.Image.Save(fs, System.Drawing.Imaging.ImageFormat.Jpeg)
                    End Using
                    Application.DoEvents()
                End If

            Else
                ' Without a clipboard bitmap nothing is saved or stored, and Step4 stays enabled
                ' for another try.
                Me.Cursor = Cursors.Default
                MsgBox("画面コピーを取得して下さい。")
                Exit Sub
            End If

            DataAdd()
            FrmPreview.Text = "取得したイメージ"
            FrmPreview.Picture1.Image = PictureSave.Image
            FrmPreview.ShowDialog()
            Application.DoEvents()
            Me.Cursor = Cursors.Default
            Step4_cmd.Enabled = False
            MsgBox("素材のＤＢ登録が完了しました。")
        End If

    End Sub

    ''' <summary>
    ''' Returns a new bitmap at about half the size of the image file. Integer division floors odd
    ''' sizes first: 1001x601 gives targets 500 and 300, scales near 0.4995 and 0.4992, and the
    ''' smaller scale yields 500x300.
    ''' </summary>
    Function FixedAspectRatioResizing(ByVal imageFilePath As String) As Image
        Dim imgWidth As Integer
        Dim imgHeight As Integer

        Dim imgStream As New FileStream(imageFilePath, FileMode.Open, FileAccess.Read)
        Dim img As Image = Image.FromStream(imgStream)


        imgWidth = img.Width \ 2
        imgHeight = img.Height \ 2

        Dim xScale As Single = CSng(imgWidth / img.Width)
        Dim yScale As Single = CSng(imgHeight / img.Height)
        ' Using the smaller of the two scales keeps the aspect ratio when the halvings differ
        ' through rounding.
        Dim scale As Single = Math.Min(xScale, yScale)

        ' 更新する縦横幅を求める
        Dim newSize As Size = New Size(CInt(scale * img.Width), CInt(scale * img.Height))

        ' リサイズ
        Dim canvas As New Bitmap(newSize.Width, newSize.Height)
        Dim g As Graphics = Graphics.FromImage(canvas)
        g.DrawImage(img, 0, 0, newSize.Width, newSize.Height)
        g.Dispose()
        img.Dispose()
        ' The image reads from the stream until it is disposed.
        imgStream.Close()

        GC.Collect()
        Return canvas
    End Function

    ''' <summary>
    ''' Builds one ImagenetTM17 row. It zips the capture and the chosen folder, reads both archives
    ''' back as byte arrays, then inserts them with the category, a new FileName and three memo
    ''' texts. Finally it deletes the archives and the capture.
    ''' </summary>
    Sub DataAdd()
        Dim Cn As SQLiteConnection
        Dim CM As SQLiteCommand

        Dim TmpDir As String = ApriPath & "\Tmp"

        ' Dir$ returns an empty string when the folder is missing, so Tmp is created before the
        ' archives are written into it.
        If Dir$(TmpDir, vbDirectory) = "" Then MkDir(TmpDir)

        ' Name of the folder holding the file: C:\src\Demo\Demo.sln gives Demo, stored in Memo3.
        Dim Folder As String = Path.GetFileName(Path.GetDirectoryName(FilePath))

        'Zip圧縮を行う。
        Call Image_Data_ZIP()

        Call Source_Data_ZIP()
        'DBファイルへの接続オブジェクトを生成する
        Cn = New SQLiteConnection("Data Source=" & DB_Path & ";Version=3;")

        'DBファイルへの接続を行う
        Cn.Open()

        ' SUBSTR from position 6 skips the five characters of File_, and the CAST keeps the
        ' leading digits, so File_042.jpg gives 42. An empty table gives NULL, which IFNULL turns
        ' to 0, so the first name is File_001.jpg.
        CM = Cn.CreateCommand()

        'SQL文を代入し、実行する。
        CM.CommandText = "SELECT IFNULL(MAX(CAST(SUBSTR(FileName, 6) AS INTEGER)), 0) FROM ImagenetTM17"

        ' The new FileName number is one past the highest in use, not AutoNO, so a deleted record's
        ' gap is not filled: after "File_041.jpg" the name is "File_042.jpg". D3 pads to at least
        ' three digits, so after 999 comes "File_1000.jpg".
        Dim nextNumber As Integer = CM.ExecuteScalar() + 1
        ' オブジェクトの破棄
        CM.Dispose()

        Dim command As New SQLiteCommand(
          "INSERT INTO ImagenetTM17 (category, BinData, FileName, VBP, Memo1, Memo2, Memo3) VALUES(@category, @BinData, @FileName, @VBP, @Memo1, @Memo2, @Memo3)", Cn)
        command.Parameters.Add("@category", System.Data.DbType.AnsiString)
        command.Parameters("@category").Value = Trim(Get_Type)
        command.Parameters.Add("@BinData", System.Data.DbType.Binary)

        ' The array is sized to the archive's length and filled from the stream, then bound as the
        ' BinData blob.
        Dim stream1 = New FileStream(ApriPath & "\Tmp\ImageVB6.ZIP", FileMode.Open, FileAccess.Read)
        Dim binaryData As Byte()
        Array.Resize(binaryData, stream1.Length)
        stream1.Read(binaryData, 0, stream1.Length)
        stream1.Close()
        command.Parameters("@BinData").Value = binaryData

        '-------------------------------------------------------
        command.Parameters.Add("@FileName", System.Data.DbType.AnsiString)
        command.Parameters("@FileName").Value = "File_" & String.Format("{0:D3}", nextNumber) & ".jpg"

        command.Parameters.Add("@VBP", System.Data.DbType.Binary)

        Dim stream = New FileStream(ApriPath & "\Tmp\VB6.ZIP", FileMode.Open, FileAccess.Read)
        Dim vbpData As Byte()
        Array.Resize(vbpData, stream.Length)
        stream.Read(vbpData, 0, stream.Length)
        stream.Close()
        Debug.WriteLine("File_" & String.Format("{0:D3}", nextNumber) & ".jpg")
        command.Parameters("@VBP").Value = vbpData
        '-------------------------------------------------------
        command.Parameters.Add("@Memo1", System.Data.DbType.AnsiString)
        ' Replace compares case-sensitively here, so Demo.sln becomes Demo.vbproj but Demo.SLN
        ' stays unchanged.
        command.Parameters("@Memo1").Value = Replace(File_Name, ".sln", ".vbproj")

        command.Parameters.Add("@Memo2", System.Data.DbType.AnsiString)
        command.Parameters("@Memo2").Value = Trim(Comment.Text)

        command.Parameters.Add("@Memo3", System.Data.DbType.AnsiString)
        command.Parameters("@Memo3").Value = Trim(Folder)

        command.ExecuteNonQuery()
        'オブジェクトの破棄
        command.Dispose()
        Cn.Close()


        ''一時ファイルの削除
        My.Computer.FileSystem.DeleteFile(ApriPath & "\Tmp\VB6.ZIP")
        My.Computer.FileSystem.DeleteFile(ApriPath & "\Tmp\ImageVB6.ZIP")
        ' Deleting TempFig.jpg as well means every registration starts from a fresh capture
        ' written by Step4.
        My.Computer.FileSystem.DeleteFile(ApriPath & "\Temp\TempFig.jpg")

    End Sub

    ''' <summary>
    ''' Packs the capture ApriPath\Temp\TempFig.jpg into ApriPath\Tmp\ImageVB6.ZIP for DataAdd.
    ''' </summary>
    Sub Image_Data_ZIP()
        ' ZipArchiveMode.Create only makes a new file, so an ImageVB6.ZIP left from an earlier run
        ' makes this throw; DataAdd deletes it after each insert.
        Using zip As ZipArchive = ZipFile.Open(ApriPath & "\Tmp\ImageVB6.ZIP", ZipArchiveMode.Create)
            zip.CreateEntryFromFile(ApriPath & "\Temp\TempFig.jpg", "TempFig.jpg")
        End Using
    End Sub

    ''' <summary>
    ''' Packs the chosen solution's folder Dir_Path into ApriPath\Tmp\VB6.ZIP for DataAdd.
    ''' </summary>
    Sub Source_Data_ZIP()
        ' Stores every file under Dir_Path, subfolders included, with paths relative to it. An
        ' existing VB6.ZIP makes the call throw.
        ZipFile.CreateFromDirectory(Dir_Path, ApriPath & "\Tmp\VB6.ZIP")
    End Sub

    Private Sub Back_cmd_Click(sender As Object, e As EventArgs) Handles Back_cmd.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds one root node per drive, keyed by its root path such as C:\ and shown as C:. The
    ''' category list order must match the indexes in In_TypeStyle_Change.
    ''' </summary>
    Private Sub FrmMente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Drives() As DriveInfo = System.IO.DriveInfo.GetDrives
        Dim dr As DriveInfo

        For Each dr In Drives
            Dim rootNode As New TreeNode

            ' ドライブ名（トップディレクトリ配下全てのパス）
            rootNode.Text = Replace(dr.Name, "\", "")

            ' ノードのキーにドライブのフルパスを記録
            rootNode.Name = dr.Name
            ' With False the drive's folders are added, each with final True and so without
            ' children until its parent is expanded.
            tvFolders.Nodes.Add(AddChildNodes(rootNode, False))
        Next
        ' 35 entries, indexes 0 to 34, each mapped to a four-character code in
        ' In_TypeStyle_Change.
        In_TypeStyle.Items.Add("フォーム枠")
        In_TypeStyle.Items.Add("メニュー")
        In_TypeStyle.Items.Add("コマンドボタン")
        In_TypeStyle.Items.Add("フレーム【ｺﾝﾃﾅ可能】")
        In_TypeStyle.Items.Add("フレーム【ｺﾝﾃﾅ不可】")
        In_TypeStyle.Items.Add("フレーム【その他】")
        In_TypeStyle.Items.Add("パネル【ｺﾝﾃﾅ可能】")
        In_TypeStyle.Items.Add("パネル【ｺﾝﾃﾅ不可】")

        In_TypeStyle.Items.Add("ラベル・テキスト")
        In_TypeStyle.Items.Add("ラインコントロール")
        In_TypeStyle.Items.Add("タブコントロール")
        In_TypeStyle.Items.Add("プログレスバー")
        In_TypeStyle.Items.Add("ツールチップス")
        In_TypeStyle.Items.Add("ステータスバー")
        In_TypeStyle.Items.Add("ウエイティングバー")
        In_TypeStyle.Items.Add("メッセージボックス")
        In_TypeStyle.Items.Add("ポップアップメッセージ")
        In_TypeStyle.Items.Add("リストボックス")
        In_TypeStyle.Items.Add("チェックボックス")
        In_TypeStyle.Items.Add("コンボボックス")
        In_TypeStyle.Items.Add("オプションボタン")
        In_TypeStyle.Items.Add("ツリービュー")
        In_TypeStyle.Items.Add("グリッド")
        In_TypeStyle.Items.Add("ＵｐＤｏｗｎ")
        In_TypeStyle.Items.Add("カレンダ")
        In_TypeStyle.Items.Add("特殊効果")
        In_TypeStyle.Items.Add("レーザー効果")
        In_TypeStyle.Items.Add("ＬＥＤ")
        In_TypeStyle.Items.Add("バイオリズム")
        In_TypeStyle.Items.Add("オセロ")
        In_TypeStyle.Items.Add("スタートアップ")
        In_TypeStyle.Items.Add("スクロールバー")
        In_TypeStyle.Items.Add("スライダー")
        In_TypeStyle.Items.Add("開発用雛型")
        In_TypeStyle.Items.Add("グループ")

        ' Step3 compares against exactly this text to tell that no category is chosen.
        In_TypeStyle.Text = "選択して下さい"
        Step3_cmd.Enabled = False
        Step4_cmd.Enabled = False
    End Sub

    ' ディレクトリツリーが展開された時に子ノードを追加する
    Private Sub TvFolders_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) _
      Handles tvFolders.AfterExpand

        ' A child already filled on an earlier expand keeps its nodes.
        For Each child As TreeNode In e.Node.Nodes
            ' Filling each child one level ahead gives it child nodes, and so an expand marker,
            ' before it is opened.
            If child.Nodes.Count = 0 Then AddChildNodes(child, False)
        Next
    End Sub

    ''' <summary>
    ''' Adds node's direct subfolders as children, each without children of its own. With final True
    ''' the node is returned untouched.
    ''' </summary>
    Private Function AddChildNodes(ByVal node As TreeNode, ByVal final As Boolean) As TreeNode
        If final Then Return node
        Dim strFromDir As String = node.Name
        Dim current As New DirectoryInfo(strFromDir)

        ' A full name of length 3 is a drive root such as D:\; a drive that is not ready is left
        ' without children.
        If current.FullName.Length = 3 Then
            Dim info As DriveInfo = New System.IO.DriveInfo(current.FullName)
            If info.IsReady = False Then Return node
        End If

        Dim currents As DirectoryInfo() = Nothing
        ' A folder that cannot be listed throws; the empty catch leaves currents Nothing and the
        ' node without children.
        Try
            currents = current.GetDirectories()
        Catch
        End Try
        If currents IsNot Nothing Then
            For Each c As DirectoryInfo In currents
                Dim currentNode As New TreeNode
                currentNode.Text = c.Name
                currentNode.Name = c.FullName
                node.Nodes.Add(AddChildNodes(currentNode, True))
            Next
        End If
        Return node
    End Function

    Private Sub TvFolders_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvFolders.AfterSelect
        lvFiles.Items.Clear()
        '選択ノードのパス
        Dim dir As New DirectoryInfo(e.Node.Name)
        'nameがフルパスなのでTextプロパティの対象フォルダの内容物を取得

        Dim files As FileInfo() = Nothing
        ' A folder whose files cannot be read leaves lvFiles empty.
        Try
            files = dir.GetFiles()
        Catch
        End Try

        If files Is Nothing Then Exit Sub
        For Each c In files
            lvFiles.Items.Add(c.Name)
        Next
    End Sub

    ''' <summary>
    ''' Maps the selected index to the category code that DataAdd stores. Index -1 matches no case
    ''' and leaves Get_Type unchanged. A new category enables Step3 and disables Step4, so the
    ''' capture steps start again.
    ''' </summary>
    Private Sub In_TypeStyle_Change()

        Select Case In_TypeStyle.SelectedIndex
            Case 0
                Get_Type = "FORM"
            Case 1  'メニュー
                Get_Type = "MENU"
            Case 2
                Get_Type = "BUTN"

            Case 3
                Get_Type = "FRM1"
            Case 4
                Get_Type = "FRM2"
            Case 5
                Get_Type = "FRM3"

            Case 6
                Get_Type = "PNL1"
            Case 7
                Get_Type = "PNL2"
            Case 8
                Get_Type = "LABL"
            Case 9
                Get_Type = "LINE"

            Case 10
                Get_Type = "TABC"
            Case 11
                Get_Type = "PRGB"
            Case 12
                Get_Type = "TIPS"

            Case 13
                Get_Type = "STTS"
            Case 14
                Get_Type = "WAIT"
            Case 15
                Get_Type = "MESG"
            Case 16
                Get_Type = "POPU"
            Case 17
                Get_Type = "LIST"
            Case 18
                Get_Type = "CHEK"
            Case 19
                Get_Type = "CONB"
            Case 20
                Get_Type = "OPTN"
            Case 21
                Get_Type = "TREE"
            Case 22
                Get_Type = "GRID"
            Case 23
                Get_Type = "UPDN"
            Case 24
                Get_Type = "CLND"
            Case 25
                Get_Type = "KOKA"
            Case 26
                Get_Type = "LEZA"
            Case 27
                Get_Type = "LEDS"
            Case 28
                Get_Type = "BIRZ"
            Case 29
                Get_Type = "OTHL"
            Case 30 'STAT
                Get_Type = "STAT"
            Case 31 'SCRL
                Get_Type = "SCRL"
            Case 32 'SLID
                Get_Type = "SLID"
            Case 33
                Get_Type = "EXAM"

            Case 34
                Get_Type = "GROP"

        End Select
        Step3_cmd.Enabled = True
        Step4_cmd.Enabled = False


    End Sub

    Private Sub In_TypeStyle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles In_TypeStyle.SelectedIndexChanged
        Call In_TypeStyle_Change()
        ' Shows the chosen item followed by its code in brackets, e.g. item 1 followed by [MENU].
        Get_Type_TextBox.Text = In_TypeStyle.SelectedItem & " ---> [" & Get_Type & "]"

    End Sub

    Private Sub DBClean_cmd_Click(sender As Object, e As EventArgs) Handles DBClean_cmd.Click

        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.Default
        MsgBox("データベースの修復が終了しました。")

    End Sub

    ''' <summary>
    ''' Records the picked file, its full path and its folder in Dir_Path, which Source_Data_ZIP
    ''' zips. Picking a file clears the comment and returns to Step3.
    ''' </summary>
    Private Sub LvFiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvFiles.SelectedIndexChanged
        Dim lvItem As ListViewItem

        ' The event also fires when an item is only deselected, leaving no selected items.
        If lvFiles.SelectedItems.Count = 0 Then Exit Sub
        lvItem = lvFiles.SelectedItems(0)

        File_Name = lvItem.Text

        FilePath = tvFolders.SelectedNode.Name & "\" & lvItem.Text

        Dir_Path = tvFolders.SelectedNode.Name
        TmpDir = Dir_Path

        Dim tmp_str As String = Replace(File_Name, ".sln", ".vbproj")
        MsgBox(tmp_str)

        In_TypeStyle.Enabled = True
        Comment.Text = vbNullString

        Step3_cmd.Enabled = True
        Step4_cmd.Enabled = False
    End Sub

    ''' <summary>
    ''' Recreates DB_Path with an empty ImagenetTM17 and adds the tables it now holds to
    ''' ComboBoxTables.
    ''' </summary>
    Private Sub DB_CREATE_cmd_Click(sender As Object, e As EventArgs) Handles DB_CREATE_cmd.Click

        ' This deletes the existing database file and every record in it, if there is one.
        If File.Exists(DB_Path) Then Kill(DB_Path)

        conn = New SQLiteConnection With {.ConnectionString = "Version=3;Data Source=" & DB_Path & ";"}
        conn.Open()

        cmd = conn.CreateCommand()
        ' SQLite does not enforce the lengths in TEXT(n), so the limits here apply only by
        ' convention. INTEGER PRIMARY KEY makes AutoNO the rowid, numbered on each insert.
        cmd.CommandText = "CREATE TABLE ImagenetTM17 (AutoNO INTEGER PRIMARY KEY, category TEXT(4), BinData BLOB , FileName TEXT(50), VBP BLOB , Memo1 TEXT(50), Memo2 TEXT(50), Memo3 TEXT(50) )"

        cmd.ExecuteNonQuery()

        ' GetSchema("Tables") gives one row per table; rows whose TABLE_TYPE is table are appended
        ' to the items already in the list.
        Using tbl As DataTable = conn.GetSchema("Tables")
            For n As Integer = 0 To tbl.Rows.Count - 1
                If tbl.Rows(n).ItemArray(tbl.Columns.IndexOf("TABLE_TYPE")).ToString = "table" Then
                    ComboBoxTables.Items.Add(tbl.Rows(n).ItemArray(tbl.Columns.IndexOf("TABLE_NAME")).ToString)
                End If
            Next
        End Using

        'DBファイルへの接続を閉じる
        cmd.Dispose()
        conn.Close()

        MsgBox("DB Create END")

    End Sub

    ''' <summary>
    ''' With no table chosen, this fills ComboBoxTables from DB_Path. With one chosen, it loads all
    ''' its rows into dtMain and binds them to DataGridView1.
    ''' </summary>
    Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles ButtonOK.Click
        If ComboBoxTables.SelectedItem Is Nothing Then
            conn = New SQLiteConnection With {.ConnectionString = "Version=3;Data Source=" & DB_Path & ";"}
            conn.Open()
            Using tbl As DataTable = conn.GetSchema("Tables")
                For n As Integer = 0 To tbl.Rows.Count - 1
                    If tbl.Rows(n).ItemArray(tbl.Columns.IndexOf("TABLE_TYPE")).ToString = "table" Then
                        ComboBoxTables.Items.Add(tbl.Rows(n).ItemArray(tbl.Columns.IndexOf("TABLE_NAME")).ToString)
                    End If
                Next
            End Using
            conn.Close()
        Else
            ' The table name is bracket-quoted with "]" doubled, so a name containing "]" stays
            ' one identifier. This branch uses the conn of an earlier click, which Fill opens and
            ' closes again.
            adapter = New SQLiteDataAdapter("SELECT * FROM [" & Replace(ComboBoxTables.SelectedItem.ToString, "]", "]]") & "]", conn)
            ' The builder derives insert, update and delete commands for the adapter from its
            ' SELECT.
            Dim builder As SQLiteCommandBuilder = New SQLiteCommandBuilder(adapter)
            dtMain = New DataTable()
            adapter.Fill(dtMain)
            ' AutoNO is the rowid key, so edits to it in the grid are refused.
            dtMain.Columns("AutoNO").ReadOnly = True
            ' The columns that データの表示 added give way to the table's, which are bound without
            ' AllCells sizing (Mono's DataGridView throws while binding with it).
            DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            DataGridView1.Columns.Clear()
            DataGridView1.DataSource = dtMain
        End If
    End Sub

    ''' <summary>
    ''' Raised when a grid value cannot be converted to its column type. For integer columns of
    ''' dtMain, a tooltip appears at the column's left edge just below the row.
    ''' </summary>
    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        If dtMain.Columns(e.ColumnIndex).DataType Is GetType(Int64) Or dtMain.Columns(e.ColumnIndex).DataType Is GetType(Int32) Or dtMain.Columns(e.ColumnIndex).DataType Is GetType(Int16) Then
            Dim r As Rectangle = DataGridView1.GetColumnDisplayRectangle(e.ColumnIndex, False)
            Dim r2 As Rectangle = DataGridView1.GetRowDisplayRectangle(e.RowIndex, False)
            ToolTip1.ToolTipTitle = "This field is for numbers only."
            ToolTip1.Show(" ", DataGridView1, r.Left, r2.Top + r2.Height)
        End If
    End Sub

    Private Sub DataGridView1_MouseDown(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDown
        ' Any click in the grid hides that tooltip.
        ToolTip1.Hide(DataGridView1)
    End Sub

    ''' <summary>
    ''' Deletes the row whose FileName is built from TextBox1. ExecuteNonQuery's count of affected
    ''' rows, 0 when none match, picks the message.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        conn = New SQLiteConnection With {.ConnectionString = "Version=3;Data Source=" & DB_Path & ";"}
        conn.Open()
        Dim command = New SQLiteCommand("Delete FROM ImagenetTM17 WHERE FileName = @FileName", conn)
        ' TextBox1 must hold the zero-padded number used by DataAdd. "042" matches "File_042.jpg",
        ' but "42" matches no row, and the message then says that none was found.
        command.Parameters.AddWithValue("@FileName", "File_" & Trim(TextBox1.Text) & ".jpg")

        Dim deleted As Integer = command.ExecuteNonQuery()
        'オブジェクトの破棄
        command.Dispose()
        conn.Close()
        If deleted = 0 Then
            MsgBox("File_" & TextBox1.Text & ".jpg　は登録されていません。")
        Else
            MsgBox("File_" & TextBox1.Text & ".jpg　が削除されました。")
        End If
        TextBox1.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Fills DataGridView1 by hand, one row per record in AutoNO order, using unbound text columns.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        conn = New SQLiteConnection With {.ConnectionString = "Version=3;Data Source=" & DB_Path & ";"}
        conn.Open()

        DataGridView1.AutoGenerateColumns = True
        ' The columns are replaced on each click, also those of a table that ButtonOK bound, and
        ' added before AllCells sizing is switched on.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        DataGridView1.Columns.Clear()

        ' Cols(7) has eight slots, 0 to 7, one per table column.
        Dim Cols(7) As DataGridViewTextBoxColumn
        ' AUTONO
        Cols(0) = New DataGridViewTextBoxColumn With {.HeaderText = "AutoNO"}
        ' category
        Cols(1) = New DataGridViewTextBoxColumn With {.HeaderText = "category"}
        ' BinData
        Cols(2) = New DataGridViewTextBoxColumn With {.HeaderText = "BinData"}
        ' FileName
        Cols(3) = New DataGridViewTextBoxColumn With {.HeaderText = "FileName"}
        ' VBP
        Cols(4) = New DataGridViewTextBoxColumn With {.HeaderText = "VBP"}
        ' Memo1
        Cols(5) = New DataGridViewTextBoxColumn With {.HeaderText = "Memo1"}
        ' Memo2
        Cols(6) = New DataGridViewTextBoxColumn With {.HeaderText = "Memo2"}
        ' Memo3
        Cols(7) = New DataGridViewTextBoxColumn With {.HeaderText = "Memo3"}

        DataGridView1.Columns.AddRange(Cols)
        DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        DataGridView1.Rows.Clear()

        Dim command As SQLiteCommand = New SQLiteCommand("select * FROM ImagenetTM17 order by AutoNO", conn)
        Dim dr As SQLiteDataReader = command.ExecuteReader()
        Dim i As Integer
        i = 0

        If dr.HasRows Then
            While dr.Read
                Dim row As New DataGridViewRow

                row.CreateCells(DataGridView1)
                ' Shows the position counted from 0, not AutoNO: after a deletion the third row
                ' still reads 002.
                row.Cells(0).Value = Format$(i, "000")
                row.Cells(1).Value = CStr(dr("category"))
                ' The blob columns BinData and VBP are shown as empty cells.
                row.Cells(2).Value = String.Empty
                row.Cells(3).Value = CStr(dr("FileName"))
                row.Cells(4).Value = String.Empty
                row.Cells(5).Value = CStr(dr("Memo1"))
                row.Cells(6).Value = CStr(dr("Memo2"))
                row.Cells(7).Value = CStr(dr("Memo3"))
                DataGridView1.Rows.Add(row)
                i = i + 1
            End While
        Else
            MsgBox("レコードがありません")
        End If

        'オブジェクトの破棄
        dr.Close()
        command.Dispose()
        conn.Close()
        MsgBox("DB登録データが表示されました。")

    End Sub

    ''' <summary>
    ''' Walks every record in AutoNO order. For each one whose VBP blob has length 0, it shows the
    ''' position counted from 1 and the FileName.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        conn = New SQLiteConnection With {.ConnectionString = "Version=3;Data Source=" & DB_Path & ";"}
        conn.Open()

        Dim command As SQLiteCommand = New SQLiteCommand("select * FROM ImagenetTM17 order by AutoNO", conn)
        Dim dr As SQLiteDataReader = command.ExecuteReader()
        Dim i As Integer = 0
        If dr.HasRows Then
            While dr.Read
                i = i + 1
                Dim hData() As Byte = dr("VBP")

                If hData.Length = 0 Then
                    MsgBox(i.ToString & "  " & dr("FileName").ToString & "   " & hData.Length.ToString())
                End If

            End While
        Else
            MsgBox("レコードがありません")
        End If
        'オブジェクトの破棄
        dr.Close()
        command.Dispose()
        conn.Close()
        MsgBox("データの確認が終了しました。")

    End Sub

End Class

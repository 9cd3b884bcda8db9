''' <summary>
''' Drives the maintenance screen FrmMente against a fresh copy of the database in each test.
''' Fixtures seeds rows and reads tables back over its own connections, Part reaches the screen's
''' controls by name, and Messages collects and closes the message boxes each button raises. Zip
''' only serves as VBP content that counts as present, while a row given an empty array counts as
''' having none, as the check test shows.
''' </summary>
Public Class DatabaseTests
    Private Shared ReadOnly Zip As Byte() = {80, 75, 5, 6}

    ''' <summary>One of the maintenance screen's private controls, by name.</summary>
    Private Shared Function Part(Of T As Control)(ByVal mente As FrmMente, ByVal name As String) As T
        ' The Controls indexer searches only the form's direct children and yields Nothing for an
        ' unknown name, which DirectCast passes through.
        Return DirectCast(mente.Controls(name), T)
    End Function

    <Fact>
    Sub OkListsTablesOnlyAndShowsTheChosenOne()
        UseDatabaseCopy()
        AddRows(Zip, Zip)
        ' A view and an index are added so the list must show tables only.
        Query("CREATE VIEW Menus AS SELECT * FROM ImagenetTM17")
        Query("CREATE INDEX ByName ON ImagenetTM17 (FileName)")
        RunUI(Sub()
                  Dim mente As New FrmMente
                  mente.Show()
                  Dim tables = Part(Of ComboBox)(mente, "ComboBoxTables")
                  ' With nothing chosen, OK fills the table list; the second click, with a table
                  ' chosen, shows that table.
                  Part(Of Button)(mente, "ButtonOK").PerformClick()
                  Assert.Equal({"ImagenetTM17"}, tables.Items.Cast(Of String))
                  tables.SelectedIndex = 0
                  Part(Of Button)(mente, "ButtonOK").PerformClick()
                  Dim grid = Part(Of DataGridView)(mente, "DataGridView1")
                  ' The grid's blank new-row line is not counted.
                  Assert.Equal(2, grid.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                  Assert.True(grid.Columns("AutoNO").ReadOnly)
                  Assert.False(grid.Columns("FileName").ReadOnly)
                  mente.Dispose()
              End Sub)
    End Sub

    <Fact>
    Sub ShowDataRefreshesEightColumnsAndTheRows()
        UseDatabaseCopy()
        RunUI(Sub()
                  Dim mente As New FrmMente
                  mente.Show()
                  Dim grid = Part(Of DataGridView)(mente, "DataGridView1")
                  Assert.Equal({"レコードがありません", "DB登録データが表示されました。"}, Messages(Sub() mente.Button2.PerformClick()))
                  AddRows(Zip, Zip)
                  ' A table shown through OK first is replaced too.
                  Part(Of Button)(mente, "ButtonOK").PerformClick()
                  Part(Of ComboBox)(mente, "ComboBoxTables").SelectedIndex = 0
                  Part(Of Button)(mente, "ButtonOK").PerformClick()
                  ' OK binds six columns, without BinData or VBP; Button2 then replaces them with
                  ' all eight.
                  Assert.Equal({"AutoNO", "category", "FileName", "Memo1", "Memo2", "Memo3"}, grid.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.DataPropertyName))
                  ' Clicked twice to show that a second refresh replaces the columns rather than
                  ' adding to them.
                  For Each click In {1, 2}
                      Assert.Equal({"DB登録データが表示されました。"}, Messages(Sub() mente.Button2.PerformClick()))
                      Assert.Equal({"AutoNO", "category", "BinData", "FileName", "VBP", "Memo1", "Memo2", "Memo3"},
                                   grid.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))
                      ' Column 3 holds FileName in that order.
                      Assert.Equal({"File_001.jpg", "File_002.jpg"},
                                   grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(3).Value)))
                  Next
                  mente.Dispose()
              End Sub)
    End Sub

    <Fact>
    Sub DeleteRemovesOnlyTheTypedNumber()
        UseDatabaseCopy()
        AddRows(Zip, Zip, Zip)
        RunUI(Sub()
                  Dim mente As New FrmMente
                  mente.Show()
                  ' The file name is built from the text as typed: "002" matches File_002.jpg,
                  ' while "2" gives File_2.jpg, which no row has, so only one row goes.
                  mente.TextBox1.Text = "002"
                  Assert.Equal({"File_002.jpg　が削除されました。"}, Messages(Sub() mente.Button1.PerformClick()))
                  mente.TextBox1.Text = "2"
                  Assert.Equal({"File_2.jpg　は登録されていません。"}, Messages(Sub() mente.Button1.PerformClick()))
                  mente.Dispose()
              End Sub)
        Assert.Equal({"File_001.jpg", "File_003.jpg"}, Query("SELECT FileName FROM ImagenetTM17").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
    End Sub

    <Fact>
    Sub CheckNamesRowsWithEmptyVbp()
        UseDatabaseCopy()
        RunUI(Sub()
                  Dim mente As New FrmMente
                  mente.Show()
                  Assert.Equal({"レコードがありません", "データの確認が終了しました。"}, Messages(Sub() mente.Button3.PerformClick()))
                  AddRows(Zip, New Byte() {}, Zip)
                  ' Only the row with an empty VBP is named, here with AutoNO 2; the rows holding
                  ' Zip are passed over.
                  Assert.Equal({"2  File_002.jpg   0", "データの確認が終了しました。"}, Messages(Sub() mente.Button3.PerformClick()))
                  mente.Dispose()
              End Sub)
    End Sub

    <Fact>
    Sub CreateLeavesAnEmptyTableEachTime()
        UseDatabaseCopy()
        ' The first click finds no database file, as on first use.
        IO.File.Delete(DB_Path)
        RunUI(Sub()
                  Dim mente As New FrmMente
                  mente.Show()
                  For Each click In {1, 2}
                      Assert.Equal({"DB Create END"}, Messages(Sub() mente.DB_CREATE_cmd.PerformClick()))
                      Assert.Equal(0, Query("SELECT * FROM ImagenetTM17").Rows.Count)
                      ' Rows added without AutoNO, as DataAdd adds them, are numbered.
                      AddRows(Zip, Zip)
                      ' Both rounds give 1 and 2, so each click drops the old table and numbering
                      ' starts afresh; SQLite integers come back as Long.
                      Assert.Equal({1L, 2L}, Query("SELECT AutoNO FROM ImagenetTM17").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
                  Next
                  mente.Dispose()
              End Sub)
    End Sub
End Class

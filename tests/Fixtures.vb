Imports System.Data.SQLite

''' <summary>The data the tests run on: a copy of the shipped database and a solution folder.</summary>
Module Fixtures
    ''' <summary>Points DB_Path at a fresh copy of the database shipped beside the program.</summary>
    Sub UseDatabaseCopy()
        DB_Path = IO.Path.GetTempFileName()
        IO.File.Copy(ApriPath & "/SPVB17.db", DB_Path, True)
    End Sub

    ''' <summary>Adds rows File_001.jpg, File_002.jpg, ... as DataAdd names them; vbp is each row's VBP.</summary>
    Sub AddRows(ParamArray ByVal vbp As Byte()())
        Using cn As New SQLiteConnection("Data Source=" & DB_Path & ";Version=3;")
            cn.Open()
            For i As Integer = 0 To vbp.Length - 1
                Using insert As New SQLiteCommand("INSERT INTO ImagenetTM17 (category, BinData, FileName, VBP, Memo1, Memo2, Memo3) VALUES ('MENU', @BinData, @FileName, @VBP, 'Demo.vbproj', 'note', 'Demo')", cn)
                    insert.Parameters.AddWithValue("@BinData", New Byte() {1, 2})
                    insert.Parameters.AddWithValue("@FileName", String.Format("File_{0:D3}.jpg", i + 1))
                    insert.Parameters.AddWithValue("@VBP", vbp(i))
                    insert.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Function Query(ByVal sql As String) As DataTable
        Dim table As New DataTable
        Using cn As New SQLiteConnection("Data Source=" & DB_Path & ";Version=3;"), adapter As New SQLiteDataAdapter(sql, cn)
            adapter.Fill(table)
        End Using
        Return table
    End Function

    ''' <summary>
    ''' Makes a folder Demo holding Demo.sln and two more files, and puts first on PATH an
    ''' xdg-open that writes the file it was asked to open into the returned folder's "opened".
    ''' </summary>
    Function MakeSolutionFolder() As String
        Dim root As String = IO.Path.Combine(IO.Path.GetTempPath(), "vbs17_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(root & "/Demo")
        For Each name In {"Demo.sln", "Demo.vbproj", "Form1.vb"}
            IO.File.WriteAllText(root & "/Demo/" & name, name)
        Next
        IO.File.WriteAllText(root & "/xdg-open", "#!/bin/sh" & vbLf & "printf %s ""$1"" > """ & root & "/opened""" & vbLf)
        Process.Start("chmod", "+x " & root & "/xdg-open").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", root & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return root
    End Function

    ''' <summary>Opens the folder tree down to path and selects it, as a user clicks through it.</summary>
    Sub SelectFolder(ByVal mente As FrmMente, ByVal path As String)
        Dim tree = DirectCast(mente.Controls("tvFolders"), TreeView)
        Dim node As TreeNode = tree.Nodes.Cast(Of TreeNode).First(Function(n) n.Name = "/")
        For Each part In path.Trim("/"c).Split("/"c)
            node.Expand()
            node = node.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = part)
        Next
        tree.SelectedNode = node
    End Sub

    ''' <summary>Picks a file in FrmMente's file list and returns the messages that answer.</summary>
    Function PickFile(ByVal mente As FrmMente, ByVal name As String) As List(Of String)
        Dim files = DirectCast(mente.Controls("lvFiles"), ListView)
        Return Messages(Sub() files.Items.Cast(Of ListViewItem).First(Function(i) i.Text = name).Selected = True)
    End Function
End Module

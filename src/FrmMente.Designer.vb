<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMente
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.In_TypeStyle = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Comment = New System.Windows.Forms.TextBox()
        Me.Step3_cmd = New System.Windows.Forms.Button()
        Me.Step4_cmd = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Back_cmd = New System.Windows.Forms.Button()
        Me.PictureSave = New System.Windows.Forms.PictureBox()
        Me.Get_Type_TextBox = New System.Windows.Forms.TextBox()
        Me.DBClean_cmd = New System.Windows.Forms.Button()
        Me.tvFolders = New System.Windows.Forms.TreeView()
        Me.lvFiles = New System.Windows.Forms.ListView()
        Me.DB_CREATE_cmd = New System.Windows.Forms.Button()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.ComboBoxTables = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        CType(Me.PictureSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'In_TypeStyle
        '
        Me.In_TypeStyle.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.In_TypeStyle.FormattingEnabled = True
        Me.In_TypeStyle.Location = New System.Drawing.Point(291, 70)
        Me.In_TypeStyle.MaxDropDownItems = 15
        Me.In_TypeStyle.Name = "In_TypeStyle"
        Me.In_TypeStyle.Size = New System.Drawing.Size(167, 21)
        Me.In_TypeStyle.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(310, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "登録タイプ選択"
        '
        'Comment
        '
        Me.Comment.Location = New System.Drawing.Point(510, 134)
        Me.Comment.Name = "Comment"
        Me.Comment.Size = New System.Drawing.Size(409, 19)
        Me.Comment.TabIndex = 3
        '
        'Step3_cmd
        '
        Me.Step3_cmd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Step3_cmd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Step3_cmd.Location = New System.Drawing.Point(510, 42)
        Me.Step3_cmd.Name = "Step3_cmd"
        Me.Step3_cmd.Size = New System.Drawing.Size(164, 54)
        Me.Step3_cmd.TabIndex = 4
        Me.Step3_cmd.Text = "画面コピー作成"
        Me.Step3_cmd.UseVisualStyleBackColor = True
        '
        'Step4_cmd
        '
        Me.Step4_cmd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Step4_cmd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Step4_cmd.Location = New System.Drawing.Point(726, 42)
        Me.Step4_cmd.Name = "Step4_cmd"
        Me.Step4_cmd.Size = New System.Drawing.Size(164, 54)
        Me.Step4_cmd.TabIndex = 6
        Me.Step4_cmd.Text = "素材のDB登録"
        Me.Step4_cmd.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(507, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "画像の注記："
        '
        'Back_cmd
        '
        Me.Back_cmd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Back_cmd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Back_cmd.Location = New System.Drawing.Point(726, 407)
        Me.Back_cmd.Name = "Back_cmd"
        Me.Back_cmd.Size = New System.Drawing.Size(164, 54)
        Me.Back_cmd.TabIndex = 8
        Me.Back_cmd.Text = "前画面へ戻る"
        Me.Back_cmd.UseVisualStyleBackColor = True
        '
        'PictureSave
        '
        Me.PictureSave.Location = New System.Drawing.Point(1030, 423)
        Me.PictureSave.Name = "PictureSave"
        Me.PictureSave.Size = New System.Drawing.Size(149, 139)
        Me.PictureSave.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureSave.TabIndex = 9
        Me.PictureSave.TabStop = False
        '
        'Get_Type_TextBox
        '
        Me.Get_Type_TextBox.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Get_Type_TextBox.ForeColor = System.Drawing.Color.Red
        Me.Get_Type_TextBox.Location = New System.Drawing.Point(282, 297)
        Me.Get_Type_TextBox.Name = "Get_Type_TextBox"
        Me.Get_Type_TextBox.Size = New System.Drawing.Size(314, 22)
        Me.Get_Type_TextBox.TabIndex = 11
        '
        'DBClean_cmd
        '
        Me.DBClean_cmd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DBClean_cmd.Enabled = False
        Me.DBClean_cmd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DBClean_cmd.Location = New System.Drawing.Point(726, 347)
        Me.DBClean_cmd.Name = "DBClean_cmd"
        Me.DBClean_cmd.Size = New System.Drawing.Size(164, 54)
        Me.DBClean_cmd.TabIndex = 12
        Me.DBClean_cmd.Text = "DBの最適化"
        Me.DBClean_cmd.UseVisualStyleBackColor = True
        '
        'tvFolders
        '
        Me.tvFolders.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tvFolders.Location = New System.Drawing.Point(31, 41)
        Me.tvFolders.Name = "tvFolders"
        Me.tvFolders.Size = New System.Drawing.Size(245, 250)
        Me.tvFolders.TabIndex = 13
        '
        'lvFiles
        '
        Me.lvFiles.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvFiles.HideSelection = False
        Me.lvFiles.Location = New System.Drawing.Point(31, 297)
        Me.lvFiles.Name = "lvFiles"
        Me.lvFiles.Size = New System.Drawing.Size(245, 181)
        Me.lvFiles.TabIndex = 14
        Me.lvFiles.UseCompatibleStateImageBehavior = False
        Me.lvFiles.View = System.Windows.Forms.View.List
        '
        'DB_CREATE_cmd
        '
        Me.DB_CREATE_cmd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DB_CREATE_cmd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DB_CREATE_cmd.Location = New System.Drawing.Point(726, 287)
        Me.DB_CREATE_cmd.Name = "DB_CREATE_cmd"
        Me.DB_CREATE_cmd.Size = New System.Drawing.Size(164, 54)
        Me.DB_CREATE_cmd.TabIndex = 15
        Me.DB_CREATE_cmd.Text = "DBの作成"
        Me.DB_CREATE_cmd.UseVisualStyleBackColor = True
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(533, 443)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(56, 19)
        Me.ButtonOK.TabIndex = 19
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'ComboBoxTables
        '
        Me.ComboBoxTables.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTables.FormattingEnabled = True
        Me.ComboBoxTables.Location = New System.Drawing.Point(362, 443)
        Me.ComboBoxTables.Name = "ComboBoxTables"
        Me.ComboBoxTables.Size = New System.Drawing.Size(165, 20)
        Me.ComboBoxTables.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(291, 440)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 30)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Select table to show:"
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(12, 488)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ShowCellToolTips = False
        Me.DataGridView1.Size = New System.Drawing.Size(984, 210)
        Me.DataGridView1.TabIndex = 16
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(726, 224)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(164, 54)
        Me.Button1.TabIndex = 20
        Me.Button1.Text = "レコードの削除"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(590, 224)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(94, 19)
        Me.TextBox1.TabIndex = 21
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.Location = New System.Drawing.Point(726, 164)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(164, 54)
        Me.Button2.TabIndex = 22
        Me.Button2.Text = "データの表示"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button3.Location = New System.Drawing.Point(547, 347)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(164, 54)
        Me.Button3.TabIndex = 23
        Me.Button3.Text = "データの確認"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'FrmMente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 710)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.ComboBoxTables)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.DB_CREATE_cmd)
        Me.Controls.Add(Me.lvFiles)
        Me.Controls.Add(Me.tvFolders)
        Me.Controls.Add(Me.DBClean_cmd)
        Me.Controls.Add(Me.Get_Type_TextBox)
        Me.Controls.Add(Me.Back_cmd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Step4_cmd)
        Me.Controls.Add(Me.Step3_cmd)
        Me.Controls.Add(Me.Comment)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.In_TypeStyle)
        Me.Controls.Add(Me.PictureSave)
        Me.Name = "FrmMente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "超デラックス版 VB2017対応プログラム　【かっこえーＶＢ２０１７】    Version 4.11"
        CType(Me.PictureSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents In_TypeStyle As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Comment As TextBox
    Friend WithEvents Step3_cmd As Button
    Friend WithEvents Step4_cmd As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Back_cmd As Button
    Friend WithEvents PictureSave As PictureBox
    Friend WithEvents Get_Type_TextBox As TextBox
    Friend WithEvents DBClean_cmd As Button
    Private WithEvents tvFolders As System.Windows.Forms.TreeView
    Private WithEvents lvFiles As System.Windows.Forms.ListView
    Friend WithEvents DB_CREATE_cmd As System.Windows.Forms.Button
    Private WithEvents ButtonOK As System.Windows.Forms.Button
    Private WithEvents ComboBoxTables As System.Windows.Forms.ComboBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class

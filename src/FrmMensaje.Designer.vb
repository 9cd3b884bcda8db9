Partial Class FrmMensaje
#Region "Windows フォーム デザイナーで必要です。"
    Private components As System.ComponentModel.IContainer
    'フォームはコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents LblHeader As System.Windows.Forms.Label
    Public WithEvents Picture1 As System.Windows.Forms.Panel
    Public WithEvents LblTitle As System.Windows.Forms.Label
    Public WithEvents LblText As System.Windows.Forms.Label
    Public WithEvents Picture3 As System.Windows.Forms.Panel
    Friend WithEvents CmdCommand As GradiantButton
    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmMensaje))
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.LblHeader = New System.Windows.Forms.Label()
        Me.Picture3 = New System.Windows.Forms.Panel()
        Me.CmdCommand = New NET_VBSpecial17.GradiantButton()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.LblText = New System.Windows.Forms.Label()
        Me.Picture1.SuspendLayout()
        Me.Picture3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture1.Controls.Add(Me.Image1)
        Me.Picture1.Controls.Add(Me.LblHeader)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(369, 60)
        Me.Picture1.TabIndex = 0
        Me.Picture1.TabStop = True
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(36, 11)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(32, 32)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Image1.TabIndex = 0
        Me.Image1.TabStop = False
        '
        'LblHeader
        '
        Me.LblHeader.BackColor = System.Drawing.Color.Transparent
        Me.LblHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblHeader.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LblHeader.Location = New System.Drawing.Point(80, 15)
        Me.LblHeader.Name = "lblHeader"
        Me.LblHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblHeader.Size = New System.Drawing.Size(280, 38)
        Me.LblHeader.TabIndex = 1
        Me.LblHeader.Text = "[Header]"
        Me.LblHeader.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Picture3
        '
        Me.Picture3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Picture3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture3.Controls.Add(Me.CmdCommand)
        Me.Picture3.Controls.Add(Me.LblTitle)
        Me.Picture3.Controls.Add(Me.LblText)
        Me.Picture3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture3.Location = New System.Drawing.Point(0, 55)
        Me.Picture3.Name = "Picture3"
        Me.Picture3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture3.Size = New System.Drawing.Size(369, 182)
        Me.Picture3.TabIndex = 2
        Me.Picture3.TabStop = True
        '
        'CmdCommand
        '
        Me.CmdCommand.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.CmdCommand.ButtonFont = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.CmdCommand.ButtonText = "了解"
        Me.CmdCommand.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdCommand.FillColor = System.Drawing.Color.DarkGray
        Me.CmdCommand.FillColor_Gradiant = System.Drawing.Color.DarkGray
        Me.CmdCommand.FillColorHover = System.Drawing.Color.Beige
        Me.CmdCommand.FillColorHover_Gradiant = System.Drawing.Color.Beige
        Me.CmdCommand.Location = New System.Drawing.Point(132, 132)
        Me.CmdCommand.Name = "cmdCommand"
        Me.CmdCommand.Size = New System.Drawing.Size(76, 36)
        Me.CmdCommand.TabIndex = 6
        Me.CmdCommand.TextColor = System.Drawing.Color.Black
        Me.CmdCommand.TextColor_Gradiant = System.Drawing.Color.Black
        '
        'LblTitle
        '
        Me.LblTitle.BackColor = System.Drawing.Color.Transparent
        Me.LblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTitle.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LblTitle.Location = New System.Drawing.Point(0, 18)
        Me.LblTitle.Name = "lblTitle"
        Me.LblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTitle.Size = New System.Drawing.Size(361, 27)
        Me.LblTitle.TabIndex = 4
        Me.LblTitle.Text = "[Title]"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblText
        '
        Me.LblText.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblText.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblText.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblText.Location = New System.Drawing.Point(24, 55)
        Me.LblText.Name = "lblText"
        Me.LblText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblText.Size = New System.Drawing.Size(337, 90)
        Me.LblText.TabIndex = 3
        Me.LblText.Text = "[Text]"
        '
        'FrmMensaje
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(369, 239)
        Me.ControlBox = False
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Picture3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMensaje"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Picture1.ResumeLayout(False)
        Me.Picture3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class

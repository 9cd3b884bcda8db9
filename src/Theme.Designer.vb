<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Theme
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Theme))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox0 = New System.Windows.Forms.PictureBox()
        Me.ImageBox0 = New System.Windows.Forms.PictureBox()
        Me.ImageBox1 = New System.Windows.Forms.PictureBox()
        Me.ImageBox6 = New System.Windows.Forms.PictureBox()
        Me.ImageBox2 = New System.Windows.Forms.PictureBox()
        Me.ImageBox7 = New System.Windows.Forms.PictureBox()
        Me.ImageBox5 = New System.Windows.Forms.PictureBox()
        Me.ImageBox3 = New System.Windows.Forms.PictureBox()
        Me.ImageBox4 = New System.Windows.Forms.PictureBox()
        Me.TimerTheme = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox51 = New System.Windows.Forms.PictureBox()
        Me.PictureBox52 = New System.Windows.Forms.PictureBox()
        Me.PictureBox53 = New System.Windows.Forms.PictureBox()
        Me.PictureBox54 = New System.Windows.Forms.PictureBox()
        Me.PictureBox71 = New System.Windows.Forms.PictureBox()
        Me.PictureBox72 = New System.Windows.Forms.PictureBox()
        Me.PictureBox73 = New System.Windows.Forms.PictureBox()
        Me.PictureBox74 = New System.Windows.Forms.PictureBox()
        Me.PictureBox61 = New System.Windows.Forms.PictureBox()
        Me.PictureBox62 = New System.Windows.Forms.PictureBox()
        Me.PictureBox63 = New System.Windows.Forms.PictureBox()
        Me.PictureBox64 = New System.Windows.Forms.PictureBox()
        Me.PictureBox41 = New System.Windows.Forms.PictureBox()
        Me.PictureBox42 = New System.Windows.Forms.PictureBox()
        Me.PictureBox43 = New System.Windows.Forms.PictureBox()
        Me.HeaderControl = New NET_VBSpecial17.HeaderControl()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageBox0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox73, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox74, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox43, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Enabled = False
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(269, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(26, 26)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Enabled = False
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(269, 10)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(26, 26)
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(244, 10)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(26, 26)
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        '
        'PictureBox0
        '
        Me.PictureBox0.Enabled = False
        Me.PictureBox0.Image = CType(resources.GetObject("PictureBox0.Image"), System.Drawing.Image)
        Me.PictureBox0.Location = New System.Drawing.Point(298, 8)
        Me.PictureBox0.Name = "PictureBox0"
        Me.PictureBox0.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox0.TabIndex = 7
        Me.PictureBox0.TabStop = False
        '
        'ImageBox0
        '
        Me.ImageBox0.Image = CType(resources.GetObject("ImageBox0.Image"), System.Drawing.Image)
        Me.ImageBox0.Location = New System.Drawing.Point(0, 0)
        Me.ImageBox0.Name = "ImageBox0"
        Me.ImageBox0.Size = New System.Drawing.Size(15, 46)
        Me.ImageBox0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImageBox0.TabIndex = 8
        Me.ImageBox0.TabStop = False
        '
        'ImageBox1
        '
        Me.ImageBox1.Image = CType(resources.GetObject("ImageBox1.Image"), System.Drawing.Image)
        Me.ImageBox1.Location = New System.Drawing.Point(15, 0)
        Me.ImageBox1.Name = "ImageBox1"
        Me.ImageBox1.Size = New System.Drawing.Size(199, 46)
        Me.ImageBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImageBox1.TabIndex = 9
        Me.ImageBox1.TabStop = False
        '
        'ImageBox6
        '
        Me.ImageBox6.Image = CType(resources.GetObject("ImageBox6.Image"), System.Drawing.Image)
        Me.ImageBox6.Location = New System.Drawing.Point(327, 220)
        Me.ImageBox6.Name = "ImageBox6"
        Me.ImageBox6.Size = New System.Drawing.Size(12, 12)
        Me.ImageBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImageBox6.TabIndex = 10
        Me.ImageBox6.TabStop = False
        '
        'ImageBox2
        '
        Me.ImageBox2.Image = CType(resources.GetObject("ImageBox2.Image"), System.Drawing.Image)
        Me.ImageBox2.Location = New System.Drawing.Point(208, 0)
        Me.ImageBox2.Name = "ImageBox2"
        Me.ImageBox2.Size = New System.Drawing.Size(131, 46)
        Me.ImageBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImageBox2.TabIndex = 11
        Me.ImageBox2.TabStop = False
        '
        'ImageBox7
        '
        Me.ImageBox7.BackgroundImage = CType(resources.GetObject("ImageBox7.BackgroundImage"), System.Drawing.Image)
        Me.ImageBox7.Image = CType(resources.GetObject("ImageBox7.Image"), System.Drawing.Image)
        Me.ImageBox7.Location = New System.Drawing.Point(331, 46)
        Me.ImageBox7.Name = "ImageBox7"
        Me.ImageBox7.Size = New System.Drawing.Size(8, 174)
        Me.ImageBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImageBox7.TabIndex = 12
        Me.ImageBox7.TabStop = False
        '
        'ImageBox5
        '
        Me.ImageBox5.BackgroundImage = CType(resources.GetObject("ImageBox5.BackgroundImage"), System.Drawing.Image)
        Me.ImageBox5.Image = CType(resources.GetObject("ImageBox5.Image"), System.Drawing.Image)
        Me.ImageBox5.Location = New System.Drawing.Point(19, 223)
        Me.ImageBox5.Name = "ImageBox5"
        Me.ImageBox5.Size = New System.Drawing.Size(308, 9)
        Me.ImageBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImageBox5.TabIndex = 13
        Me.ImageBox5.TabStop = False
        '
        'ImageBox3
        '
        Me.ImageBox3.BackgroundImage = CType(resources.GetObject("ImageBox3.BackgroundImage"), System.Drawing.Image)
        Me.ImageBox3.Image = CType(resources.GetObject("ImageBox3.Image"), System.Drawing.Image)
        Me.ImageBox3.Location = New System.Drawing.Point(0, 46)
        Me.ImageBox3.Name = "ImageBox3"
        Me.ImageBox3.Size = New System.Drawing.Size(15, 168)
        Me.ImageBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImageBox3.TabIndex = 14
        Me.ImageBox3.TabStop = False
        '
        'ImageBox4
        '
        Me.ImageBox4.Image = CType(resources.GetObject("ImageBox4.Image"), System.Drawing.Image)
        Me.ImageBox4.Location = New System.Drawing.Point(0, 214)
        Me.ImageBox4.Name = "ImageBox4"
        Me.ImageBox4.Size = New System.Drawing.Size(19, 18)
        Me.ImageBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImageBox4.TabIndex = 15
        Me.ImageBox4.TabStop = False
        '
        'PictureBox51
        '
        Me.PictureBox51.Image = CType(resources.GetObject("PictureBox51.Image"), System.Drawing.Image)
        Me.PictureBox51.Location = New System.Drawing.Point(32, 252)
        Me.PictureBox51.Name = "PictureBox51"
        Me.PictureBox51.Size = New System.Drawing.Size(26, 26)
        Me.PictureBox51.TabIndex = 17
        Me.PictureBox51.TabStop = False
        Me.PictureBox51.Visible = False
        '
        'PictureBox52
        '
        Me.PictureBox52.Image = CType(resources.GetObject("PictureBox52.Image"), System.Drawing.Image)
        Me.PictureBox52.Location = New System.Drawing.Point(72, 252)
        Me.PictureBox52.Name = "PictureBox52"
        Me.PictureBox52.Size = New System.Drawing.Size(26, 26)
        Me.PictureBox52.TabIndex = 18
        Me.PictureBox52.TabStop = False
        Me.PictureBox52.Visible = False
        '
        'PictureBox53
        '
        Me.PictureBox53.Image = CType(resources.GetObject("PictureBox53.Image"), System.Drawing.Image)
        Me.PictureBox53.Location = New System.Drawing.Point(108, 252)
        Me.PictureBox53.Name = "PictureBox53"
        Me.PictureBox53.Size = New System.Drawing.Size(26, 26)
        Me.PictureBox53.TabIndex = 19
        Me.PictureBox53.TabStop = False
        Me.PictureBox53.Visible = False
        '
        'PictureBox54
        '
        Me.PictureBox54.Image = CType(resources.GetObject("PictureBox54.Image"), System.Drawing.Image)
        Me.PictureBox54.Location = New System.Drawing.Point(148, 252)
        Me.PictureBox54.Name = "PictureBox54"
        Me.PictureBox54.Size = New System.Drawing.Size(26, 26)
        Me.PictureBox54.TabIndex = 20
        Me.PictureBox54.TabStop = False
        Me.PictureBox54.Visible = False
        '
        'PictureBox71
        '
        Me.PictureBox71.Image = CType(resources.GetObject("PictureBox71.Image"), System.Drawing.Image)
        Me.PictureBox71.Location = New System.Drawing.Point(36, 288)
        Me.PictureBox71.Name = "PictureBox71"
        Me.PictureBox71.Size = New System.Drawing.Size(26, 26)
        Me.PictureBox71.TabIndex = 21
        Me.PictureBox71.TabStop = False
        Me.PictureBox71.Visible = False
        '
        'PictureBox72
        '
        Me.PictureBox72.Image = CType(resources.GetObject("PictureBox72.Image"), System.Drawing.Image)
        Me.PictureBox72.Location = New System.Drawing.Point(72, 288)
        Me.PictureBox72.Name = "PictureBox72"
        Me.PictureBox72.Size = New System.Drawing.Size(26, 26)
        Me.PictureBox72.TabIndex = 22
        Me.PictureBox72.TabStop = False
        Me.PictureBox72.Visible = False
        '
        'PictureBox73
        '
        Me.PictureBox73.Image = CType(resources.GetObject("PictureBox73.Image"), System.Drawing.Image)
        Me.PictureBox73.Location = New System.Drawing.Point(112, 288)
        Me.PictureBox73.Name = "PictureBox73"
        Me.PictureBox73.Size = New System.Drawing.Size(26, 26)
        Me.PictureBox73.TabIndex = 23
        Me.PictureBox73.TabStop = False
        Me.PictureBox73.Visible = False
        '
        'PictureBox74
        '
        Me.PictureBox74.Image = CType(resources.GetObject("PictureBox74.Image"), System.Drawing.Image)
        Me.PictureBox74.Location = New System.Drawing.Point(144, 288)
        Me.PictureBox74.Name = "PictureBox74"
        Me.PictureBox74.Size = New System.Drawing.Size(26, 26)
        Me.PictureBox74.TabIndex = 24
        Me.PictureBox74.TabStop = False
        Me.PictureBox74.Visible = False
        '
        'PictureBox61
        '
        Me.PictureBox61.Image = CType(resources.GetObject("PictureBox61.Image"), System.Drawing.Image)
        Me.PictureBox61.Location = New System.Drawing.Point(36, 328)
        Me.PictureBox61.Name = "PictureBox61"
        Me.PictureBox61.Size = New System.Drawing.Size(26, 26)
        Me.PictureBox61.TabIndex = 25
        Me.PictureBox61.TabStop = False
        Me.PictureBox61.Visible = False
        '
        'PictureBox62
        '
        Me.PictureBox62.Image = CType(resources.GetObject("PictureBox62.Image"), System.Drawing.Image)
        Me.PictureBox62.Location = New System.Drawing.Point(76, 328)
        Me.PictureBox62.Name = "PictureBox62"
        Me.PictureBox62.Size = New System.Drawing.Size(26, 26)
        Me.PictureBox62.TabIndex = 26
        Me.PictureBox62.TabStop = False
        Me.PictureBox62.Visible = False
        '
        'PictureBox63
        '
        Me.PictureBox63.Image = CType(resources.GetObject("PictureBox63.Image"), System.Drawing.Image)
        Me.PictureBox63.Location = New System.Drawing.Point(112, 328)
        Me.PictureBox63.Name = "PictureBox63"
        Me.PictureBox63.Size = New System.Drawing.Size(26, 26)
        Me.PictureBox63.TabIndex = 27
        Me.PictureBox63.TabStop = False
        Me.PictureBox63.Visible = False
        '
        'PictureBox64
        '
        Me.PictureBox64.Image = CType(resources.GetObject("PictureBox64.Image"), System.Drawing.Image)
        Me.PictureBox64.Location = New System.Drawing.Point(148, 328)
        Me.PictureBox64.Name = "PictureBox64"
        Me.PictureBox64.Size = New System.Drawing.Size(26, 26)
        Me.PictureBox64.TabIndex = 28
        Me.PictureBox64.TabStop = False
        Me.PictureBox64.Visible = False
        '
        'PictureBox41
        '
        Me.PictureBox41.Image = CType(resources.GetObject("PictureBox41.Image"), System.Drawing.Image)
        Me.PictureBox41.Location = New System.Drawing.Point(36, 384)
        Me.PictureBox41.Name = "PictureBox41"
        Me.PictureBox41.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox41.TabIndex = 29
        Me.PictureBox41.TabStop = False
        Me.PictureBox41.Visible = False
        '
        'PictureBox42
        '
        Me.PictureBox42.Image = CType(resources.GetObject("PictureBox42.Image"), System.Drawing.Image)
        Me.PictureBox42.Location = New System.Drawing.Point(80, 384)
        Me.PictureBox42.Name = "PictureBox42"
        Me.PictureBox42.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox42.TabIndex = 30
        Me.PictureBox42.TabStop = False
        Me.PictureBox42.Visible = False
        '
        'PictureBox43
        '
        Me.PictureBox43.Image = CType(resources.GetObject("PictureBox43.Image"), System.Drawing.Image)
        Me.PictureBox43.Location = New System.Drawing.Point(124, 384)
        Me.PictureBox43.Name = "PictureBox43"
        Me.PictureBox43.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox43.TabIndex = 31
        Me.PictureBox43.TabStop = False
        Me.PictureBox43.Visible = False
        '
        'HeaderControl
        '
        Me.HeaderControl.BackgroundImage = CType(resources.GetObject("HeaderControl.BackgroundImage"), System.Drawing.Image)
        Me.HeaderControl.Location = New System.Drawing.Point(15, 0)
        Me.HeaderControl.Name = "HeaderControl"
        Me.HeaderControl.Size = New System.Drawing.Size(200, 46)
        Me.HeaderControl.TabIndex = 32
        '
        'Theme
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Controls.Add(Me.HeaderControl)
        Me.Controls.Add(Me.PictureBox43)
        Me.Controls.Add(Me.PictureBox42)
        Me.Controls.Add(Me.PictureBox41)
        Me.Controls.Add(Me.PictureBox64)
        Me.Controls.Add(Me.PictureBox63)
        Me.Controls.Add(Me.PictureBox62)
        Me.Controls.Add(Me.PictureBox61)
        Me.Controls.Add(Me.PictureBox74)
        Me.Controls.Add(Me.PictureBox73)
        Me.Controls.Add(Me.PictureBox72)
        Me.Controls.Add(Me.PictureBox71)
        Me.Controls.Add(Me.PictureBox54)
        Me.Controls.Add(Me.PictureBox53)
        Me.Controls.Add(Me.PictureBox52)
        Me.Controls.Add(Me.PictureBox51)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox0)
        Me.Controls.Add(Me.ImageBox4)
        Me.Controls.Add(Me.ImageBox3)
        Me.Controls.Add(Me.ImageBox5)
        Me.Controls.Add(Me.ImageBox7)
        Me.Controls.Add(Me.ImageBox6)
        Me.Controls.Add(Me.ImageBox0)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ImageBox2)
        Me.Controls.Add(Me.ImageBox1)
        Me.Name = "Theme"
        Me.Size = New System.Drawing.Size(339, 232)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageBox0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox71, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox72, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox73, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox74, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox43, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox0 As PictureBox
    Friend WithEvents ImageBox0 As PictureBox
    Friend WithEvents ImageBox1 As PictureBox
    Friend WithEvents ImageBox6 As PictureBox
    Friend WithEvents ImageBox2 As PictureBox
    Friend WithEvents ImageBox7 As PictureBox
    Friend WithEvents ImageBox5 As PictureBox
    Friend WithEvents ImageBox3 As PictureBox
    Friend WithEvents ImageBox4 As PictureBox
    Friend WithEvents TimerTheme As Timer
    Friend WithEvents PictureBox51 As PictureBox
    Friend WithEvents PictureBox52 As PictureBox
    Friend WithEvents PictureBox53 As PictureBox
    Friend WithEvents PictureBox54 As PictureBox
    Friend WithEvents PictureBox71 As PictureBox
    Friend WithEvents PictureBox72 As PictureBox
    Friend WithEvents PictureBox73 As PictureBox
    Friend WithEvents PictureBox74 As PictureBox
    Friend WithEvents PictureBox61 As PictureBox
    Friend WithEvents PictureBox62 As PictureBox
    Friend WithEvents PictureBox63 As PictureBox
    Friend WithEvents PictureBox64 As PictureBox
    Friend WithEvents PictureBox41 As PictureBox
    Friend WithEvents PictureBox42 As PictureBox
    Friend WithEvents PictureBox43 As PictureBox
    Friend WithEvents HeaderControl As HeaderControl
End Class

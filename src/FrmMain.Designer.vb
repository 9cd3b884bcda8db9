<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Public WithEvents Mente_cmd As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Mente_cmd = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Mente_cmd
        '
        Me.Mente_cmd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mente_cmd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Mente_cmd.Location = New System.Drawing.Point(68, 40)
        Me.Mente_cmd.Name = "Mente_cmd"
        Me.Mente_cmd.Size = New System.Drawing.Size(164, 54)
        Me.Mente_cmd.TabIndex = 0
        Me.Mente_cmd.Text = "メンテナンス"
        Me.Mente_cmd.UseVisualStyleBackColor = True
        '
        'FrmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(300, 134)
        Me.Controls.Add(Me.Mente_cmd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NETVBSpecial17"
        Me.ResumeLayout(False)

    End Sub
End Class

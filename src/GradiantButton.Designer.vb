Partial Public Class GradiantButton

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Name = "GradiantButton"
        Me.Size = New System.Drawing.Size(62, 62)

    End Sub
End Class

''' <summary>
''' The main window that FrmDialogs opens; its button leads to the maintenance screen FrmMente.
''' </summary>
Friend Class FrmMain

    Private Sub Mente_cmd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mente_cmd.Click
        FrmMente.ShowDialog()
        ' Mono's message boxes stay owned by the screen they were shown over; a disposed screen
        ' lets their finalizers run at exit without laying it out again.
        FrmMente.Dispose()
    End Sub

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As FrmMain

    Public Shared ReadOnly Property DefInstance() As FrmMain
        Get
            ' A disposed default is replaced by a fresh form on next access.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_vb6FormDefInstance = New FrmMain()
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
    End Property
#End Region
End Class

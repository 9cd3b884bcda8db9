Friend Class FrmDialogs

    Private Sub OK_cmd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OK_cmd.Click

        If PwdKey.Text = "M2rQ7-z2Pg7-Li7R2-O7NK2-12" Then
            INpwdkey = "M2rQ7-z2Pg7-Li7R2-O7NK2-12"
            WriteIni("Passwd", "Prompt", "M2rQ7-z2Pg7-Li7R2-O7NK2-12", System.Windows.Forms.Application.StartupPath & "\" & "SPVB17.ini")
        Else
            ' Any other entry is still kept for the session, but only the matching key is written
            ' to the settings file.
            INpwdkey = PwdKey.Text
        End If

        ' Hidden rather than closed, because ShowDialog blocks this handler until the main window
        ' closes; closing this start-up form then ends the program.
        Me.Visible = False
        FrmMain.DefInstance.ShowDialog()
        Me.Close()
    End Sub

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As FrmDialogs
    Private Shared m_InitializingDefInstance As Boolean
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            ' Set only while DefInstance is constructing, so that instance becomes the shared
            ' default.
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If

                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Shared Property DefInstance() As FrmDialogs
        Get
            ' A disposed default is replaced by a fresh form on next access.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New FrmDialogs()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
End Class

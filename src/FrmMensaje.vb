''' <summary>
''' Keeps one shared default message form: the DefInstance getter creates it when it is absent or
''' disposed, and the constructor also adopts the form when its type is the program's entry point.
''' Clicking the command button closes the form.
''' </summary>
Friend Class FrmMensaje
    Inherits System.Windows.Forms.Form
#Region "アップグレード サポート "
    Private Shared m_vb6FormDefInstance As FrmMensaje
    Private Shared m_InitializingDefInstance As Boolean
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            ' The flag is set only while the getter is constructing, so the getter's new form
            ' registers itself before the getter assigns it.
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' An exception from the entry-point lookup is ignored and leaves no default
                ' instance.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()
    End Sub
    'フォームは既定のインスタンスに対してコードでクリーンアップされます。
    Public Shared Property DefInstance() As FrmMensaje
        Get
            ' A closed, disposed form is replaced with a new one here rather than returned.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New FrmMensaje()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As FrmMensaje)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
    Private Sub CmdCommand_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdCommand.Click
        Close()
    End Sub
End Class

' Provides an about dialog that keeps one shared default instance, in the style of older forms.
' The constructor records itself as that instance when DefInstance is creating it, or when it is
' the program's start-up form. DefInstance builds a new form whenever the stored one is missing or
' disposed. A click anywhere on the form or its labels closes it, and closing hides it.
Option Explicit On 
Option Strict On
Friend Class frmAbout
    Inherits System.Windows.Forms.Form

    Private Shared m_vb6FormDefInstance As frmAbout
    Private Shared m_InitializingDefInstance As Boolean

    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            ' The flag is set only while DefInstance's getter is constructing, so the new form
            ' becomes the default instance.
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
        InitializeComponent()
    End Sub

    Public Shared Property DefInstance() As frmAbout
        Get
            ' A closed form is disposed, so it gets replaced here on the next access.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmAbout()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmAbout)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Private Sub AnyClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Click, lblAppTitle.Click, lblVersion.Click, lblComments.Click, lblAppIcon.Click
        ' Mono's ShowDialog also disables the dialog itself when it was shown before, as the
        ' splash is, and a disabled form ignores Close.
        Me.Enabled = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hides the form once it has closed, so it no longer shows.
    ''' </summary>
    Private Sub frmAbout_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        Me.Hide()
    End Sub

    Private Sub frmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Refresh()
    End Sub
End Class

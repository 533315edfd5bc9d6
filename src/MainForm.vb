''' <summary>
''' Hosts one MainUserControl docked to fill the window and serves as its ApplicationControl, so the
''' control can ask the form to end the application. The first MainForm constructed becomes the
''' shared Default instance, and the control's MainForm_Closing handler is wired to the form's
''' closing event.
''' </summary>
Public Class MainForm
    Implements MainUserControl.ApplicationControl

    Public muc As MainUserControl

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If defaultInstance Is Nothing Then
            defaultInstance = Me
        End If

        muc = New MainUserControl
        muc.Dock = DockStyle.Fill
        Controls.Add(muc)
        muc.UpdateDrawLogo(True)
        AddHandler FormClosing, AddressOf muc.MainForm_Closing
    End Sub

    Private Shared defaultInstance As MainForm

    Public Shared ReadOnly Property [Default]() As MainForm
        Get
            If (defaultInstance Is Nothing) Then
                defaultInstance = New MainForm
            End If

            Return defaultInstance
        End Get
    End Property

    Private Shared Sub defaultInstance_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
    End Sub

    ''' <summary>
    ''' The calling control is hidden and detached from the form before Application.Exit ends the
    ''' message loops.
    ''' </summary>
    Sub CloseApplication(ByVal uc As System.Windows.Forms.UserControl) Implements BrameNex.MainUserControl.ApplicationControl.CloseApplication
        uc.Hide()
        Me.Controls.Remove(uc)

        Application.Exit()
    End Sub

    Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class

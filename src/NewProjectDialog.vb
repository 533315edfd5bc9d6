' Collects a project name, quote number, date and responsible salesperson. It then either creates
' a new stored project or overwrites a stored project with the same name. Finally it copies the
' values into the main control's text boxes and the current project's header. The form keeps one
' shared default instance, which the first constructor call sets and closing that form clears, and
' it reloads its captions for the current UI culture whenever it is built. All project work goes
' through MainUserControl.Default.myCurrentProject and its ProjectLibrary.
Imports DRALAREN_Damper_Selector
Imports DRALAREN_Damper_Selector.Languages
Public Class NewProjectDialog
    Inherits LanguageHandlingForm

#Region " Default Instance"

    ''' <summary>
    ''' Shared slot for the default form. Only an instance created while it is empty takes the slot
    ''' and registers the close handler that empties it again.
    ''' </summary>
    Private Shared defaultInstance As NewProjectDialog
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If defaultInstance Is Nothing Then
            defaultInstance = Me
            AddHandler FormClosed, AddressOf defaultInstance_FormClosed
        End If

        ' Captions are reloaded from resources for the thread's current UI culture each time a
        ' form is constructed.
        Dim resources As System.ComponentModel.ComponentResourceManager = New DRALARENComponentResourceManager(Me.GetType, Threading.Thread.CurrentThread.CurrentUICulture)
        UpdateLanguage(resources)
    End Sub

    ''' <summary>
    ''' Returns the live default form, building a new one when none exists or after the previous
    ''' default was closed.
    ''' </summary>
    Public Shared ReadOnly Property [Default]() As NewProjectDialog
        Get
            If defaultInstance Is Nothing Then
                defaultInstance = New NewProjectDialog
            End If
            Return defaultInstance
        End Get
    End Property

    Private Shared Sub defaultInstance_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        defaultInstance = Nothing
    End Sub

#End Region

    ''' <summary>
    ''' An empty name, or a name equal to the open project's name, stops with a warning and leaves
    ''' the dialog open. Nothing is written until both checks pass.
    ''' </summary>
    Public Sub btnCreateProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If txtProjectName.Text = "" Then
            MessageBox.Show(Language.GetString(48), Language.GetString(37), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf txtProjectName.Text = MainUserControl.Default.myCurrentProject.ProjectName Then
            MessageBox.Show(txtProjectName.Text & " " & Language.GetString(1), Language.GetString(70), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' Blank optional fields take the open project's values, so leaving the date empty
            ' keeps the current project's date.
            If txtQuoteNumber.Text = "" Then
                txtQuoteNumber.Text = MainUserControl.Default.myCurrentProject.QuoteNumber
            End If
            If txtDate.Text = "" Then
                txtDate.Text = MainUserControl.Default.myCurrentProject.Date
            End If
            If txtResponsibleSales.Text = "" Then
                txtResponsibleSales.Text = MainUserControl.Default.myCurrentProject.ResponsibleSales
            End If

            'Check if the project name already exist
            Dim myID As Integer = -1
            ' A result of -1 means the name is not stored yet. Any other value is the stored
            ' project's ID, which is reused for the overwrite.
            myID = MainUserControl.Default.myCurrentProject.ProjectLibrary.ProjectNameExists(txtProjectName.Text)
            If myID <> -1 Then
                Dim result As DialogResult
                result = MessageBox.Show(Language.GetString(4) & " " & txtProjectName.Text & " " & Language.GetString(2), Language.GetString(44), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                Select Case result
                    Case DialogResult.Yes
                        ' Yes clears the old project's rows, stored and open, but keeps its ID. The
                        ' header is then overwritten at that ID.
                        MainUserControl.Default.myCurrentProject.DeleteProjectRows(myID)
                        MainUserControl.Default.myCurrentProject.ProjectDataSet.Tables("Project").Clear()
                    ' Choosing No returns with nothing changed and the dialog still open.
                    Case DialogResult.No
                        Exit Sub
                End Select
                MainUserControl.Default.myCurrentProject.ProjectLibrary.UpdateProjectInformation(myID, txtProjectName.Text, txtQuoteNumber.Text, txtDate.Text, txtResponsibleSales.Text)
            Else
                ' The ID is read before the project is created, so CreateProjectInfoTable,
                ' AddProjectInformation and CreateProjectFile all receive this same number.
                myID = MainUserControl.Default.myCurrentProject.ProjectLibrary.GetNextProjectNumber
                MainUserControl.Default.myCurrentProject.NewProject(txtProjectName.Text, txtQuoteNumber.Text, txtDate.Text, txtResponsibleSales.Text)
                MainUserControl.Default.grdProject.DataSource = MainUserControl.Default.myCurrentProject.ProjectDataSet
                MainUserControl.Default.Update()
                MainUserControl.Default.myCurrentProject.ProjectLibrary.CreateProjectInfoTable(myID)
                MainUserControl.Default.myCurrentProject.ProjectLibrary.AddProjectInformation(myID, txtProjectName.Text, txtQuoteNumber.Text, txtDate.Text, txtResponsibleSales.Text)
                MainUserControl.Default.myCurrentProject.CreateProjectFile(myID)
            End If

            ' Both branches end here. The main control's fields and the project header take the
            ' dialog's values and ID, and user changes are reset to none before the dialog closes.
            MainUserControl.Default.txtProjectName.Text = txtProjectName.Text
            MainUserControl.Default.txtQuoteNumber.Text = txtQuoteNumber.Text
            MainUserControl.Default.txtDate.Text = txtDate.Text
            MainUserControl.Default.txtResponsibleSales.Text = txtResponsibleSales.Text
            MainUserControl.Default.myCurrentProject.Header.myProjectNumber = myID
            MainUserControl.Default.myCurrentProject.Header.ProjectName = txtProjectName.Text
            MainUserControl.Default.myCurrentProject.Header.QuoteNumber = txtQuoteNumber.Text
            MainUserControl.Default.myCurrentProject.Header.myDate = txtDate.Text
            MainUserControl.Default.myCurrentProject.Header.ResponsibleSales = txtResponsibleSales.Text
            MainUserControl.Default.SetUserChanges(False)
            Me.Close()
        End If
    End Sub
End Class

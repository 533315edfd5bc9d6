' Lists the stored projects other than the one currently open and shows the header of whichever
' name the user selects. On confirmation it loads that project into the main control. The
' selection handler fills the shared myProjectHeader field and the open button reads from it, so a
' selection has to happen before opening. Like the new-project dialog, it keeps a shared default
' instance that is cleared on close, and it reloads its captions for the current UI culture.
Imports DRALAREN_Damper_Selector
Imports DRALAREN_Damper_Selector.Languages
Imports DRALAREN_Damper_Selector_Database.ProjectLibrary

Public Class OpenProjectDialog
    Inherits LanguageHandlingForm


#Region " Default Instance"

    Private Shared defaultInstance As OpenProjectDialog
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If defaultInstance Is Nothing Then
            defaultInstance = Me
            AddHandler FormClosed, AddressOf defaultInstance_FormClosed
        End If

        Dim resources As System.ComponentModel.ComponentResourceManager = New DRALARENComponentResourceManager(Me.GetType, Threading.Thread.CurrentThread.CurrentUICulture)
        UpdateLanguage(resources)
    End Sub

    Public Shared ReadOnly Property [Default]() As OpenProjectDialog
        Get
            If defaultInstance Is Nothing Then
                defaultInstance = New OpenProjectDialog
            End If
            Return defaultInstance
        End Get
    End Property

    Private Shared Sub defaultInstance_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        defaultInstance = Nothing
    End Sub

#End Region
    ''' <summary>
    ''' Holds the header read most recently. After the list is built it is the last project fetched,
    ''' and after a selection it is the selected project's header.
    ''' </summary>
    Private myProjectHeader As New ProjectHeader
    Public Sub OpenProjectDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clearing first means the list holds only the names SetUpProjectList adds.
        lstProjects.Items.Clear()
        SetUpProjectList()
    End Sub

    Private Sub SetUpProjectList()
        ' The next project number serves as the count of stored IDs. If it returns 3, headers 0, 1
        ' and 2 are read, and any header whose name equals the open project's name is skipped.
        Dim numProjects As Integer = MainUserControl.Default.myCurrentProject.ProjectLibrary.GetNextProjectNumber

        For i As Integer = 0 To numProjects - 1
            myProjectHeader = MainUserControl.Default.myCurrentProject.ProjectLibrary.GetProjectHeader(i)
            If myProjectHeader.ProjectName <> MainUserControl.Default.myCurrentProject.ProjectName Then
                lstProjects.Items.Add(myProjectHeader.ProjectName)
            End If
        Next
    End Sub

    Public Sub btnOpenProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Any index other than -1 means the selection handler has already loaded myProjectHeader
        ' for that name.
        If lstProjects.SelectedIndex = -1 Then
            MessageBox.Show(Language.GetString(50), Language.GetString(38), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        MainUserControl.Default.txtDate.Text = myProjectHeader.myDate
        MainUserControl.Default.txtProjectName.Text = myProjectHeader.ProjectName
        MainUserControl.Default.txtQuoteNumber.Text = myProjectHeader.QuoteNumber
        MainUserControl.Default.txtResponsibleSales.Text = myProjectHeader.ResponsibleSales
        ' The project number comes from myProjectHeader. The header's text fields are copied from
        ' this dialog's boxes, which the selection handler filled from that same header.
        MainUserControl.Default.myCurrentProject.Header.myProjectNumber = myProjectHeader.myProjectNumber
        MainUserControl.Default.myCurrentProject.Header.ProjectName = txtProjectName.Text
        MainUserControl.Default.myCurrentProject.Header.QuoteNumber = txtQuoteNumber.Text
        MainUserControl.Default.myCurrentProject.Header.myDate = txtDate.Text
        MainUserControl.Default.myCurrentProject.Header.ResponsibleSales = txtResponsibleSales.Text
        ' The grid is rebound after OpenProject so that it shows the opened project's dataset.
        MainUserControl.Default.myCurrentProject.OpenProject(myProjectHeader.myProjectNumber)
        MainUserControl.Default.grdProject.DataSource = MainUserControl.Default.myCurrentProject.ProjectDataSet
        MainUserControl.Default.SetUserChanges(False)
        Me.Close()
    End Sub

    Public Sub lstProjects_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If lstProjects.SelectedItem Is Nothing Then
            Exit Sub
        End If

        Dim selectedProject As String = lstProjects.SelectedItem.ToString
        ' The list shows names only, so the stored ID is looked up again by name.
        Dim id As Integer = MainUserControl.Default.myCurrentProject.ProjectLibrary.ProjectNameExists(selectedProject)

        myProjectHeader = MainUserControl.Default.myCurrentProject.ProjectLibrary.GetProjectHeader(id)
        txtDate.Text = myProjectHeader.myDate
        txtProjectName.Text = myProjectHeader.ProjectName
        txtQuoteNumber.Text = myProjectHeader.QuoteNumber
        txtResponsibleSales.Text = myProjectHeader.ResponsibleSales
    End Sub

End Class

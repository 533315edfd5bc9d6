' Lists the projects in the shared project library except the one currently open, shows the header
' fields of the project picked in the list, and deletes that project after a yes/no confirmation.
' All data comes from MainUserControl.Default.myCurrentProject and its ProjectLibrary. The field
' myProjectHeader holds whichever header was read last, so the delete button acts on the header
' loaded by the most recent selection. After a deletion, the library's info tables and the open
' project's rows are renumbered, the open project's own number is shifted down if it sat above the
' removed one, and the list is rebuilt.
Imports System.ComponentModel
Imports System.Text
Imports System.Resources
Imports System.Threading
Imports System.Drawing.Printing
Imports System.Drawing.SystemColors
Imports System.Char
Imports DRALAREN_Damper_Selector_Database.ProjectLibrary
Imports DRALAREN_Damper_Selector_Database.ProjectData
Imports DRALAREN_Damper_Selector.Languages
Public Class DeleteProjectDialog
    Inherits LanguageHandlingForm
    ''' <summary>
    ''' Overwritten on every pass of SetUpProjectList, so it matches the list selection only once a
    ''' SelectedIndexChanged event has reloaded it.
    ''' </summary>
    Private myProjectHeader As New ProjectHeader

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If defaultInstance Is Nothing Then
            defaultInstance = Me
            AddHandler FormClosed, AddressOf defaultInstance_FormClosed
        End If

        ' Resources are looked up for the UI culture of the constructing thread, so the dialog's
        ' texts follow the language active when it was created.
        Dim LanguageResources As ComponentResourceManager = New DRALARENComponentResourceManager(Me.GetType(), Thread.CurrentThread.CurrentUICulture)
        UpdateLanguage(LanguageResources)
    End Sub

    Private Shared defaultInstance As DeleteProjectDialog

    Public Shared ReadOnly Property [Default]() As DeleteProjectDialog
        Get

            If (defaultInstance Is Nothing) Then
                defaultInstance = New DeleteProjectDialog()
            End If

            Return defaultInstance
        End Get
    End Property

    Private Shared Sub defaultInstance_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)

        defaultInstance = Nothing

    End Sub

    Dim m_sConn1 As String

    Public Sub DeleteProjectDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_sConn1 = MainUserControl.Default.myCurrentProject.ProjectLibrary.m_sConn1
        lstProjects.Items.Clear()
        SetUpProjectList()
    End Sub
    Private Sub SetUpProjectList()
        ' The next project number is treated as the count of stored projects, so indices 0 to
        ' count-1 are visited; with a count of 0 the loop does nothing and the list stays empty.
        Dim mycount As Integer = MainUserControl.Default.myCurrentProject.ProjectLibrary.GetNextProjectNumber()
        lstProjects.Items.Clear()
        For i As Integer = 0 To mycount - 1
            myProjectHeader = MainUserControl.Default.myCurrentProject.ProjectLibrary.GetProjectHeader(i)
            ' The open project is filtered out by name, so it never appears as a choice.
            If myProjectHeader.ProjectName <> MainUserControl.Default.myCurrentProject.ProjectName Then
                lstProjects.Items.Add(myProjectHeader.ProjectName)
            End If
        Next
    End Sub
    Public Sub lstProjects_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstProjects.SelectedIndexChanged
        If lstProjects.SelectedItem Is Nothing Then
            Return
        End If
        Dim projectname As String = lstProjects.SelectedItem.ToString
        ' The returned value is used as the project number of the chosen name and passed straight
        ' to GetProjectHeader.
        Dim projectnumber As Integer = MainUserControl.Default.myCurrentProject.ProjectLibrary.ProjectNameExists(projectname)
        myProjectHeader = MainUserControl.Default.myCurrentProject.ProjectLibrary.GetProjectHeader(projectnumber)
        txtDate.Text = myProjectHeader.myDate
        txtProjectName.Text = myProjectHeader.ProjectName
        txtQuoteNumber.Text = myProjectHeader.QuoteNumber
        txtResponsibleSales.Text = myProjectHeader.ResponsibleSales
    End Sub

    Public Sub btnDeleteProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteProject.Click
        If lstProjects.SelectedIndex = -1 Then
            MessageBox.Show(Language.GetString(49), Language.GetString(38), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        ' The number comes from the loaded header, not the list position, because the list skips
        ' the open project; with project 1 open, list position 1 holds project 2.
        Dim ProjectIndex As Integer = myProjectHeader.myProjectNumber
        ' A second guard against deleting the project that is currently open.
        If ProjectIndex = MainUserControl.Default.myCurrentProject.Header.myProjectNumber Then
            MessageBox.Show(Language.GetString(71), Language.GetString(18), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Dim result As DialogResult = MessageBox.Show(Language.GetString(9) + txtProjectName.Text + "?", Language.GetString(18), _
                                                         MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            Select Case result
                Case DialogResult.Yes
                    MainUserControl.Default.myCurrentProject.ProjectLibrary.DeleteProjectInfoTable(ProjectIndex)
                    MainUserControl.Default.myCurrentProject.ProjectLibrary.ReNumberProjectInfoTables()
                    ' Example: project 3 is open and project 1 is deleted; renumbering moves the
                    ' open project to 2, so its header number is decremented to match, while
                    ' deleting project 4 leaves it at 3.
                    If ProjectIndex < MainUserControl.Default.myCurrentProject.Header.myProjectNumber Then
                        MainUserControl.Default.myCurrentProject.Header.myProjectNumber -= 1
                    End If
                    MainUserControl.Default.myCurrentProject.DeleteProjectTable(ProjectIndex)
                    ' Rows are renumbered against the library count read after the deletion, so
                    ' both stores use the same numbering.
                    MainUserControl.Default.myCurrentProject.ReNumberProjectRows(MainUserControl.Default.myCurrentProject.ProjectLibrary.GetNextProjectNumber())
                    ' Rebuilding the list clears the selection, so another deletion needs a fresh
                    ' pick.
                    SetUpProjectList()
                Case DialogResult.No
            End Select
        End If
    End Sub
End Class

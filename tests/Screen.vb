Imports System.Reflection
Imports DRALAREN_Damper_Selector_Database

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The main screen as the program builds it (MainForm.Default) on the test databases, reset to no
''' project, and the answers that a user gives to the message boxes and dialogs a handler opens.
''' </summary>
Public Module Screen

    Private ReadOnly screenForm As MainForm = Start()

    ''' <summary>
    ''' Points the program's three databases at the test databases, then builds and shows the window.
    ''' </summary>
    Private Function Start() As MainForm
        For Each name As String In {"DamperDatabase", "SavedProjects", "ProjectHeaders"}
            BrameNex.My.Settings.Default(name & "ConnectionString") = "Host=localhost;Username=dralaren;Password=dralaren;Database=" & name.ToLower() & "_test"
        Next
        MainForm.Default.Show()
        Return MainForm.Default
    End Function

    Public ReadOnly Property Main As MainUserControl
        Get
            Return screenForm.muc
        End Get
    End Property

    ''' <summary>
    ''' Drops every stored project of the test databases and opens no project.
    ''' </summary>
    Public Sub Reset()
        For Each dialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(form) form IsNot screenForm).ToList()
            dialog.Close()
        Next
        Execute(BrameNex.My.Settings.Default.SavedProjectsConnectionString, "DROP TABLE IF EXISTS project0, project1, project2, project3")
        Execute(BrameNex.My.Settings.Default.ProjectHeadersConnectionString, "DROP TABLE IF EXISTS projectinfo0, projectinfo1, projectinfo2, projectinfo3; UPDATE projectnumber SET nextnumber = 0")
        Main.myCurrentProject.Header = New ProjectLibrary.ProjectHeader
        Main.myCurrentProject.ProjectDataSet.Tables("Project").Clear()
        For Each box As TextBox In {Main.txtProjectName, Main.txtQuoteNumber, Main.txtDate, Main.txtResponsibleSales}
            box.Text = ""
        Next
        Main.SetUserChanges(False)
    End Sub

    ''' <summary>
    ''' Runs action and answers each message box or dialog that it opens with answer; returns what
    ''' each showed: a message box its text, a dialog its type name.
    ''' </summary>
    Public Function Answering(ByVal answer As DialogResult, ByVal action As Action) As List(Of String)
        Dim shown As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.Modal AndAlso f.DialogResult = DialogResult.None Then
                                           Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                           shown.Add(If(text Is Nothing, f.GetType().Name, CStr(text.GetValue(f))))
                                           f.DialogResult = answer
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return shown
    End Function
End Module

''' <summary>
''' What a user does on the main screen and in the project dialogs, through their own handlers.
''' </summary>
Public Module User

    ''' <summary>
    ''' New, the fields filled after name, then Create; returns the messages shown.
    ''' </summary>
    Public Function CreateProject(ByVal name As String, Optional ByVal answer As DialogResult = DialogResult.OK) As List(Of String)
        Dim dialog As NewProjectDialog = NewProjectDialog.Default
        dialog.Show()
        dialog.txtProjectName.Text = name
        dialog.txtQuoteNumber.Text = "Q-" & name
        dialog.txtDate.Text = "2026-12-15"
        dialog.txtResponsibleSales.Text = "Sales " & name
        Return Answering(answer, Sub() dialog.btnCreateProject_Click(Nothing, Nothing))
    End Function

    Public Function SaveProjectAs(ByVal name As String, Optional ByVal answer As DialogResult = DialogResult.OK) As List(Of String)
        Dim dialog As SaveProjectDialog = SaveProjectDialog.Default
        dialog.Show()
        dialog.txtProjectName.Text = name
        Return Answering(answer, Sub() dialog.btnSaveProject_Click(Nothing, Nothing))
    End Function

    ''' <summary>
    ''' Picks the catalogue's damper of that name and size, types the air flow, picks its unit
    ''' and adds it.
    ''' </summary>
    Public Sub AddDamper(ByVal damper As String, ByVal airFlow As String, ByVal unit As String)
        Main.lstDampers.SelectedItem = Main.lstDampers.Items.Cast(Of Object).Single(Function(item) item.ToString() = damper)
        Main.tbAirFlow.Text = airFlow
        Main.cmbAirFlow.SelectedItem = unit
        Main.btnAdd_Click(Nothing, Nothing)
    End Sub

    Public Sub EnterPassword(ByVal password As String)
        Dim dialog As New ModeSelect
        dialog.Show()
        dialog.Controls("tbPassword").Text = password
        CType(dialog.Controls("btnEnter"), Button).PerformClick()
    End Sub

    Public Function GridColumn(ByVal column As String) As String()
        Return (From row As DataGridViewRow In Main.grdProject.Rows Select CStr(row.Cells(column).FormattedValue)).ToArray()
    End Function

    Public Function StoredRows(ByVal projectNumber As Integer) As Integer
        Return CInt(Execute(BrameNex.My.Settings.Default.SavedProjectsConnectionString, "SELECT count(*) FROM project" & projectNumber))
    End Function
End Module

Imports DRALAREN_Damper_Selector.Dampers
Imports DRALAREN_Damper_Selector.Languages
Imports DRALAREN_Damper_Selector_Database

''' <summary>
''' The main screen: the open project's header and rows, the damper catalogue and the menu that
''' opens the dialogs.
''' </summary>
Public Class MainUserControl

    ''' <summary>
    ''' The window that holds the main screen and ends the program.
    ''' </summary>
    Public Interface ApplicationControl
        Sub CloseApplication(ByVal uc As UserControl)
    End Interface

    ''' <summary>
    ''' Holds the first instance built by any means; the dialogs reach the main screen through it.
    ''' </summary>
    Private Shared defaultInstance As MainUserControl

    Public myDamper As FireDamperBase
    Public myCurrentProject As New ProjectData

    Private userChanges As Boolean

    Public Sub New()
        InitializeComponent()

        If defaultInstance Is Nothing Then
            defaultInstance = Me
        End If

        Dim resources As New DRALARENComponentResourceManager(Me.GetType, Threading.Thread.CurrentThread.CurrentUICulture)
        resources.ApplyResources(Me, "$this")

        ModeSelect.GetRegisteredPricingVersion()
        tbDiscount.Text = Convert.ToString(Language.CustomerDiscount)

        cmbAirFlow.SelectedIndex = 0
        lstDampers.Items.AddRange(FireDamperBase.GetCatalogue().ToArray())
        lstDampers.SelectedIndex = 0

        grdProject.DataSource = myCurrentProject.ProjectDataSet
        grdProject.DataMember = "Project"
    End Sub

    Public Shared ReadOnly Property [Default]() As MainUserControl
        Get
            If defaultInstance Is Nothing Then
                defaultInstance = New MainUserControl
            End If
            Return defaultInstance
        End Get
    End Property

    Public Sub SetUserChanges(ByVal changes As Boolean)
        userChanges = changes
    End Sub

    Public Sub UpdateDrawLogo(ByVal draw As Boolean)
        picLogo.Visible = draw
    End Sub

    ''' <summary>
    ''' Asks whether unsaved changes are to be saved, then ends the program.
    ''' </summary>
    Public Sub MainForm_Closing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        If userChanges AndAlso MessageBox.Show(Language.GetString(66), Language.GetString(44), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            mnuSave_Click(sender, e)
        End If
        ' Application.Exit in CloseApplication closes the window again, which runs this handler a
        ' second time: by then nothing is unsaved and the main screen is off the window.
        userChanges = False
        Dim application As ApplicationControl = TryCast(ParentForm, ApplicationControl)
        If application IsNot Nothing Then
            application.CloseApplication(Me)
        End If
    End Sub

    Private Sub lstDampers_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstDampers.SelectedIndexChanged
        myDamper = CType(lstDampers.SelectedItem, FireDamperBase)
    End Sub

    Public Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        Dim airFlow As Double = Double.Parse(tbAirFlow.Text)
        Dim pressureDrop As Double = myDamper.PressureDrop(PrintDialog.CalculateAirflow(airFlow))
        myCurrentProject.ProjectDataSet.Tables("Project").Rows.Add(myDamper.Name, myDamper.Size, tbAirFlow.Text & " " & cmbAirFlow.Text, Math.Round(pressureDrop, 1), myDamper.Price)
        SetUserChanges(True)
    End Sub

    Private Sub mnuNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuNew.Click
        NewProjectDialog.Default.ShowDialog()
    End Sub

    Private Sub mnuOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpen.Click
        OpenProjectDialog.Default.ShowDialog()
    End Sub

    ''' <summary>
    ''' Stores the rows under the open project's own number; with no project yet, Save as opens.
    ''' </summary>
    Public Sub mnuSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSave.Click
        If myCurrentProject.Header.myProjectNumber = -1 Then
            SaveProjectDialog.Default.ShowDialog()
        Else
            myCurrentProject.SaveProject()
            SetUserChanges(False)
        End If
    End Sub

    Private Sub mnuSaveAs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSaveAs.Click
        SaveProjectDialog.Default.ShowDialog()
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDelete.Click
        DeleteProjectDialog.Default.ShowDialog()
    End Sub

    Private Sub mnuPrintProject_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPrintProject.Click
        Dim dialog As New PrintDialog(PrintDialog.PrintOperation.PrintProject)
        dialog.ShowDialog()
    End Sub

    Private Sub mnuPrintDamper_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPrintDamper.Click
        Dim dialog As New PrintDialog(PrintDialog.PrintOperation.PrintDamper)
        dialog.ShowDialog()
    End Sub

    Private Sub mnuPassword_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPassword.Click
        Dim dialog As New ModeSelect
        dialog.ShowDialog()
    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExit.Click
        ParentForm.Close()
    End Sub
End Class

Imports DRALAREN_Damper_Selector.Languages

''' <summary>
''' Jobs 4 to 8: new, save as, save, open and delete, on the test databases.
''' </summary>
Public Class ProjectTests

    Private ReadOnly Property Library As DRALAREN_Damper_Selector_Database.ProjectLibrary
        Get
            ' The library of the project that the main screen currently holds, read again on each
            ' use.
            Return Main.myCurrentProject.ProjectLibrary
        End Get
    End Property

    Public Sub New()
        Screen.Reset()
    End Sub

    <Fact>
    Public Sub NewProjectIsStoredUnderTheNextNumberAndShown()
        ' CreateProject returns the messages shown while creating. An empty result means nothing
        ' was refused or asked.
        Assert.Empty(CreateProject("Alpha"))
        Assert.Empty(CreateProject("Beta"))

        ' Alpha took number 0 and Beta number 1, so the open project is 1 and the next free number
        ' is 2.
        Assert.Equal(1, Main.myCurrentProject.Header.myProjectNumber)
        Assert.Equal({"Beta", "Q-Beta", "2026-12-15", "Sales Beta"}, {Main.txtProjectName.Text, Main.txtQuoteNumber.Text, Main.txtDate.Text, Main.txtResponsibleSales.Text})
        Assert.Equal(2, Library.GetNextProjectNumber())
        Assert.Equal("Q-Alpha", Library.GetProjectHeader(0).QuoteNumber)
        Assert.Equal(0, StoredRows(1))
    End Sub

    <Fact>
    Public Sub NewProjectRefusesAnEmptyOrOpenNameAndAsksBeforeReusingAStoredOne()
        CreateProject("Alpha")
        CreateProject("Beta")

        ' An empty name and the open project's name are refused. A name stored under another
        ' number brings a question, and answering No keeps Beta open under number 1.
        Assert.Equal({Language.GetString(48)}, CreateProject(""))
        Assert.Equal({"Beta " & Language.GetString(1)}, CreateProject("Beta"))
        Assert.Equal({Language.GetString(4) & " Alpha " & Language.GetString(2)}, CreateProject("Alpha", DialogResult.No))
        Assert.Equal(1, Main.myCurrentProject.Header.myProjectNumber)
        Assert.Equal("Beta", Main.txtProjectName.Text)

        AddDamper("FD60 400 x 400", "1800", "m³/h")
        ' Answering Yes reuses Alpha's number 0 instead of taking a new one. It empties the grid
        ' and leaves the next free number at 2.
        CreateProject("Alpha", DialogResult.Yes)
        Assert.Empty(GridColumn("Damper"))
        Assert.Equal(0, Main.myCurrentProject.Header.myProjectNumber)
        Assert.Equal(0, Library.ProjectNameExists("Alpha"))
        ' ProjectNameExists checks numbers 0 and 1: it finds Alpha at 0 and returns -1 for Gamma.
        Assert.Equal(-1, Library.ProjectNameExists("Gamma"))
        Assert.Equal(2, Library.GetNextProjectNumber())
    End Sub

    <Fact>
    Public Sub SaveAsStoresTheRowsAndHeaderUnderTheNewName()
        CreateProject("Alpha")
        AddDamper("FD60 400 x 400", "1800", "m³/h")

        ' Save as under a new name takes the next number, 1, and keeps the open header apart from
        ' the name. So Gamma gets Alpha's quote number and its one row.
        Assert.Empty(SaveProjectAs("Gamma"))

        Assert.Equal(1, Main.myCurrentProject.Header.myProjectNumber)
        Assert.Equal("Gamma", Library.GetProjectHeader(1).ProjectName)
        Assert.Equal("Q-Alpha", Library.GetProjectHeader(1).QuoteNumber)
        Assert.Equal(1, StoredRows(1))
        Assert.Equal(2, Library.GetNextProjectNumber())
    End Sub

    <Fact>
    Public Sub SaveAsRefusesAnEmptyOrOpenNameAndOverwritesAStoredOneOnYes()
        CreateProject("Alpha")
        CreateProject("Beta")
        AddDamper("FD60 400 x 400", "1800", "m³/h")

        Assert.Equal({Language.GetString(48)}, SaveProjectAs(""))
        Assert.Equal({"Beta " & Language.GetString(1)}, SaveProjectAs("Beta"))
        ' The refused saves store nothing under Beta's number 1.
        Assert.Equal(0, StoredRows(1))

        ' On Yes the rows go under Alpha's number 0, which becomes the open project. No new number
        ' is taken.
        Assert.Equal({Language.GetString(4) & " Alpha " & Language.GetString(2)}, SaveProjectAs("Alpha", DialogResult.Yes))
        Assert.Equal(0, Main.myCurrentProject.Header.myProjectNumber)
        Assert.Equal(1, StoredRows(0))
        Assert.Equal(2, Library.GetNextProjectNumber())
    End Sub

    <Fact>
    Public Sub SaveStoresTheRowsUnderTheOpenProjectOrAsksForANameFirst()
        AddDamper("FD60 400 x 400", "1800", "m³/h")
        ' With no project open the number is -1, so Save opens Save as, which is cancelled here.
        ' Answering returns what was shown.
        Assert.Equal({"SaveProjectDialog"}, Answering(DialogResult.Cancel, Sub() Main.mnuSave_Click(Nothing, Nothing)))

        CreateProject("Alpha")
        CreateProject("Beta")
        AddDamper("FD60 400 x 400", "1800", "m³/h")
        AddDamper("FD120 200 x 200", "100", "l/s")
        ' Beta has number 1, so Save stores to it directly without a dialog. The row added before
        ' creating Alpha was cleared when the new project started.
        Assert.Empty(Answering(DialogResult.Cancel, Sub() Main.mnuSave_Click(Nothing, Nothing)))

        Assert.Equal(2, StoredRows(1))
        Assert.Equal(0, StoredRows(0))
    End Sub

    <Fact>
    Public Sub OpenListsTheOtherProjectsAndLoadsThePickedOne()
        CreateProject("Alpha")
        AddDamper("FD120 200 x 200", "100", "l/s")
        Main.mnuSave_Click(Nothing, Nothing)
        CreateProject("Beta")
        Dim dialog As OpenProjectDialog = OpenProjectDialog.Default
        dialog.Show()

        ' The open project, Beta, is not listed.
        Assert.Equal({"Alpha"}, dialog.lstProjects.Items.Cast(Of String))
        ' Clicking Open with nothing picked shows message 50 and leaves Beta open.
        Assert.Equal({Language.GetString(50)}, Answering(DialogResult.OK, Sub() dialog.btnOpenProject_Click(Nothing, Nothing)))
        Assert.Equal("Beta", Main.txtProjectName.Text)

        dialog.lstProjects.SelectedIndex = 0
        ' Picking a project shows its stored header in the dialog before it is opened.
        Assert.Equal("Sales Alpha", dialog.txtResponsibleSales.Text)
        dialog.btnOpenProject_Click(Nothing, Nothing)

        Assert.Equal({"Alpha", "Q-Alpha", "2026-12-15", "Sales Alpha"}, {Main.txtProjectName.Text, Main.txtQuoteNumber.Text, Main.txtDate.Text, Main.txtResponsibleSales.Text})
        Assert.Equal(0, Main.myCurrentProject.Header.myProjectNumber)
        Assert.Equal({"FD120"}, GridColumn("Damper"))
    End Sub

    ''' <summary>
    ''' Default and Show, then a dialog built with New, shown and closed: Default builds a new one.
    ''' </summary>
    Private Sub BuiltWithNewAndClosed(Of T As {Form, New})(ByVal [default] As Func(Of T))
        ' Default is shown and closed first, then a second instance made with New. Default must
        ' still give a usable form afterwards.
        [default]().Show()
        [default]().Close()
        Dim built As New T
        built.Show()
        built.Close()
        Assert.False([default]().IsDisposed)
    End Sub

    <Fact>
    Public Sub AProjectDialogBuiltWithNewIsNoLongerTheDefaultOnceClosed()
        BuiltWithNewAndClosed(Function() NewProjectDialog.Default)
        BuiltWithNewAndClosed(Function() OpenProjectDialog.Default)
        BuiltWithNewAndClosed(Function() SaveProjectDialog.Default)
        BuiltWithNewAndClosed(Function() DeleteProjectDialog.Default)
    End Sub

    <Fact>
    Public Sub DeleteRemovesThePickedProjectAndNumbersTheRestAgain()
        For Each name As String In {"Alpha", "Beta", "Gamma"}
            CreateProject(name)
            AddDamper("FD60 200 x 200", "1", "m³/s")
            Main.mnuSave_Click(Nothing, Nothing)
        Next
        ' Gamma is still open and gets a second row, so it stores 2 rows against 1 each for Alpha
        ' and Beta.
        AddDamper("FD60 200 x 200", "1", "m³/s")
        Main.mnuSave_Click(Nothing, Nothing)
        Dim dialog As DeleteProjectDialog = DeleteProjectDialog.Default
        dialog.Show()

        ' Gamma is open, so it is not listed.
        Assert.Equal({"Alpha", "Beta"}, dialog.lstProjects.Items.Cast(Of String))
        ' Clicking Delete with nothing picked shows message 49. Answering No to the question
        ' deletes nothing, so the next free number stays 3.
        Assert.Equal({Language.GetString(49)}, Answering(DialogResult.OK, Sub() dialog.btnDeleteProject_Click(Nothing, Nothing)))
        dialog.lstProjects.SelectedIndex = 0
        Assert.Equal({Language.GetString(9) & "Alpha?"}, Answering(DialogResult.No, Sub() dialog.btnDeleteProject_Click(Nothing, Nothing)))
        Assert.Equal(3, Library.GetNextProjectNumber())

        dialog.lstProjects.SelectedIndex = 0
        ' Deleting Alpha (number 0) moves Beta to 0 and Gamma to 1, with their row tables, and
        ' sets the next free number to 2.
        Answering(DialogResult.Yes, Sub() dialog.btnDeleteProject_Click(Nothing, Nothing))

        Assert.Equal({"Beta"}, dialog.lstProjects.Items.Cast(Of String))
        Assert.Equal(2, Library.GetNextProjectNumber())
        Assert.Equal({"Beta", "Gamma"}, {Library.GetProjectHeader(0).ProjectName, Library.GetProjectHeader(1).ProjectName})
        ' The open project, Gamma, follows its new number 1.
        Assert.Equal(1, Main.myCurrentProject.Header.myProjectNumber)
        Assert.Equal({1, 2}, {StoredRows(0), StoredRows(1)})
    End Sub
End Class

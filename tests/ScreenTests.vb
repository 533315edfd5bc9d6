Imports DRALAREN_Damper_Selector.Languages

''' <summary>
''' Jobs 1, 2, 3 and 11: the window, the pricing level, adding a damper and the language.
''' </summary>
Public Class ScreenTests

    Public Sub New()
        ' xUnit builds a new instance for each test, so every test starts from an empty project on
        ' the shared MainForm.Default, with project numbering reset to 0.
        Screen.Reset()
    End Sub

    <Fact>
    Public Sub StartShowsTheMainScreenInTheWindow()
        Assert.Equal("Obrevel DRALAREN selector", MainForm.Default.Text)
        Assert.Same(Main, MainUserControl.Default)
        Assert.Contains(Main, MainForm.Default.Controls.Cast(Of Control))
        Assert.Equal({"m³/s", "m³/h", "l/s"}, Main.cmbAirFlow.Items.Cast(Of String))
        Assert.Contains("FD60 400 x 400", Main.lstDampers.Items.Cast(Of Object).Select(Function(item) item.ToString()))
        Assert.Same(Main.lstDampers.SelectedItem, Main.myDamper)
        Assert.Equal(Convert.ToString(Language.CustomerDiscount), Main.tbDiscount.Text)
        Assert.True(Main.picLogo.Visible)
        Assert.NotNull(Main.picLogo.Image)
    End Sub

    ''' <summary>
    ''' Password, a word, Enter; then the discount a new main screen shows, as after a restart.
    ''' </summary>
    Private Function PricingLevelAfter(ByVal password As String) As String()
        EnterPassword(password)
        ' A fresh MainUserControl reads the pricing level only as it is built, so its discount
        ' shows whether the level outlasts the screen that set it.
        Return {Main.tbDiscount.Text, New MainUserControl().tbDiscount.Text}
    End Function

    <Fact>
    Public Sub PasswordSetsThePricingLevelAndKeepsItForTheNextStart()
        Dim discounts() As String = IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Languages", "English.txt"))
        ' Single finds the one line that starts with the level and a tab, then takes the text
        ' after that tab; a missing or repeated level throws and fails the test.
        Dim discount = Function(level As String) discounts.Single(Function(line) line.StartsWith(level & ControlChars.Tab)).Split(ControlChars.Tab)(1)

        Assert.Equal({discount("VIP"), discount("VIP")}, PricingLevelAfter("VIP_PASSWORD_PLACEHOLDER"))
        Assert.Equal({discount("Reseller"), discount("Reseller")}, PricingLevelAfter("RESELLER_PASSWORD_PLACEHOLDER"))
        ' The lowercase word must fall back to Standard, so the password check has to be
        ' case-sensitive.
        Assert.Equal({discount("Standard"), discount("Standard")}, PricingLevelAfter("vip_password_placeholder"))
        ' If the two levels had equal discounts, the Standard check above could not tell a wrong
        ' level from a right one.
        Assert.NotEqual(discount("VIP"), discount("Standard"))
    End Sub

    <Fact>
    Public Sub AddPutsTheDamperAtThatAirFlowIntoTheProject()
        AddDamper("FD60 400 x 400", "1800", "m³/h")
        AddDamper("FD120 600 x 600", "1800", "m³/h")

        Assert.Equal({"FD60", "FD120"}, GridColumn("Damper"))
        Assert.Equal({"400 x 400", "600 x 600"}, GridColumn("Size"))
        Assert.Equal({"1800 m³/h", "1800 m³/h"}, GridColumn("AirFlow"))
        ' zeta * 0.6 * (Q / A)^2 with Q = 0.5 m³/s: 1.2 * 0.6 * (0.5 / 0.16)^2 and 1.3 * 0.6 * (0.5 / 0.36)^2
        Assert.Equal({7.0, 1.5}, Main.myCurrentProject.ProjectDataSet.Tables("Project").Rows.Cast(Of DataRow).Select(Function(row) CDbl(row("PressureDrop"))))
        Assert.Equal({160.0, 330.0}, Main.myCurrentProject.ProjectDataSet.Tables("Project").Rows.Cast(Of DataRow).Select(Function(row) CDbl(row("Price"))))

        CreateProject("Alpha", DialogResult.OK)
        ' Creating a project must empty the grid of the rows added before it.
        Assert.Empty(GridColumn("Damper"))
        AddDamper("FD60 400 x 400", "1800", "m³/h")
        AddDamper("FD120 600 x 600", "1800", "m³/h")
        Main.mnuSave_Click(Nothing, Nothing)
        ' Because Reset set nextnumber to 0, Alpha is stored as project 0, and reopening it
        ' reloads the saved rows from the database.
        Main.myCurrentProject.OpenProject(0)
        Assert.Equal({"FD60", "FD120"}, GridColumn("Damper"))
        Assert.Equal({"7", "1.5"}, GridColumn("PressureDrop"))
    End Sub

    ''' <summary>
    ''' The controls of a form or control, those inside group boxes too, that have a string number.
    ''' </summary>
    Private Function Tagged(ByVal control As Control) As IEnumerable(Of Control)
        ' The check recurses through every child, and it keeps any control whose Tag IsNumeric
        ' accepts.
        Return If(IsNumeric(control.Tag), {control}, {}).Concat(control.Controls.Cast(Of Control).SelectMany(AddressOf Tagged))
    End Function

    <Fact>
    Public Sub EveryControlWithAStringNumberShowsThatString()
        Dim forms() As Control = {MainForm.Default, Main, NewProjectDialog.Default, OpenProjectDialog.Default, SaveProjectDialog.Default, DeleteProjectDialog.Default, New PrintDialog(PrintDialog.PrintOperation.PrintProject), New ModeSelect}
        ' Show raises each dialog's Load event, so any text set there is in place before it is
        ' compared.
        NewProjectDialog.Default.Show()
        OpenProjectDialog.Default.Show()
        SaveProjectDialog.Default.Show()
        DeleteProjectDialog.Default.Show()
        Dim controls As List(Of Control) = forms.SelectMany(AddressOf Tagged).ToList()

        ' This keeps the loop from passing with no controls at all if the search found nothing.
        Assert.Contains(controls, Function(control) control.Name = "lblCustName")
        For Each control As Control In controls
            Assert.NotEqual("", Language.GetString(CInt(control.Tag)))
            Assert.Equal(Language.GetString(CInt(control.Tag)), control.Text)
        Next
    End Sub
End Class

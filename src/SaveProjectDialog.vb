' Collects a project's name, quote number, date and responsible sales person, prefilled from the
' main control's text boxes, then saves the project into the project library. If an entry with the
' same name exists, a Yes/No prompt is shown and Yes overwrites that entry; otherwise the project
' gets a new numbered entry. Both paths write the four values into the project header, copy them
' back to the main control, save the project, rebind the project grid and clear the main control's
' change flag. Callers can reach one shared instance through Default.
Imports DRALAREN_Damper_Selector.Languages

Public Class SaveProjectDialog
    Inherits LanguageHandlingForm

    Private Shared defaultInstance As SaveProjectDialog

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' The first instance built becomes the default. Clearing the field on close makes the next
        ' Default call build a new dialog instead of returning the closed one.
        If defaultInstance Is Nothing Then
            defaultInstance = Me
            AddHandler FormClosed, AddressOf defaultInstance_FormClosed
        End If

        ' The resource manager uses the UI culture that is current when the dialog is built, and
        ' the labels are set from it once, here.
        Dim resources As New DRALARENComponentResourceManager(Me.GetType, Threading.Thread.CurrentThread.CurrentUICulture)
        UpdateLanguage(resources)

    End Sub

    ''' <summary>
    ''' Returns the shared instance, and builds one when none exists yet or the previous default has
    ''' been closed.
    ''' </summary>
    Public Shared ReadOnly Property [Default]() As SaveProjectDialog
        Get
            If defaultInstance Is Nothing Then
                defaultInstance = New SaveProjectDialog
            End If
            Return defaultInstance
        End Get
    End Property

    Private Shared Sub defaultInstance_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        defaultInstance = Nothing
    End Sub

    ''' <summary>
    ''' The main control's values take priority. Quote number, date and responsible sales each fall
    ''' back to the current project's stored value only when the main control's box is empty. The
    ''' project name has no fallback.
    ''' </summary>
    Public Sub SaveProjectDialog_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Me.txtDate.Text = MainUserControl.Default.txtDate.Text
        Me.txtProjectName.Text = MainUserControl.Default.txtProjectName.Text
        Me.txtQuoteNumber.Text = MainUserControl.Default.txtQuoteNumber.Text
        Me.txtResponsibleSales.Text = MainUserControl.Default.txtResponsibleSales.Text

        If txtQuoteNumber.Text = "" Then
            txtQuoteNumber.Text = MainUserControl.Default.myCurrentProject.QuoteNumber
        End If

        If txtDate.Text = "" Then
            txtDate.Text = MainUserControl.Default.myCurrentProject.Date
        End If

        If txtResponsibleSales.Text = "" Then
            txtResponsibleSales.Text = MainUserControl.Default.myCurrentProject.ResponsibleSales
        End If


    End Sub


    Public Sub btnSaveProject_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveProject.Click


        ' An empty name is rejected before any library lookup, so nothing is written.
        If txtProjectName.Text = "" Then
            MessageBox.Show(Language.GetString(48), Language.GetString(37), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If


        ' Saving under the current project's own name stops here with a warning and never reaches
        ' the library.
        If txtProjectName.Text = MainUserControl.Default.myCurrentProject.ProjectName Then
            MessageBox.Show(txtProjectName.Text & " " & Language.GetString(1), Language.GetString(70), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim projectNumber As Integer
        Dim result As DialogResult

        ' A result of -1 means the name is not in the library. Any other value is the existing
        ' entry's number, which the overwrite branch reuses for the record and the header.
        projectNumber = MainUserControl.Default.myCurrentProject.ProjectLibrary.ProjectNameExists(txtProjectName.Text)


        If projectNumber <> -1 Then
            result = MessageBox.Show(Language.GetString(4) & " " & txtProjectName.Text & " " & Language.GetString(2), Language.GetString(44), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            ' Only Yes changes anything. No exits without touching the library, the header or the
            ' main control.
            Select Case result
                Case Windows.Forms.DialogResult.Yes
                    MainUserControl.Default.myCurrentProject.ProjectLibrary.UpdateProjectInformation(projectNumber, txtProjectName.Text, txtQuoteNumber.Text, txtDate.Text, txtResponsibleSales.Text)

                    ' The header takes the overwritten entry's number, the same way the
                    ' new-project branch takes the freshly issued one.
                    MainUserControl.Default.myCurrentProject.Header.myProjectNumber = projectNumber
                    MainUserControl.Default.myCurrentProject.Header.myDate = txtDate.Text
                    MainUserControl.Default.myCurrentProject.Header.ProjectName = txtProjectName.Text
                    MainUserControl.Default.myCurrentProject.Header.QuoteNumber = txtQuoteNumber.Text
                    MainUserControl.Default.myCurrentProject.Header.ResponsibleSales = txtResponsibleSales.Text

                Case Windows.Forms.DialogResult.No
                    Exit Sub
            End Select
        Else

            ' projectNumber is read before UseNextProjectNumber, and that same number is used for the
            ' table, the record and the header.
            projectNumber = MainUserControl.Default.myCurrentProject.ProjectLibrary.GetNextProjectNumber

            MainUserControl.Default.myCurrentProject.ProjectLibrary.UseNextProjectNumber()

            ' The info table is created before the record is added, and both are keyed by the same
            ' new number.
            MainUserControl.Default.myCurrentProject.ProjectLibrary.CreateProjectInfoTable(projectNumber)

            MainUserControl.Default.myCurrentProject.ProjectLibrary.AddProjectInformation(projectNumber, txtProjectName.Text, txtQuoteNumber.Text, txtDate.Text, txtResponsibleSales.Text)

            MainUserControl.Default.myCurrentProject.Header.myProjectNumber = projectNumber
            MainUserControl.Default.myCurrentProject.Header.myDate = txtDate.Text
            MainUserControl.Default.myCurrentProject.Header.ProjectName = txtProjectName.Text
            MainUserControl.Default.myCurrentProject.Header.QuoteNumber = txtQuoteNumber.Text
            MainUserControl.Default.myCurrentProject.Header.ResponsibleSales = txtResponsibleSales.Text

        End If

        ' The main control's boxes are updated so its display, and the next load of this dialog,
        ' show the values just saved.
        MainUserControl.Default.txtProjectName.Text = txtProjectName.Text
        MainUserControl.Default.txtQuoteNumber.Text = txtQuoteNumber.Text
        MainUserControl.Default.txtDate.Text = txtDate.Text
        MainUserControl.Default.txtResponsibleSales.Text = txtResponsibleSales.Text

        ' SaveProject runs only after both branches have filled the header. The grid is then
        ' rebound to the project's dataset, and the change flag is cleared last.
        MainUserControl.Default.myCurrentProject.SaveProject()
        MainUserControl.Default.grdProject.DataSource = MainUserControl.Default.myCurrentProject.ProjectDataSet
        MainUserControl.Default.Update()
        MainUserControl.Default.SetUserChanges(False)

        Me.Close()

    End Sub

End Class

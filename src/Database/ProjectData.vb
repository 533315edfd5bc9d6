Namespace Global.DRALAREN_Damper_Selector_Database

    ''' <summary>
    ''' The open project: its header and its damper rows. The rows are stored in the SavedProjects
    ''' database, one table a project, project followed by the project's number.
    ''' </summary>
    Public Class ProjectData

        Public ProjectLibrary As New ProjectLibrary
        Public Header As New ProjectLibrary.ProjectHeader
        Public ProjectDataSet As New DataSet

        Private m_sConn As String = Global.BrameNex.My.Settings.Default.SavedProjectsConnectionString

        Public Sub New()
            Dim table As DataTable = ProjectDataSet.Tables.Add("Project")
            table.Columns.Add("Damper", GetType(String))
            table.Columns.Add("Size", GetType(String))
            table.Columns.Add("AirFlow", GetType(String))
            table.Columns.Add("PressureDrop", GetType(Double))
            table.Columns.Add("Price", GetType(Double))
        End Sub

        Public ReadOnly Property ProjectName() As String
            Get
                Return Header.ProjectName
            End Get
        End Property

        Public ReadOnly Property QuoteNumber() As String
            Get
                Return Header.QuoteNumber
            End Get
        End Property

        Public ReadOnly Property [Date]() As String
            Get
                Return Header.myDate
            End Get
        End Property

        Public ReadOnly Property ResponsibleSales() As String
            Get
                Return Header.ResponsibleSales
            End Get
        End Property

        ''' <summary>
        ''' Starts a project with no rows under the next free number, which it takes.
        ''' </summary>
        Public Sub NewProject(ByVal projectName As String, ByVal quoteNumber As String, ByVal projectDate As String, ByVal responsibleSales As String)
            ProjectDataSet.Tables("Project").Clear()
            Header = New ProjectLibrary.ProjectHeader With {.myProjectNumber = ProjectLibrary.GetNextProjectNumber(), .ProjectName = projectName, .QuoteNumber = quoteNumber, .myDate = projectDate, .ResponsibleSales = responsibleSales}
            ProjectLibrary.UseNextProjectNumber()
        End Sub

        Public Sub CreateProjectFile(ByVal projectNumber As Integer)
            Execute(m_sConn, "CREATE TABLE IF NOT EXISTS project" & projectNumber & " (damper text, size text, airflow text, pressuredrop double precision, price double precision)")
        End Sub

        Public Sub OpenProject(ByVal projectNumber As Integer)
            ProjectDataSet.Tables("Project").Clear()
            Fill(m_sConn, "SELECT damper, size, airflow, pressuredrop, price FROM project" & projectNumber, ProjectDataSet.Tables("Project"))
        End Sub

        ''' <summary>
        ''' Stores the rows under the header's project number, in place of those stored there.
        ''' </summary>
        Public Sub SaveProject()
            CreateProjectFile(Header.myProjectNumber)
            DeleteProjectRows(Header.myProjectNumber)
            For Each row As DataRow In ProjectDataSet.Tables("Project").Rows
                Execute(m_sConn, "INSERT INTO project" & Header.myProjectNumber & " VALUES (@p0, @p1, @p2, @p3, @p4)", row.ItemArray)
            Next
        End Sub

        Public Sub DeleteProjectRows(ByVal projectNumber As Integer)
            Execute(m_sConn, "DELETE FROM project" & projectNumber)
        End Sub

        Public Sub DeleteProjectTable(ByVal projectNumber As Integer)
            Execute(m_sConn, "DROP TABLE IF EXISTS project" & projectNumber)
        End Sub

        ''' <summary>
        ''' Numbers the row tables 0 to projectCount - 1 again after a delete left one gap.
        ''' </summary>
        Public Sub ReNumberProjectRows(ByVal projectCount As Integer)
            ReNumberTables(m_sConn, "project", projectCount)
        End Sub
    End Class
End Namespace

Namespace Global.DRALAREN_Damper_Selector_Database

    ''' <summary>
    ''' The stored projects' headers in the ProjectHeaders database: one table a project,
    ''' projectinfo followed by the project's number, and the next free number in projectnumber.
    ''' </summary>
    Public Class ProjectLibrary

        Public Class ProjectHeader
            Public myProjectNumber As Integer = -1
            Public ProjectName As String = ""
            Public QuoteNumber As String = ""
            Public myDate As String = ""
            Public ResponsibleSales As String = ""
        End Class

        Public m_sConn1 As String = Global.BrameNex.My.Settings.Default.ProjectHeadersConnectionString

        ''' <summary>
        ''' The number the next new project gets; the projects are numbered 0 to this number - 1.
        ''' </summary>
        Public Function GetNextProjectNumber() As Integer
            Return CInt(Execute(m_sConn1, "SELECT nextnumber FROM projectnumber"))
        End Function

        Public Sub UseNextProjectNumber()
            Execute(m_sConn1, "UPDATE projectnumber SET nextnumber = nextnumber + 1")
        End Sub

        ''' <summary>
        ''' The number of the stored project with this name, or -1 when there is none.
        ''' </summary>
        Public Function ProjectNameExists(ByVal projectName As String) As Integer
            For i As Integer = 0 To GetNextProjectNumber() - 1
                If GetProjectHeader(i).ProjectName = projectName Then
                    Return i
                End If
            Next
            Return -1
        End Function

        Public Function GetProjectHeader(ByVal projectNumber As Integer) As ProjectHeader
            Dim table As New DataTable
            Fill(m_sConn1, "SELECT projectname, quotenumber, projectdate, responsiblesales FROM projectinfo" & projectNumber, table)
            Dim row As DataRow = table.Rows(0)
            Return New ProjectHeader With {.myProjectNumber = projectNumber, .ProjectName = CStr(row(0)), .QuoteNumber = CStr(row(1)), .myDate = CStr(row(2)), .ResponsibleSales = CStr(row(3))}
        End Function

        Public Sub CreateProjectInfoTable(ByVal projectNumber As Integer)
            Execute(m_sConn1, "CREATE TABLE projectinfo" & projectNumber & " (projectname text, quotenumber text, projectdate text, responsiblesales text)")
        End Sub

        Public Sub AddProjectInformation(ByVal projectNumber As Integer, ByVal projectName As String, ByVal quoteNumber As String, ByVal projectDate As String, ByVal responsibleSales As String)
            Execute(m_sConn1, "INSERT INTO projectinfo" & projectNumber & " VALUES (@p0, @p1, @p2, @p3)", projectName, quoteNumber, projectDate, responsibleSales)
        End Sub

        Public Sub UpdateProjectInformation(ByVal projectNumber As Integer, ByVal projectName As String, ByVal quoteNumber As String, ByVal projectDate As String, ByVal responsibleSales As String)
            Execute(m_sConn1, "UPDATE projectinfo" & projectNumber & " SET projectname = @p0, quotenumber = @p1, projectdate = @p2, responsiblesales = @p3", projectName, quoteNumber, projectDate, responsibleSales)
        End Sub

        Public Sub DeleteProjectInfoTable(ByVal projectNumber As Integer)
            Execute(m_sConn1, "DROP TABLE projectinfo" & projectNumber)
        End Sub

        ''' <summary>
        ''' Numbers the remaining projects 0 to count - 1 again after a delete.
        ''' </summary>
        Public Sub ReNumberProjectInfoTables()
            Execute(m_sConn1, "UPDATE projectnumber SET nextnumber = @p0", ReNumberTables(m_sConn1, "projectinfo", GetNextProjectNumber() - 1))
        End Sub
    End Class
End Namespace

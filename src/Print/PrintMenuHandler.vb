Imports System.Drawing.Printing
Imports DRALAREN_Damper_Selector.Dampers
Imports DRALAREN_Damper_Selector.Languages

Namespace Global.DRALAREN_Damper_Selector_print

    ''' <summary>
    ''' Prints the project or one damper as lines of text on the default printer, going on to a
    ''' next page when a page is full.
    ''' </summary>
    Public Class PrintMenuHandler

        ''' <summary>
        ''' Lines to print, in order. Both Print methods append to this list before they print.
        ''' </summary>
        Private lines As New List(Of String)
        ''' <summary>
        ''' Index of the first line not yet drawn. It carries over from one PrintPage call to the
        ''' next, so each page starts where the last one stopped.
        ''' </summary>
        Private nextLine As Integer

        Public Sub PrintProject(ByVal data As PrintData, ByVal grid As DataGridView)
            AddBlocks(data)
            ' The header row is the grid's column headers joined by three spaces, the same
            ' separator the rows use. Columns line up with their headers by order only, not by
            ' width.
            lines.Add(String.Join("   ", From column As DataGridViewColumn In grid.Columns Select column.HeaderText))
            For Each row As DataGridViewRow In grid.Rows
                ' FormattedValue is the text the grid shows. A pressure drop rounded to a whole
                ' number therefore prints as, for example, 6 and not 6.0.
                lines.Add(String.Join("   ", From cell As DataGridViewCell In row.Cells Select CStr(cell.FormattedValue)))
            Next
            Print()
        End Sub

        Public Sub PrintDamper(ByVal data As PrintData, ByVal damper As FireDamperBase, ByVal airFlow As Double, ByVal calculatedAirFlow As Double, ByVal airFlowUnit As String, ByVal maxPressureDrop As Integer, ByVal minPressureDrop As Integer, ByVal discountFactor As Double)
            AddBlocks(data)
            lines.Add(Language.GetString(62) & ": " & damper.Name)
            lines.Add(Language.GetString(67) & ": " & damper.Size & " mm")
            lines.Add(Language.GetString(63) & ": " & airFlow & " " & airFlowUnit & " = " & calculatedAirFlow & " m³/s")
            ' Pressure drop at the flow in m³/s, with one decimal, followed by the given minimum
            ' to maximum range in brackets.
            lines.Add(Language.GetString(68) & ": " & Format(damper.PressureDrop(calculatedAirFlow), "0.0") & " Pa (" & minPressureDrop & " - " & maxPressureDrop & " Pa)")
            lines.Add(Language.GetString(69) & ": " & Format(damper.Price, "0.00"))
            ' discountFactor is the share of the list price that is paid. A factor of 0.7 prints a
            ' discount of (1 - 0.7) * 100 = 30, and below it a net price of 160 * 0.7 = 112.00 for
            ' a list price of 160.
            lines.Add(Language.GetString(64) & ": " & Format((1 - discountFactor) * 100, "0"))
            lines.Add(Language.GetString(72) & ": " & Format(damper.Price * discountFactor, "0.00"))
            Print()
        End Sub

        Private Sub AddBlocks(ByVal data As PrintData)
            ' Each block is a heading, then its "caption: value" lines, then an empty line that
            ' separates it from the next block.
            lines.AddRange({Language.GetString(57), data.strProjName & ": " & data.txtProjName, data.strProjQuote & ": " & data.txtProjQuote, data.strProjDate & ": " & data.txtProjDate, data.strProjSalesRep & ": " & data.txtProjSalesRep, ""})
            lines.AddRange({Language.GetString(113), data.strCustName & ": " & data.txtCustName, data.strCustPhone & ": " & data.txtCustPhone, data.strCustEmail & ": " & data.txtCustEmail, ""})
            lines.AddRange({Language.GetString(117), data.strCompName & ": " & data.txtCompName, data.strCompEmail & ": " & data.txtCompEmail, data.strCompAddress & ": " & data.txtCompAddress, data.strCompCity & ": " & data.txtCompCity, data.strCompPhone & ": " & data.txtCompPhone, data.strCompFax & ": " & data.txtCompFax, ""})
        End Sub

        Private Sub Print()
            Using document As New PrintDocument
                ' PrintPage is raised once per page until it sets HasMorePages to False. The
                ' document is disposed only after Print returns.
                AddHandler document.PrintPage, AddressOf PrintPage
                document.Print()
            End Using
        End Sub

        Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            Using font As New Font("Arial", 10)
                Dim y As Single = e.MarginBounds.Top
                ' A line is drawn only if its whole height still fits above the bottom margin.
                ' Otherwise the loop ends and that line opens the next page.
                While nextLine < lines.Count AndAlso y + font.GetHeight(e.Graphics) <= e.MarginBounds.Bottom
                    e.Graphics.DrawString(lines(nextLine), font, Brushes.Black, e.MarginBounds.Left, y)
                    y += font.GetHeight(e.Graphics)
                    nextLine += 1
                End While
            End Using
            ' True makes the document raise PrintPage again for another page; False ends the
            ' print.
            e.HasMorePages = nextLine < lines.Count
        End Sub
    End Class
End Namespace

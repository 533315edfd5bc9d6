Imports DRALAREN_Damper_Selector.Languages

''' <summary>
''' Jobs 9 and 10: the print form's Print on the default printer, cups-pdf here, read back from the
''' PDF that it writes.
''' </summary>
Public Class PrintTests

    ''' <summary>
    ''' Folder under the home directory where the printed PDFs are looked for.
    ''' </summary>
    Private ReadOnly pdfFolder As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")

    Public Sub New()
        ' xUnit builds a new instance for each test, so Reset runs before every test.
        Screen.Reset()
    End Sub

    ''' <summary>
    ''' Opens the print form, fills the customer and company blocks, prints, and returns the text
    ''' of the one new PDF.
    ''' </summary>
    Private Function Printed(ByVal operation As PrintDialog.PrintOperation) As String
        IO.Directory.CreateDirectory(pdfFolder)
        ' The PDFs already in the folder are remembered so that the one from this print can be
        ' found by set difference.
        Dim before() As String = IO.Directory.GetFiles(pdfFolder, "*.pdf")
        Dim dialog As New PrintDialog(operation)
        dialog.Show()
        For Each field As String In {"txtCustName", "txtCustPhone", "txtCustEmail", "txtMyComp", "txtEmail", "txtAddress", "txtCity", "txtPhone", "txtFax"}
            ' Substring(3) drops the "txt" prefix, so txtCustName gets "CustName typed", the text
            ' the tests expect after each caption.
            dialog.Controls.Find(field, True)(0).Text = field.Substring(3) & " typed"
        Next
        CType(dialog.Controls("btnPrint"), Button).PerformClick()

        Dim pdf As String = Nothing
        Dim waited As Stopwatch = Stopwatch.StartNew()
        ' Polls every half second for up to 30 seconds. SingleOrDefault gives Nothing while no new
        ' PDF exists and throws if more than one appears.
        While pdf Is Nothing AndAlso waited.Elapsed.TotalSeconds < 30
            Threading.Thread.Sleep(500)
            pdf = IO.Directory.GetFiles(pdfFolder, "*.pdf").Except(before).SingleOrDefault()
        End While
        Assert.NotNull(pdf)
        ' Waits one more second so that pdftotext reads a finished PDF rather than one still being
        ' written.
        Threading.Thread.Sleep(1000)
        ' With "-" as the output file, pdftotext writes the text to standard output. The -layout
        ' option keeps each printed line on one line.
        Dim pdftotext As Process = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Each run of spaces becomes one space, so the three-space column separators and the
        ' layout padding compare as single spaces.
        Return Text.RegularExpressions.Regex.Replace(pdftotext.StandardOutput.ReadToEnd(), " +", " ")
    End Function

    <Fact>
    Public Sub PrintProjectPrintsTheBlocksAndEveryRow()
        CreateProject("Alpha")
        AddDamper("FD60 200 x 200", "0.1", "m³/s")
        AddDamper("FD60 600 x 400", "0.2", "m³/s")
        AddDamper("FD120 400 x 400", "0.3", "m³/s")
        Main.tbAirFlow.Text = ""

        Dim text As String = Printed(PrintDialog.PrintOperation.PrintProject)

        ' The last three entries are grid rows: damper, size, air flow with its unit, rounded
        ' pressure drop and price.
        For Each line As String In {"Project Name: Alpha", "Quote No.: Q-Alpha", "Date: 2026-12-15", "Responsible sales person: Sales Alpha",
                                    "Customer Name: CustName typed", "Customer Telephone: CustPhone typed", "Customer e-mail: CustEmail typed",
                                    "My Company: MyComp typed", "E-mail: Email typed", "Address: Address typed", "City: City typed", "Phone: Phone typed", "Fax: Fax typed",
                                    "FD60 200 x 200 0.1 m³/s 6 95", "FD60 600 x 400 0.2 m³/s 0.5 210", "FD120 400 x 400 0.3 m³/s 3.2 230"}
            Assert.Contains(line, text)
        Next
    End Sub

    <Fact>
    Public Sub PrintProjectGoesOnToANextPageWhenAPageIsFull()
        CreateProject("Alpha")
        For row As Integer = 1 To 70
            AddDamper("FD60 200 x 200", CStr(row), "l/s")
        Next

        ' pdftotext ends each page with a form feed, so two printed pages split into three parts.
        Dim pages() As String = Printed(PrintDialog.PrintOperation.PrintProject).Split(ControlChars.FormFeed)

        Assert.Equal(3, pages.Length)
        Assert.Contains("FD60 200 x 200 1 l/s", pages(0))
        ' Seventy rows plus the three header blocks do not fit on one page, so the last row lands
        ' on the second page.
        Assert.Contains("FD60 200 x 200 70 l/s", pages(1))
    End Sub

    <Fact>
    Public Sub PrintDamperPrintsTheFlowInBothUnitsThePressureDropAndTheNetPrice()
        CreateProject("Alpha")
        ' Switches to the reseller pricing level before printing, so the discount and net price
        ' below come from that level.
        EnterPassword("RESELLER_PASSWORD_PLACEHOLDER")
        AddDamper("FD60 400 x 400", "500", "l/s")

        Dim text As String = Printed(PrintDialog.PrintOperation.PrintDamper)
        EnterPassword("")

        ' 500 l/s prints as 0.5 m³/s. A 30 % discount on the list price of 160 gives the net price
        ' 160 * 0.7 = 112.00.
        For Each line As String In {"Project Name: Alpha", "Customer Name: CustName typed", "Fax: Fax typed",
                                    "Fire damper: FD60", "Size: 400 x 400 mm", "Air flow: 500 l/s = 0.5 m³/s",
                                    "Pressure drop: 7.0 Pa (1 - 250 Pa)", "List price: 160.00", "Discount (%): 30", "Net price: 112.00"}
            Assert.Contains(line, text)
        Next
    End Sub
End Class

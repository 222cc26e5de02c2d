''' <summary>
''' Exercises the fiscal printer buttons through FormDriver. It covers a sale receipt on a plain
''' printer and on an RT-type printer, a non-fiscal receipt, and two Z reports in a row. Every test
''' clicks OpenFP before anything else. Each test then checks either the lines a click adds to the
''' list or the printed text collected from the console.
''' </summary>
Public Class FiscalPrinterFormTests

    <Fact>
    Public Sub FiscalReceiptOnAPlainPrinterComesToItsTotal()
        Using driver As New FormDriver()
            driver.Click(driver.Form.OpenFP)
            Dim log = driver.Click(driver.Form.FiscalReceipt)
            Assert.Contains("Printer is NOT RT model", log)
            Assert.Empty(FormDriver.Errors(log))
            ' The receipt click ends by reading the printer ID, so that query is the last line it
            ' logs.
            Assert.Equal("GetData - Printer ID: ST99000001", log(log.Count - 1))
            Dim printed = driver.Output.ToString()
            Assert.Contains("FiscalPrinter1: TOTAL 60.00", printed)
            Assert.Contains("FiscalPrinter1: NOT PAID 15.00", printed)
            Assert.Contains("FiscalPrinter1: BARCODE 010803111200002801234567890", printed)
            Assert.Contains("FiscalPrinter1: FISCAL RECEIPT 0001 END", printed)
        End Using
    End Sub

    <Fact>
    Public Sub FiscalReceiptOnAnRTModelReturnsAndVoidsItsReceipts()
        ' Setting this variable before FormDriver is built makes the printer report RT type M. The
        ' Finally removes it again, so later tests, which run one at a time, see a plain printer.
        Environment.SetEnvironmentVariable("STANDIN_FISCAL_RT_TYPE", "M")
        Try
            Using driver As New FormDriver()
                driver.Click(driver.Form.OpenFP)
                Dim log = driver.Click(driver.Form.FiscalReceipt)
                Assert.Empty(FormDriver.Errors(log))
                Assert.Contains("RT type : M", log)
                Assert.Contains("Printer Id: 99MST000001", log)
                Assert.Contains("Document returnable", log)
                Assert.Contains("Document voidable", log)
                Assert.Contains("Rec Num: 0003", log)
                Assert.Contains("Total return - daily: 1.50", log)
                Assert.Contains("Total return - grand total: 1.50", log)
                Assert.Contains("Total void - daily: 1.50", log)
                Assert.Contains("Total void - grand total: 1.50", log)
                Assert.Contains("FiscalPrinter1: RETURN DOCUMENT 0002 END", driver.Output.ToString())

                ' A second receipt on the same driver doubles the return grand total, 1.50 + 1.50
                ' = 3.00, so that total carries over between receipts.
                log = driver.Click(driver.Form.FiscalReceipt)
                Assert.Contains("Total return - grand total: 3.00", log)
            End Using
        Finally
            Environment.SetEnvironmentVariable("STANDIN_FISCAL_RT_TYPE", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub NonFiscalReceiptPrintsItsLines()
        Using driver As New FormDriver()
            driver.Click(driver.Form.OpenFP)
            Dim log = driver.Click(driver.Form.NonFiscalReceipt)
            Assert.Equal(8, log.FindAll(Function(l) l = "OK").Count)
            Dim printed = driver.Output.ToString().Split({Environment.NewLine}, StringSplitOptions.None)
            Assert.Equal(5, Array.FindAll(printed, Function(l) l = "FiscalPrinter1: TEST NON FISCAL").Length)
        End Using
    End Sub

    <Fact>
    Public Sub ZReportAdvancesItsNumberAndRestartsTheDay()
        Using driver As New FormDriver()
            driver.Click(driver.Form.OpenFP)
            driver.Click(driver.Form.FiscalReceipt)
            ' The first report counts the one receipt above with its 60.00 sale. The second, with
            ' no receipt in between, shows the numbering moved on to 0002 and every count back at
            ' zero.
            Dim log = driver.Click(driver.Form.ZReport)
            driver.Click(driver.Form.ZReport)
            Assert.Empty(FormDriver.Errors(log))
            ' log(4) is the fifth line added by the first Z report click, and it must hold exactly
            ' twelve digits after the label.
            Assert.Matches("^GetDate: \d{12}$", log(4))
            Dim printed = driver.Output.ToString()
            Assert.Contains("FiscalPrinter1: Z REPORT 0001: RECEIPTS 1, SALES 60.00, RETURNS 0.00, VOIDS 0.00", printed)
            Assert.Contains("FiscalPrinter1: Z REPORT 0002: RECEIPTS 0, SALES 0.00, RETURNS 0.00, VOIDS 0.00", printed)
        End Using
    End Sub

End Class

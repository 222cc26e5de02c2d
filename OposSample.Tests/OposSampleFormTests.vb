<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Checks the open, check and close sequences for the fiscal printer and the line display, the
''' drawer state across two clicks, and the Clear button.
''' </summary>
Public Class OposSampleFormTests

    <Fact>
    Public Sub FiscalPrinterOpensChecksAndCloses()
        Using driver As New FormDriver()
            Dim f = driver.Form
            Assert.Contains("Open/Claim/Enable FiscalPrinter = Success", driver.Click(f.OpenFP))
            Dim check = driver.Click(f.CheckFP)
            Assert.Equal("OK", check(1))
            Assert.Contains("CheckHealthText : Interactive HCheck: Successful", check)
            Assert.Contains("Claimed : True", check)
            Assert.Equal({"<< DISABLE-RELEASE-CLOSE FP >>", "Disable/Release/Close FiscalPrinter", "OK"}, driver.Click(f.CloseFP))
            ' After the close, the same check click fails, and its second log line carries the
            ' error code in place of OK.
            Assert.Equal("ERROR = 101", driver.Click(f.CheckFP)(1))
        End Using
    End Sub

    <Fact>
    Public Sub LineDisplayShowsTextBetweenOpenAndClose()
        Using driver As New FormDriver()
            Dim f = driver.Form
            ' DisplayText clicked before OpenLD fails at its third log line, so the display has to
            ' be opened first.
            Assert.Equal("ERROR = 101", driver.Click(f.DisplayText)(2))
            Assert.Contains("Open/Claim/Enable LineDisplay = Success", driver.Click(f.OpenLD))
            Dim check = driver.Click(f.CheckLD)
            Assert.Equal("OK", check(1))
            Assert.Contains("Rows : 2", check)
            Assert.Equal(4, driver.Click(f.DisplayText).FindAll(Function(l) l = "OK").Count)
            Dim shown = driver.Output.ToString().Split({Environment.NewLine}, StringSplitOptions.None)
            ' The output ends with a line break, so the split leaves an empty last element; with n
            ' elements, the two display rows are elements n-3 and n-2.
            Assert.Equal({"LineDisplay1: |TEST LINE DISPLAY 1 |", "LineDisplay1: |TEST LINE DISPLAY 2 |"}, shown.Skip(shown.Length - 3).Take(2))
            Assert.Equal("OK", driver.Click(f.CloseLD)(2))
            Assert.Equal("ERROR = 101", driver.Click(f.CheckLD)(1))
        End Using
    End Sub

    <Fact>
    Public Sub OpenDrawerTwiceShowsTheDrawerClosedThenOpen()
        Using driver As New FormDriver()
            Dim first = driver.Click(driver.Form.OpenDrawer)
            ' The second click sees the drawer left open by the first, so drawer state persists
            ' between clicks on one driver.
            Dim second = driver.Click(driver.Form.OpenDrawer)
            Assert.Contains("DrawerOpened : False", first)
            Assert.Contains("DrawerOpened : True", second)
            Assert.Equal("OK", first(first.Count - 1))
            Assert.Contains("CashDrawer1: drawer opened", driver.Output.ToString())
        End Using
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheList()
        Using driver As New FormDriver()
            driver.Click(driver.Form.OpenDrawer)
            driver.Click(driver.Form.Clear)
            Assert.Empty(driver.Form.List1.Items)
        End Using
    End Sub

End Class

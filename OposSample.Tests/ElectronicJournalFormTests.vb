''' <summary>
''' Drives the electronic journal query button inside a throwaway working folder. It checks the list
''' log and the two text files the query leaves there, one selected by date range and one by
''' document-number range.
''' </summary>
Public Class ElectronicJournalFormTests

    <Fact>
    Public Sub QueryContentPrintsWritesAndRetrievesTheDaysContent()
        Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Dim previous = Environment.CurrentDirectory
        ' The journal files are read back from folder below, so the working directory is switched
        ' before FormDriver builds the form.
        Environment.CurrentDirectory = folder
        Try
            Using driver As New FormDriver()
                Dim log = driver.Click(driver.Form.QueryContent)
                Assert.Empty(FormDriver.Errors(log))
                Assert.Contains("CapPrintContent : True", log)
                Assert.Contains("RetrieveMarkerByDateTime - date - strFrom: 0001300114", log)
                Assert.Contains("RetrieveMarkerByDateTime - date - strTo: 0004300114", log)
                Assert.Contains("RetrieveMarkerByDateTime - number - strFrom: 0001300114", log)
                Assert.Contains("RetrieveMarkerByDateTime - number - strTo: 0003300114", log)

                ' The date range ends at marker 0004300114 and the number range at 0003300114,
                ' which is why DOC 0004 shows up only in the by-date file.
                Dim byDate = IO.File.ReadAllText(IO.Path.Combine(folder, "ejd300114.txt"))
                Dim byNumber = IO.File.ReadAllText(IO.Path.Combine(folder, "ejn300114.txt"))
                Assert.StartsWith("DOC 0001 2014-01-30", byDate)
                Assert.Contains("DOC 0004 2014-01-30", byDate)
                Assert.DoesNotContain("2014-01-29", byDate)
                Assert.StartsWith("DOC 0001 2014-01-30", byNumber)
                Assert.Contains("DOC 0003 2014-01-30" & Environment.NewLine & "NON FISCAL", byNumber)
                Assert.DoesNotContain("DOC 0004", byNumber)
                Assert.Contains("ElectronicJournal1: Article3                 3.00", driver.Output.ToString())
            End Using
        Finally
            ' This is restored before the delete because Windows will not remove a folder that is
            ' the process's current directory.
            Environment.CurrentDirectory = previous
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

End Class

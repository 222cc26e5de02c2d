''' <summary>
''' Start of OposSample: creates the form and runs it until it closes.
''' </summary>
Module Program

    Sub Main()
        Application.Run(New OposSampleForm())
    End Sub

End Module

''' <summary>
''' Start of OposSample: creates the form, connects its OPOS controls through the ActiveX site
''' (there is no COM here) and runs it until it closes.
''' </summary>
Module Program

    Friend Function CreateForm() As OposSampleForm
        Dim form As New OposSampleForm()
        OposDevices.ActiveXSite.Connect(form)
        Return form
    End Function

    Sub Main()
        Application.Run(CreateForm())
    End Sub

End Module

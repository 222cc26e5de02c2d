''' <summary>
''' Builds both ActiveX wrappers without siting them, so no control is attached, and checks that a
''' method call and a property read each throw an exception naming that member.
''' </summary>
Public Class WrapperTests

    <Fact>
    Public Sub MembersCalledWithoutAControlThrowNamingTheMember()
        Dim drawer As New AxOposCashDrawer_CCO.AxOPOSCashDrawer()
        Dim display As New AxOposLineDisplay_CCO.AxOPOSLineDisplay()

        Dim called = Assert.Throws(Of AxHost.InvalidActiveXStateException)(Function() drawer.OpenDrawer())
        Dim read = Assert.Throws(Of AxHost.InvalidActiveXStateException)(Function() display.Rows)

        Assert.Contains("OpenDrawer", called.ToString())
        Assert.Contains("Rows", read.ToString())
    End Sub

End Class

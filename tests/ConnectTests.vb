Imports EnvDTE
Imports BusinessObjectGenerator

Public Class ConnectTests

    <Fact>
    Public Sub QueryStatusSupportsOnlyItsOwnCommand()
        Dim addIn As New Connect()
        Dim status As vsCommandStatus
        addIn.QueryStatus("BusinessObjectGenerator.Connect.BusinessObjectGenerator", vsCommandStatusTextWanted.vsCommandStatusTextWantedNone, status, Nothing)
        Assert.Equal(vsCommandStatus.vsCommandStatusEnabled Or vsCommandStatus.vsCommandStatusSupported, status)
        addIn.QueryStatus("Other.Connect.Command", vsCommandStatusTextWanted.vsCommandStatusTextWantedNone, status, Nothing)
        Assert.Equal(vsCommandStatus.vsCommandStatusUnsupported, status)
    End Sub

End Class

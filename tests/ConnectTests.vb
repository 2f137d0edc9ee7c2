Imports EnvDTE
Imports Extensibility
Imports BusinessObjectGenerator

''' <summary>The add-in's setup, its command's status and running it, in the Visual Studio stand-in.</summary>
Public Class ConnectTests

    ''' <summary>
    ''' QueryStatus and Exec compare the command name against this full name, and they treat any
    ''' other name as a command that is not theirs.
    ''' </summary>
    Private Const CommandName As String = "BusinessObjectGenerator.Connect.BusinessObjectGenerator"

    <Fact>
    Public Sub SetupPutsTheCommandFirstInTheToolsMenuAndCanRunAgain()
        ' Starting the IDE already runs the add-in's setup once, so the generator command sits
        ' ahead of Options... in the Tools menu.
        Dim ide As VisualStudio.Ide = New Workspace("App").StartIde()
        Assert.Equal({"BusinessObjectGenerator", "Options..."}, ide.Window.ToolsMenu.DropDownItems.Cast(Of ToolStripItem)().Select(Function(item) item.Text))
        ' Running the UI setup a second time must not add another item, so the menu still holds
        ' two entries.
        ide.Connect.OnConnection(ide.Automation, ext_ConnectMode.ext_cm_UISetup, ide.AddIn, New Object() {})
        Assert.Equal(2, ide.Window.ToolsMenu.DropDownItems.Count)
    End Sub

    <Fact>
    Public Sub QueryStatusSupportsOnlyItsOwnCommand()
        Dim addIn As New Connect()
        Dim status As vsCommandStatus
        ' status is passed by reference and the later call reuses the same variable, so the second
        ' assertion shows the value was overwritten and not left at Enabled or Supported.
        addIn.QueryStatus(CommandName, vsCommandStatusTextWanted.vsCommandStatusTextWantedNone, status, Nothing)
        Assert.Equal(vsCommandStatus.vsCommandStatusEnabled Or vsCommandStatus.vsCommandStatusSupported, status)
        addIn.QueryStatus("Other.Connect.Command", vsCommandStatusTextWanted.vsCommandStatusTextWantedNone, status, Nothing)
        Assert.Equal(vsCommandStatus.vsCommandStatusUnsupported, status)
    End Sub

    <Fact>
    Public Sub TheToolsMenuCommandOpensTheGeneratorDialog()
        Dim ide As VisualStudio.Ide = New Workspace("App").StartIde()
        Dim opened As Boolean
        ' The handler closes the dialog as soon as it is seen, so the modal loop that the click
        ' started returns and Gui.Run can finish.
        Gui.WhenShown(Of Form1)(Sub(form)
                                    opened = True
                                    form.Close()
                                End Sub)
        Gui.Run(Sub() ide.Window.ToolsMenu.DropDownItems(0).PerformClick())
        Assert.True(opened)
    End Sub

    <Fact>
    Public Sub ExecLeavesOtherCommandsAndOptionsUnhandled()
        Dim ide As VisualStudio.Ide = New Workspace("App").StartIde()
        ' handled starts True before each call, so a False can only come from Exec setting it. The
        ' ShowHelp option on the add-in's own command is also left unhandled.
        Dim handled As Boolean = True
        ide.Connect.Exec("Other.Connect.Command", vsCommandExecOption.vsCommandExecOptionDoDefault, Nothing, Nothing, handled)
        Assert.False(handled)
        handled = True
        ide.Connect.Exec(CommandName, vsCommandExecOption.vsCommandExecOptionShowHelp, Nothing, Nothing, handled)
        Assert.False(handled)
    End Sub

End Class

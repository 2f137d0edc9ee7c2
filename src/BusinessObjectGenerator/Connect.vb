' Visual Studio add-in that puts one named command on the Tools menu and, when that command runs,
' shows a modal form. OnConnection stores the environment and add-in objects in fields, and in UI
' setup mode registers the command and its menu button. QueryStatus reports that command as
' enabled, and Exec passes the stored objects to Form1. The other lifecycle handlers do nothing.
Imports System
Imports Extensibility
Imports EnvDTE
Imports EnvDTE80
Imports System.Resources
Imports System.Reflection
Imports System.Globalization
Imports System.Windows.Forms
Imports Microsoft.VisualStudio.CommandBars

Public Class Connect
        Implements IDTExtensibility2
        Implements IDTCommandTarget
        ''' <summary>
        ''' Set in OnConnection and later handed to Form1 by Exec, so Exec depends on OnConnection
        ''' having run first.
        ''' </summary>
        Dim _applicationObject As DTE2
        Dim _addInInstance As AddIn
    Sub New()
    End Sub

    Public Sub OnConnection(ByVal application As Object, ByVal connectMode As ext_ConnectMode, ByVal addInInst As Object, ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnConnection
        _applicationObject = CType(application, DTE2)
        _addInInstance = CType(addInInst, AddIn)
        ' The command and its menu button are created only in UI setup mode. Other connect modes
        ' just keep the two references.
        If connectMode = ext_ConnectMode.ext_cm_UISetup Then

            Dim dteCommands As Commands2 = CType(_applicationObject.Commands, Commands2)
            Dim toolsMenuName As String

            Try

                Dim resManager As ResourceManager = New ResourceManager("BusinessObjectGenerator.CommandBar", _
                    System.Reflection.Assembly.GetExecutingAssembly())

                ' The environment's locale picks the resource key. For example, an English locale
                ' gives the key "enTools".
                Dim culture As CultureInfo = New CultureInfo(_applicationObject.LocaleID)

                ' For Chinese, the parent culture's full name becomes the key prefix instead of
                ' the two-letter "zh". This lets the lookup tell Chinese variants apart.
                If (culture.TwoLetterISOLanguageName = "zh") Then
                    Dim parentCultureInfo As CultureInfo = culture.Parent
                    toolsMenuName = resManager.GetString(String.Concat(parentCultureInfo.Name, "Tools"))
                Else
                    toolsMenuName = resManager.GetString(String.Concat(culture.TwoLetterISOLanguageName, "Tools"))
                End If

            Catch e As Exception
                ' If building the culture or reading the resource throws, the English caption
                ' "Tools" is used instead.
                toolsMenuName = "Tools"
            End Try

            Dim allCommandBars As CommandBars = CType(_applicationObject.CommandBars, CommandBars)

            Dim menuBar As Microsoft.VisualStudio.CommandBars.CommandBar = allCommandBars.Item("MenuBar")
            ' The Tools popup is found by its caption, so the localized name has to match the
            ' menu's actual text.
            Dim toolsMenu As CommandBarControl = menuBar.Controls.Item(toolsMenuName)
            Dim toolsCommandBar As CommandBarPopup = CType(toolsMenu, CommandBarPopup)


            Try
                ' Any ArgumentException from registering the command or adding its control is
                ' caught and ignored. Setup then ends without raising an error.
                Dim newCommand As Command = dteCommands.AddNamedCommand2(_addInInstance, _
                    "BusinessObjectGenerator", _
                    "BusinessObjectGenerator", _
                    "Executes the command for BusinessObjectGenerator", _
                    True, _
                    123, _
                    Nothing, _
                    vsCommandStatus.vsCommandStatusSupported Or vsCommandStatus.vsCommandStatusEnabled, _
                    vsCommandStyle.vsCommandStylePictAndText, _
                    EnvDTE80.vsCommandControlType.vsCommandControlTypeButton)

                ' Position 1 puts the button at the top of the Tools menu.
                newCommand.AddControl(toolsCommandBar.CommandBar, 1)

            Catch ae As System.ArgumentException

            End Try

        End If
    End Sub


    Public Sub OnDisconnection(ByVal disconnectMode As ext_DisconnectMode, ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnDisconnection
    End Sub


    Public Sub OnAddInsUpdate(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnAddInsUpdate
    End Sub


    Public Sub OnStartupComplete(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnStartupComplete
    End Sub


    Public Sub OnBeginShutdown(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnBeginShutdown
    End Sub

    Public Sub QueryStatus(ByVal commandName As String, ByVal neededText As EnvDTE.vsCommandStatusTextWanted, _
            ByRef status As EnvDTE.vsCommandStatus, ByRef commandText As Object) Implements EnvDTE.IDTCommandTarget.QueryStatus

        If neededText = EnvDTE.vsCommandStatusTextWanted.vsCommandStatusTextWantedNone Then
            ' The full command name is the add-in's "BusinessObjectGenerator.Connect" prefix plus
            ' the short name registered in OnConnection.
            If commandName = "BusinessObjectGenerator.Connect.BusinessObjectGenerator" Then
                ' The two flags are separate bits, so adding them gives the same value as
                ' combining them with Or.
                status = CType(vsCommandStatus.vsCommandStatusEnabled + vsCommandStatus.vsCommandStatusSupported, EnvDTE.vsCommandStatus)
            Else
                ' When status text is requested instead, status is left as it came in.
                status = vsCommandStatus.vsCommandStatusUnsupported
            End If
        End If
    End Sub

    Public Sub Exec(ByVal commandName As String, ByVal executeOption As EnvDTE.vsCommandExecOption, ByRef varIn As Object, ByRef varOut As Object, ByRef handled As Boolean) Implements EnvDTE.IDTCommandTarget.Exec

        ' Starts as False so that any command or option not matched below is reported as not
        ' handled.
        handled = False

        If executeOption = EnvDTE.vsCommandExecOption.vsCommandExecOptionDoDefault Then
            If commandName = "BusinessObjectGenerator.Connect.BusinessObjectGenerator" Then
                Dim dlg As Form = New Form1(_applicationObject, _addInInstance)
                ' ShowDialog blocks until the form closes. The form is then disposed because a
                ' modal form is not freed when it is closed.
                dlg.ShowDialog()
                dlg.Dispose()
                handled = True
            End If
        End If
    End Sub


End Class

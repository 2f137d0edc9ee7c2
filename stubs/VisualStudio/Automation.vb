' Stand-in for Visual Studio's automation objects, which Connect and Form1 call through the real
' interop interfaces: each is a plain object here, with only the members that they call, reached
' through AutomationObject.
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports EnvDTE
Imports Microsoft.VisualStudio.CommandBars

''' <summary>Implements an automation interface by calling the member of the same name on a plain object.</summary>
Public Class AutomationObject
    Inherits DispatchProxy

    Friend Target As Object

    Public Shared Function Create(Of T)(ByVal target As Object) As T
        Dim proxy As Object = DispatchProxy.Create(Of T, AutomationObject)()
        CType(proxy, AutomationObject).Target = target
        Return CType(proxy, T)
    End Function

    Protected Overrides Function Invoke(ByVal targetMethod As MethodInfo, ByVal args() As Object) As Object
        Dim method As MethodInfo = Target.GetType().GetMethod(targetMethod.Name)
        If method Is Nothing Then Throw New NotImplementedException("The stand-in has no " & targetMethod.DeclaringType.Name & "." & targetMethod.Name)
        Try
            Return method.Invoke(Target, args)
        Catch ex As TargetInvocationException
            ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            Throw
        End Try
    End Function

End Class

''' <summary>The named commands (Commands2).</summary>
Public Class CommandsStandIn

    Private ReadOnly _names As New List(Of String)

    ''' <summary>The command is named after the add-in's ProgID; the same name again is refused.</summary>
    Public Function AddNamedCommand2(ByVal addInInstance As AddIn, ByVal name As String, ByVal buttonText As String, ByVal tooltip As String, ByVal msoButton As Boolean,
            ByVal bitmap As Object, ByVal contextUIGUIDs() As Object, ByVal statusValue As Integer, ByVal styleFlags As Integer, ByVal controlType As Object) As Command
        Dim fullName As String = addInInstance.ProgID & "." & name
        If _names.Contains(fullName) Then Throw New ArgumentException("The command " & fullName & " already exists.")
        _names.Add(fullName)
        Return AutomationObject.Create(Of Command)(New CommandStandIn(fullName, buttonText, CType(addInInstance.Object, IDTCommandTarget)))
    End Function

End Class

Public Class CommandStandIn

    Private ReadOnly _name As String
    Private ReadOnly _buttonText As String
    Private ReadOnly _target As IDTCommandTarget

    Public Sub New(ByVal name As String, ByVal buttonText As String, ByVal target As IDTCommandTarget)
        _name = name
        _buttonText = buttonText
        _target = target
    End Sub

    ''' <summary>Puts a menu item for the command at the position, counted from 1, of the command bar.</summary>
    Public Function AddControl(ByVal owner As Object, ByVal position As Integer) As Object
        Dim items As ToolStripItemCollection = CType(CType(owner, AutomationObject).Target, CommandBarStandIn).Items
        Dim button As New ToolStripMenuItem(_buttonText)
        AddHandler button.Click, AddressOf Run
        items.Insert(Math.Min(position - 1, items.Count), button)
        Return Nothing
    End Function

    ''' <summary>As Visual Studio does, asks the add-in for the command's status and, when it is enabled, runs it.</summary>
    Private Sub Run(ByVal sender As Object, ByVal e As EventArgs)
        Dim status As vsCommandStatus
        _target.QueryStatus(_name, vsCommandStatusTextWanted.vsCommandStatusTextWantedNone, status, Nothing)
        If (status And vsCommandStatus.vsCommandStatusEnabled) <> 0 Then
            _target.Exec(_name, vsCommandExecOption.vsCommandExecOptionDoDefault, Nothing, Nothing, False)
        End If
    End Sub

End Class

''' <summary>The command bars (CommandBars): the menu bar alone.</summary>
Public Class CommandBarsStandIn

    Private ReadOnly _menuBar As MenuStrip

    Public Sub New(ByVal menuBar As MenuStrip)
        _menuBar = menuBar
    End Sub

    Default Public ReadOnly Property Item(ByVal index As Object) As CommandBar
        Get
            If Not Equals(index, "MenuBar") Then Throw New ArgumentException("The stand-in has no command bar " & CStr(index))
            Return AutomationObject.Create(Of CommandBar)(New CommandBarStandIn(_menuBar.Items))
        End Get
    End Property

End Class

''' <summary>A menu's items, as a command bar (CommandBar), its controls (CommandBarControls) and a popup (CommandBarPopup).</summary>
Public Class CommandBarStandIn

    Friend ReadOnly Items As ToolStripItemCollection

    Public Sub New(ByVal items As ToolStripItemCollection)
        Me.Items = items
    End Sub

    Public ReadOnly Property Controls As CommandBarControls
        Get
            Return AutomationObject.Create(Of CommandBarControls)(Me)
        End Get
    End Property

    ''' <summary>The menu of that name, as a popup.</summary>
    Default Public ReadOnly Property Item(ByVal index As Object) As CommandBarControl
        Get
            Dim menu As ToolStripMenuItem = Items.OfType(Of ToolStripMenuItem)().FirstOrDefault(Function(candidate) candidate.Text = CStr(index))
            If menu Is Nothing Then Throw New ArgumentException("The stand-in has no menu " & CStr(index))
            Return AutomationObject.Create(Of CommandBarPopup)(New CommandBarStandIn(menu.DropDownItems))
        End Get
    End Property

    Public ReadOnly Property CommandBar As CommandBar
        Get
            Return AutomationObject.Create(Of CommandBar)(Me)
        End Get
    End Property

End Class

''' <summary>The solution pane as a window (Window), its hierarchy (UIHierarchy) and its items (UIHierarchyItems, UIHierarchyItem).</summary>
Public Class SolutionPaneStandIn

    Private ReadOnly _pane As TreeView
    Private ReadOnly _nodes As TreeNodeCollection
    Private ReadOnly _node As TreeNode

    Public Sub New(ByVal pane As TreeView, ByVal nodes As TreeNodeCollection, ByVal node As TreeNode)
        _pane = pane
        _nodes = nodes
        _node = node
    End Sub

    Public Sub Activate()
        _pane.Focus()
    End Sub

    Public ReadOnly Property [Object] As Object
        Get
            Return AutomationObject.Create(Of UIHierarchy)(Me)
        End Get
    End Property

    Public ReadOnly Property UIHierarchyItems As UIHierarchyItems
        Get
            Return AutomationObject.Create(Of UIHierarchyItems)(Me)
        End Get
    End Property

    ''' <summary>An item by its position, counted from 1, or by its name.</summary>
    Public Function Item(ByVal index As Object) As UIHierarchyItem
        Dim node As TreeNode = If(TypeOf index Is String, _nodes.Cast(Of TreeNode)().First(Function(candidate) candidate.Text = CStr(index)), _nodes(CInt(index) - 1))
        Return AutomationObject.Create(Of UIHierarchyItem)(New SolutionPaneStandIn(_pane, node.Nodes, node))
    End Function

    Public Sub [Select](ByVal how As vsUISelectionType)
        _pane.SelectedNode = _node
    End Sub

End Class

''' <summary>An open file, as a document (Document) and its text (TextDocument).</summary>
Public Class DocumentStandIn

    Private ReadOnly _ide As Ide
    Private ReadOnly _file As String
    Friend Text As String

    ''' <summary>The file is written at once, as Visual Studio adds it to the project.</summary>
    Public Sub New(ByVal ide As Ide, ByVal file As String, ByVal text As String)
        _ide = ide
        _file = file
        Me.Text = text
        IO.File.WriteAllText(file, text)
    End Sub

    Public Function [Object](ByVal modelKind As String) As Object
        Return AutomationObject.Create(Of TextDocument)(Me)
    End Function

    Public Function CreateEditPoint(ByVal point As Object) As EditPoint
        Return AutomationObject.Create(Of EditPoint)(New EditPointStandIn(Me, 0))
    End Function

    Public Sub Close(ByVal save As vsSaveChanges)
        If save = vsSaveChanges.vsSaveChangesYes Then IO.File.WriteAllText(_file, Text)
        _ide.ActiveDocument = Nothing
    End Sub

End Class

''' <summary>A position in a document's text (EditPoint), that moves and edits it.</summary>
Public Class EditPointStandIn

    Private ReadOnly _document As DocumentStandIn
    Private _index As Integer

    Public Sub New(ByVal document As DocumentStandIn, ByVal index As Integer)
        _document = document
        _index = index
    End Sub

    Public Function CreateEditPoint() As EditPoint
        Return AutomationObject.Create(Of EditPoint)(New EditPointStandIn(_document, _index))
    End Function

    ''' <summary>Line and offset count from 1.</summary>
    Public Sub MoveToLineAndOffset(ByVal line As Integer, ByVal offset As Integer)
        _index = 0
        For count As Integer = 2 To line
            _index = _document.Text.IndexOf(vbLf, _index) + 1
        Next
        _index += offset - 1
    End Sub

    Public Sub EndOfLine()
        Dim lineEnd As Integer = _document.Text.IndexOfAny(vbCrLf.ToCharArray(), _index)
        _index = If(lineEnd < 0, _document.Text.Length, lineEnd)
    End Sub

    ''' <summary>Deletes the text between this point and the other one.</summary>
    Public Sub Delete(ByVal pointOrCount As Object)
        Dim other As Integer = CType(CType(pointOrCount, AutomationObject).Target, EditPointStandIn)._index
        _document.Text = _document.Text.Remove(Math.Min(_index, other), Math.Abs(other - _index))
        _index = Math.Min(_index, other)
    End Sub

    Public Sub Insert(ByVal text As String)
        _document.Text = _document.Text.Insert(_index, text)
        _index += text.Length
    End Sub

End Class

' Stand-in for Visual Studio, the host program that loads the add-in, which is not rebuilt here: an
' IDE window with a Tools menu and a solution pane over a solution folder, in which each project file
' is a project, and the automation root that Connect and Form1 are handed. It is also the start.
Imports EnvDTE
Imports EnvDTE80
Imports Extensibility
Imports MicroFour.StrataFrame.Data

Public Module Program

    ''' <summary>
    ''' VisualStudio.exe [solution folder [database folder]]: points the framework's default data
    ''' source at its database in the database folder, opens the solution (none without a folder),
    ''' sets the add-in up and shows the IDE window.
    ''' </summary>
    <STAThread()>
    Public Sub Main(ByVal args() As String)
        Application.Run(Ide.Start(args.ElementAtOrDefault(0), If(args.ElementAtOrDefault(1), Environment.CurrentDirectory)).Window)
    End Sub

End Module

Public Class IdeWindow
    Inherits Form

    Public ReadOnly MenuBar As New MenuStrip()
    Public ReadOnly ToolsMenu As New ToolStripMenuItem("Tools")
    Public ReadOnly SolutionPane As New TreeView With {.Dock = DockStyle.Left, .Width = 260, .HideSelection = False}

    Public Sub New()
        Text = "Visual Studio (stand-in)"
        Size = New Size(800, 500)
        ToolsMenu.DropDownItems.Add("Options...")
        MenuBar.Items.Add(ToolsMenu)
        Controls.Add(SolutionPane)
        Controls.Add(MenuBar)
        MainMenuStrip = MenuBar
    End Sub

End Class

''' <summary>The automation root (DTE2), which also answers for the solution, the windows and the item operations.</summary>
Public Class Ide

    Public ReadOnly Window As New IdeWindow()
    Public ReadOnly Automation As DTE2
    Public Connect As BusinessObjectGenerator.Connect
    Public AddIn As AddIn
    Private ReadOnly _commands As New CommandsStandIn()
    Private ReadOnly _projects As New List(Of Project)

    ''' <summary>The item template "Common Items\SF Business Object"; line 7 holds the Inherits statement.</summary>
    Private Shared ReadOnly BusinessObjectTemplate As String = String.Join(vbCrLf, "Imports System.ComponentModel", "Imports System.Data", "Imports MicroFour.StrataFrame.Business", "",
        "<Serializable()> _", "Partial Public Class $safeitemname$", "    Inherits MicroFour.StrataFrame.Business.BusinessLayer", "", "End Class", "")

    Public Shared Function Start(ByVal solutionFolder As String, ByVal databaseFolder As String) As Ide
        Dim connectionString As String = "Data Source=" & Path.GetFullPath(databaseFolder) & ";Initial Catalog=StrataFrame"
        If DataLayer.DataSources.ContainsKey("") Then
            DataLayer.DataSources("").ConnectionString = connectionString
        Else
            DataLayer.DataSources.Add(New SqlDataSourceItem("", connectionString))
        End If
        Dim started As New Ide(solutionFolder)
        started.Connect = New BusinessObjectGenerator.Connect()
        started.AddIn = AutomationObject.Create(Of AddIn)(New AddInStandIn("BusinessObjectGenerator.Connect", started.Connect))
        started.Connect.OnConnection(started.Automation, ext_ConnectMode.ext_cm_UISetup, started.AddIn, New Object() {})
        Return started
    End Function

    Public Sub New(ByVal solutionFolder As String)
        Automation = AutomationObject.Create(Of DTE2)(Me)
        If solutionFolder Is Nothing Then Return
        Dim folder As String = Path.GetFullPath(solutionFolder)
        Dim solution As TreeNode = Window.SolutionPane.Nodes.Add("Solution '" & Path.GetFileName(folder) & "'")
        For Each file As String In Directory.GetFiles(folder, "*.*proj", SearchOption.AllDirectories).OrderBy(Function(name) name)
            Dim project As New ProjectStandIn(file, Automation)
            _projects.Add(AutomationObject.Create(Of Project)(project))
            solution.Nodes.Add(New TreeNode(project.Name) With {.Tag = project})
        Next
        Window.SolutionPane.ExpandAll()
    End Sub

    ' DTE2
    Public ReadOnly Property LocaleID As Integer = 1033
    Public Property ActiveDocument As Document

    Public ReadOnly Property Commands As Commands2
        Get
            Return AutomationObject.Create(Of Commands2)(_commands)
        End Get
    End Property

    Public ReadOnly Property CommandBars As Object
        Get
            Return AutomationObject.Create(Of Microsoft.VisualStudio.CommandBars.CommandBars)(New CommandBarsStandIn(Window.MenuBar))
        End Get
    End Property

    Public ReadOnly Property Solution As Solution
        Get
            Return AutomationObject.Create(Of Solution)(Me)
        End Get
    End Property

    Public ReadOnly Property Windows As Windows
        Get
            Return AutomationObject.Create(Of Windows)(Me)
        End Get
    End Property

    Public ReadOnly Property ItemOperations As ItemOperations
        Get
            Return AutomationObject.Create(Of ItemOperations)(Me)
        End Get
    End Property

    ' Solution
    Public ReadOnly Property IsOpen As Boolean
        Get
            Return Window.SolutionPane.Nodes.Count > 0
        End Get
    End Property

    Public ReadOnly Property Projects As Projects
        Get
            Return AutomationObject.Create(Of Projects)(_projects)
        End Get
    End Property

    ' Windows
    Public Function Item(ByVal index As Object) As Window
        If Not Equals(index, Constants.vsext_wk_SProjectWindow) Then Throw New ArgumentException("The stand-in has no window " & CStr(index))
        Return AutomationObject.Create(Of Window)(New SolutionPaneStandIn(Window.SolutionPane, Window.SolutionPane.Nodes, Nothing))
    End Function

    ' ItemOperations
    ''' <summary>Creates the file from the item template in the folder of the project selected in the solution pane, and opens it.</summary>
    Public Function AddNewItem(ByVal item As String, ByVal name As String) As ProjectItem
        If item <> "Common Items\SF Business Object" Then Throw New ArgumentException("The stand-in has no item template " & item)
        Dim selected As TreeNode = Window.SolutionPane.SelectedNode
        If selected Is Nothing OrElse Not TypeOf selected.Tag Is ProjectStandIn Then Throw New InvalidOperationException("No project is selected.")
        Dim file As String = Path.Combine(CType(selected.Tag, ProjectStandIn).Folder, name)
        ActiveDocument = AutomationObject.Create(Of Document)(New DocumentStandIn(Me, file, BusinessObjectTemplate.Replace("$safeitemname$", Path.GetFileNameWithoutExtension(name))))
        Return Nothing
    End Function

End Class

Public Class AddInStandIn

    Public Sub New(ByVal progID As String, ByVal connect As Object)
        Me.ProgID = progID
        Me.Object = connect
    End Sub

    Public ReadOnly Property ProgID As String
    Public ReadOnly Property [Object] As Object

End Class

Public Class ProjectStandIn

    Public Sub New(ByVal file As String, ByVal dte As DTE2)
        Name = Path.GetFileNameWithoutExtension(file)
        FullName = file.Replace("/"c, "\"c)
        Folder = Path.GetDirectoryName(file)
        Me.DTE = dte
    End Sub

    Public ReadOnly Property Name As String
    ''' <summary>In Windows form, with backslashes, as Visual Studio gives it.</summary>
    Public ReadOnly Property FullName As String
    Public ReadOnly Property DTE As DTE2
    Friend ReadOnly Property Folder As String

End Class

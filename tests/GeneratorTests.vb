Imports BusinessObjectGenerator
Imports MicroFour.StrataFrame.AddIns
Imports MicroFour.StrataFrame.Data

''' <summary>The generator dialog, opened from the Tools menu of the Visual Studio stand-in.</summary>
Public Class GeneratorTests

    ''' <summary>Opens the dialog from the Tools menu and has the test work in it; returns once it is closed.</summary>
    Private Shared Sub UseGenerator(ByVal ide As VisualStudio.Ide, ByVal work As Action(Of Form1))
        ' The work runs inside the dialog's own modal loop once the form is visible. The form is
        ' closed only if the work left it open, so the click in Gui.Run can return.
        Gui.WhenShown(Of Form1)(Sub(form)
                                    work(form)
                                    If form.Visible Then form.Close()
                                End Sub)
        ' The generator command is the first item in the Tools menu. Gui.Run rethrows any failure
        ' raised inside the work.
        Gui.Run(Sub() ide.Window.ToolsMenu.DropDownItems(0).PerformClick())
    End Sub

    Private Shared Function ProjectNode(ByVal form As Form1, ByVal name As String) As TreeNode
        ' Projects hang under the tree's single root node. Single fails the test if no project, or
        ' more than one project, has that name.
        Return form.CheckedTreeView1.Nodes(0).Nodes.Cast(Of TreeNode)().Single(Function(node) node.Text = name)
    End Function

    Private Shared Sub Check(ByVal list As ListView, ByVal name As String)
        ' Single throws if the list lacks the item or holds it twice, so a missing table fails the
        ' test instead of passing silently.
        list.Items.Cast(Of ListViewItem)().Single(Function(item) item.Text = name).Checked = True
    End Sub

    ''' <summary>Checks the table and the view in the project's lists, then generates, answering the closing question.</summary>
    Private Shared Sub Generate(ByVal form As Form1, ByVal table As String, ByVal view As String, ByVal runMapper As DialogResult)
        ' Child 0 of the project is the Tables branch, which fills ListView1, and child 1 is the
        ' Views branch, which fills ListView_Views. The table stays checked while the views branch
        ' is selected, and that branch is selected even when view is Nothing.
        form.CheckedTreeView1.SelectedNode = ProjectNode(form, "App").Nodes(0)
        If table IsNot Nothing Then Check(form.ListView1, table)
        form.CheckedTreeView1.SelectedNode = ProjectNode(form, "App").Nodes(1)
        If view IsNot Nothing Then Check(form.ListView_Views, view)
        ' The answer is armed before the click because the modal question about running the mapper
        ' appears within PerformClick.
        Gui.AnswerMessage(runMapper)
        form.ToolStripButton1.PerformClick()
    End Sub

    <Fact>
    Public Sub TheTreeListsEveryProjectWithTablesAndViewsForThoseTiedOnThisComputer()
        ' Here is tied to this computer, Elsewhere to another computer name, and Untied to
        ' nothing.
        Dim workspace As New Workspace("Here", "Elsewhere", "Untied")
        Dim ide As VisualStudio.Ide = workspace.StartIde()
        workspace.Tie("Here")
        workspace.Tie("Elsewhere", "ANOTHER-COMPUTER")
        Dim tree As String() = Nothing
        ' Each project node is flattened to name(child,child). Only Here, which is tied on this
        ' computer, has the Tables and Views branches. The expected names are in name order, not
        ' in the order they were created.
        UseGenerator(ide, Sub(form) tree = form.CheckedTreeView1.Nodes(0).Nodes.Cast(Of TreeNode)().Select(
                             Function(node) node.Text & "(" & String.Join(",", node.Nodes.Cast(Of TreeNode)().Select(Function(child) child.Text)) & ")").ToArray())
        Assert.Equal({"Elsewhere()", "Here(Tables,Views)", "Untied()"}, tree)
    End Sub

    <Fact>
    Public Sub WithNoSolutionOpenAMessageShowsAndTheDialogCloses()
        ' Passing Nothing for the solution folder starts the IDE with no solution open. A new
        ' workspace still supplies the database folder.
        Dim ide As VisualStudio.Ide = VisualStudio.Ide.Start(Nothing, New Workspace().DatabaseFolder)
        Dim told As Boolean
        ' The message box is answered OK. The generator must then close itself, so no Form1
        ' remains open.
        Gui.AnswerMessage(DialogResult.OK, Sub() told = True)
        Gui.Run(Sub() ide.Window.ToolsMenu.DropDownItems(0).PerformClick())
        Assert.True(told)
        Assert.Empty(Application.OpenForms.OfType(Of Form1)())
    End Sub

    <Fact>
    Public Sub SelectingTablesListsTheBaseTablesOfTheMapperProjectsDatabase()
        Dim workspace As New Workspace("App")
        Dim ide As VisualStudio.Ide = workspace.StartIde()
        ' Tie records a mapper project whose connection string points at Northwind. The final
        ' assertion shows that this connection is the one the generator sets on the Schema data
        ' source.
        workspace.Tie("App")
        Dim rows As String() = Nothing
        Dim page As Control = Nothing
        UseGenerator(ide, Sub(form)
                              form.CheckedTreeView1.SelectedNode = ProjectNode(form, "App").Nodes(0)
                              rows = Gui.Rows(form.ListView1)
                              page = form.PanelManager1.CurrentPage
                              Assert.Same(form.PanelManagerPage2, page)
                          End Sub)
        ' Each row is name|description|type. The views are left out. Products has no description,
        ' and Regions is empty because its description lives in the sales schema. Rows are in name
        ' order, although the workspace wrote Orders first.
        Assert.Equal({"Customers|Buyers|Table", "Orders|Sales|Table", "Products||Table", "Regions||Table"}, rows)
        Assert.Equal(workspace.NorthwindConnection, DataLayer.DataSources("Schema").ConnectionString)
    End Sub

    <Fact>
    Public Sub SelectingViewsListsTheViewsOfTheMapperProjectsDatabase()
        Dim workspace As New Workspace("App")
        Dim ide As VisualStudio.Ide = workspace.StartIde()
        workspace.Tie("App")
        Dim rows As String() = Nothing
        UseGenerator(ide, Sub(form)
                              form.CheckedTreeView1.SelectedNode = ProjectNode(form, "App").Nodes(1)
                              rows = Gui.Rows(form.ListView_Views)
                              Assert.Same(form.PanelManagerPage3, form.PanelManager1.CurrentPage)
                          End Sub)
        ' sysShipped is marked as shipped with the server, so only CustomerOrders is listed.
        Assert.Equal({"CustomerOrders|Per customer|View"}, rows)
    End Sub

    <Fact>
    Public Sub ConfigureProjectTiesTheSelectedProjectAndReloadsTheTree()
        Dim workspace As New Workspace("App")
        Dim ide As VisualStudio.Ide = workspace.StartIde()
        ' AddMapperProject records a mapper project without tying it, so the App node starts with
        ' no branches.
        workspace.AddMapperProject()
        Dim branches As String() = Nothing
        UseGenerator(ide, Sub(form)
                              form.CheckedTreeView1.SelectedNode = ProjectNode(form, "App")
                              ' The picker is armed before the link is clicked because the click
                              ' opens it modally. Index 0 is the only mapper project recorded.
                              Gui.WhenShown(Of PartialClassBuilderProjectPicker)(Sub(picker)
                                                                                     picker.ProjectList.SelectedIndex = 0
                                                                                     picker.OkButton.PerformClick()
                                                                                 End Sub)
                              Gui.ClickLink(form.LinkLabel1)
                              ' The branches are read inside the work, after the picker has
                              ' closed, which shows that the tree was reloaded with Tables and
                              ' Views under App.
                              branches = ProjectNode(form, "App").Nodes.Cast(Of TreeNode)().Select(Function(node) node.Text).ToArray()
                          End Sub)
        Assert.Equal({"Tables", "Views"}, branches)
    End Sub

    <Fact>
    Public Sub ProjectPropertiesAreOfferedForATiedProjectAlone()
        Dim workspace As New Workspace("Tied", "Untied")
        Dim ide As VisualStudio.Ide = workspace.StartIde()
        workspace.Tie("Tied")
        Dim enabled As New List(Of Boolean)
        Dim shownName As String = Nothing
        UseGenerator(ide, Sub(form)
                              ' LinkLabel2's Enabled state is sampled for the untied project and
                              ' then for the tied one, giving False and then True.
                              form.CheckedTreeView1.SelectedNode = ProjectNode(form, "Untied")
                              enabled.Add(form.LinkLabel2.Enabled)
                              form.CheckedTreeView1.SelectedNode = ProjectNode(form, "Tied")
                              enabled.Add(form.LinkLabel2.Enabled)
                              ' The properties dialog shows Northwind, the mapper project name
                              ' that AddMapperProject records.
                              Gui.WhenShown(Of PartialClassBuilderProjectDialog)(Sub(dialog)
                                                                                     shownName = dialog.ProjectName.Text
                                                                                     dialog.Close()
                                                                                 End Sub)
                              Gui.ClickLink(form.LinkLabel2)
                          End Sub)
        Assert.Equal({False, True}, enabled)
        Assert.Equal("Northwind", shownName)
    End Sub

    <Fact>
    Public Sub GenerateWritesEachCheckedObjectWithItsBaseClassAndRecordsIt()
        Dim workspace As New Workspace("App")
        Dim ide As VisualStudio.Ide = workspace.StartIde()
        ' The key Tie returns is the mapper project's key, which every recorded item must carry in
        ' pitem_proj_pk.
        Dim projectPK As Integer = workspace.Tie("App")
        UseGenerator(ide, Sub(form)
                              form.TxtSuffix.Text = "BO"
                              form.txtinherits.Text = "Company.BaseObject"
                              Generate(form, "Regions", "CustomerOrders", DialogResult.No)
                          End Sub)
        ' The file name is BIZ, then the object name, then the suffix: Regions with BO gives
        ' BIZRegionsBO.vb. Entries 5 and 6 hold the class declaration and the Inherits line.
        Dim lines As String() = File.ReadAllLines(Path.Combine(workspace.ProjectFolder("App"), "BIZRegionsBO.vb"))
        Assert.Equal("Partial Public Class BIZRegionsBO", lines(5))
        Assert.Equal("    Inherits Company.BaseObject", lines(6))
        Assert.True(File.Exists(Path.Combine(workspace.ProjectFolder("App"), "BIZCustomerOrdersBO.vb")))
        ' Each record joins class name, designer file pattern, object, schema, database and
        ' project key. Regions keeps its sales schema, while the view is in dbo.
        Dim records As String() = workspace.RecordedItems().Cast(Of DataRow)().Select(Function(item) String.Join("|",
            item("pitem_classname"), item("pitem_filename"), item("pitem_tablename"), item("pitem_tableschema"), item("pitem_database"), item("pitem_proj_pk"))).ToArray()
        Assert.Equal({"BIZRegionsBO|BIZRegionsBO.Designer.*|Regions|sales|Northwind|" & projectPK,
                      "BIZCustomerOrdersBO|BIZCustomerOrdersBO.Designer.*|CustomerOrders|dbo|Northwind|" & projectPK}, records)
    End Sub

    <Fact>
    Public Sub AnExistingFileIsSkippedUnlessOverwriteIsChecked()
        Dim workspace As New Workspace("App")
        Dim ide As VisualStudio.Ide = workspace.StartIde()
        workspace.Tie("App")
        ' With no suffix the generated file is BIZCustomers.vb, so writing it first makes it an
        ' existing file.
        Dim existing As String = Path.Combine(workspace.ProjectFolder("App"), "BIZCustomers.vb")
        File.WriteAllText(existing, "kept")
        UseGenerator(ide, Sub(form) Generate(form, "Customers", Nothing, DialogResult.No))
        ' With overwrite unchecked, the file keeps its text and no item is recorded.
        Assert.Equal("kept", File.ReadAllText(existing))
        Assert.Empty(workspace.RecordedItems())
        UseGenerator(ide, Sub(form)
                              form.ChkOverwrite.Checked = True
                              Generate(form, "Customers", Nothing, DialogResult.No)
                          End Sub)
        ' With overwrite checked, the file is rewritten with the default base class, since
        ' txtinherits was left untouched, and exactly one item is recorded.
        Assert.Equal("    Inherits MicroFour.StrataFrame.Business.BusinessLayer", File.ReadAllLines(existing)(6))
        Assert.Single(workspace.RecordedItems())
    End Sub

    <Fact>
    Public Sub AProjectThatSolutionExplorerCannotFindIsReportedAndNothingIsAddedElsewhere()
        Dim workspace As New Workspace("App", "Other")
        Dim ide As VisualStudio.Ide = workspace.StartIde()
        workspace.Tie("App")
        ' App moves into a solution folder, so it is not found by name; Other stays selected.
        Dim solution As TreeNode = ide.Window.SolutionPane.Nodes(0)
        Dim app As TreeNode = solution.Nodes(0)
        solution.Nodes.Remove(app)
        solution.Nodes.Add("Folder").Nodes.Add(app)
        ' Once App is removed, Other is the solution node's first child and Folder follows it, so
        ' Other becomes the project selected in Solution Explorer.
        ide.Window.SolutionPane.SelectedNode = solution.Nodes(0)
        Dim told, stillOpen As Boolean
        UseGenerator(ide, Sub(form)
                              form.CheckedTreeView1.SelectedNode = ProjectNode(form, "App").Nodes(0)
                              Check(form.ListView1, "Customers")
                              ' The report is a message box answered OK, and the generator stays
                              ' open afterwards.
                              Gui.AnswerMessage(DialogResult.OK, Sub() told = True)
                              form.ToolStripButton1.PerformClick()
                              stillOpen = form.Visible
                          End Sub)
        Assert.True(told)
        Assert.True(stillOpen)
        ' Other's folder holds only its project file, which shows nothing was written into the
        ' selected project instead.
        Assert.Equal({"Other.vbproj"}, Directory.GetFiles(workspace.ProjectFolder("Other")).Select(AddressOf Path.GetFileName))
        Assert.Empty(workspace.RecordedItems())
    End Sub

    <Fact>
    Public Sub WithNothingCheckedGenerateDoesNothing()
        Dim workspace As New Workspace("App")
        Dim ide As VisualStudio.Ide = workspace.StartIde()
        workspace.Tie("App")
        Dim stillOpen As Boolean
        UseGenerator(ide, Sub(form)
                              form.CheckedTreeView1.SelectedNode = ProjectNode(form, "App").Nodes(0)
                              ' With nothing checked no message box appears. An unanswered one
                              ' would stay open until the watchdog in Gui.Run fails the test.
                              form.ToolStripButton1.PerformClick()
                              stillOpen = form.Visible
                          End Sub)
        Assert.True(stillOpen)
        ' The folder still holds only the project file, and no item is recorded.
        Assert.Equal({"App.vbproj"}, Directory.GetFiles(workspace.ProjectFolder("App")).Select(AddressOf Path.GetFileName))
        Assert.Empty(workspace.RecordedItems())
    End Sub

    <Fact>
    Public Sub AnsweringYesRunsTheMapperOnTheRecordedItems()
        Dim workspace As New Workspace("App")
        Dim ide As VisualStudio.Ide = workspace.StartIde()
        workspace.Tie("App")
        Dim mapped As String() = Nothing
        ' The mapper dialog's handler is armed before the generator opens. It captures the rows of
        ' its RecordedItems list and closes it so that the loop can end.
        Gui.WhenShown(Of PartialClassBuilderDialog)(Sub(mapper)
                                                        mapped = Gui.Rows(mapper.RecordedItems)
                                                        mapper.Close()
                                                    End Sub)
        UseGenerator(ide, Sub(form) Generate(form, "Orders", Nothing, DialogResult.Yes))
        ' The mapper row reads class|table|file, here BIZOrders|Orders|BIZOrders.Designer.*.
        Assert.Equal({"BIZOrders|Orders|BIZOrders.Designer.*"}, mapped)
    End Sub

End Class

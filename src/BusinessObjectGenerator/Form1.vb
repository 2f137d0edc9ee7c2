Imports EnvDTE80
Imports EnvDTE
Imports System.IO
Imports Microsoft.VisualStudio.CommandBars
Imports MicroFour.StrataFrame.AddIns
Imports MicroFour.StrataFrame.Business
Imports MicroFour.StrataFrame.Data

Public Class Form1

    'VB.Net Class for an Addin
    Private _appobject As DTE2
    Private _addInInstance As AddIn

    Sub New(ByVal AppObject As DTE2, ByVal addInInstance As AddIn)
        MyBase.New()
        InitializeComponent()
        _appobject = AppObject
        _addInInstance = addInInstance
        ' This overrides the designer's single-select, so Toggle Selected can flip several table
        ' rows at once. The views list stays single-select.
        ListView1.MultiSelect = True
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Prevents the designer from calling into the environment or the database.
        If Not DesignMode Then
            ' This loads this computer's project links before GetProjects looks up each project's
            ' PK by name.
            SFProject_Computer_tie.GetProjectsForComputer(My.Computer.Name)
            GetProjects()
        End If

    End Sub

#Region "Working Fields"

    Private WithEvents SFProjectsBO As New DTEprojectsBO
    Private WithEvents SFProjectsItemsBO As New DTEproject_itemsBO
    Private WithEvents SFProject_Computer_tie As New DTEproject_computer_tieBO
    Private _CurrentProjectPK As Integer = 0
    Private _Project As Project
#End Region

#Region "Working Properties"
    ''' <summary>
    ''' A Property used to set / get the current project PK
    ''' </summary>
    ''' <value>An <see cref="System.Int32"/></value>
    ''' <returns>An <see cref="System.Int32"/></returns>
    ''' <remarks>Setting this property will set the related project in the SFProjectsBO and will re set the data sources being routed to point to the selected project connection string</remarks>
    Public Property CurrentProjectPK() As Integer
        Get
            'Return the current project PK
            Return _CurrentProjectPK
        End Get
        Set(ByVal value As Integer)
            'If the current PK is not the same as the requested PK
            If _CurrentProjectPK <> value Then
                ' The field is assigned before SetSchemaDataSourceKey because that method reads
                ' _CurrentProjectPK.
                _CurrentProjectPK = value
                'Set the schema data source key to the new value key of the project
                SetSchemaDataSourceKey()
                'Repopulate the lists based on the current project
                PopulateViewListView()
                PopulateTableListView()
            End If
        End Set
    End Property

#End Region

#Region "Working Methods"
    ''' <summary>
    ''' Populates a list of all projects available on the computer running the plugin
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetProjects()

        'Create a list of project names
        Dim colProjects As New ArrayList


        'If no solution then display a message  
        If Not _appobject.Solution.IsOpen Then
            ' With no open solution, the form closes once the message is dismissed.
            If MessageBox.Show("Please load or create a solution", "", MessageBoxButtons.OK, MessageBoxIcon.Error) = DialogResult.OK Then
                Me.Close()
            End If
        Else
            'Temporarily disable the control updating
            CheckedTreeView1.BeginUpdate()

            'Clear all nodes from the TreeView.
            CheckedTreeView1.Nodes.Clear()

            'Add a root TreeNode.
            CheckedTreeView1.Nodes.Add("Main", "Available Projects", 4)
            Dim tnItem As TreeNode
            Dim _p As Project
            Dim tnSubSub, tnSub As TreeNode
            For Each _p In _appobject.Solution.Projects

                'Determine if the current item is to be under SF control
                If SFProject_Computer_tie.GetProjectPKByName(_p.FullName) > 0 Then

                    'Create a new TreeNode acting as a root load images and allow children
                    tnItem = New TreeNode(_p.Name, 0, 0)
                    tnItem.Tag = _p

                    'Add the new item to the collection
                    colProjects.Add(_p.FullName)

                    'Register sub branches
                    tnSub = New TreeNode("Tables", 2, 2)
                    tnSubSub = New TreeNode("Views", 3, 3)

                    'Add children
                    tnItem.Nodes.Add(tnSub)
                    tnItem.Nodes.Add(tnSubSub)

                Else

                    'Create a new TreeNode acting as a root
                    tnItem = New TreeNode(_p.Name, 1, 1)
                    tnItem.Tag = _p

                    'Add the new item to the collection
                    colProjects.Add(_p.FullName)

                End If

                CheckedTreeView1.Nodes(0).Nodes.Add(tnItem)
            Next


            'Expand the all nodes
            CheckedTreeView1.ExpandAll()

            CheckedTreeView1.EndUpdate()

            'If at least one item was added
            If colProjects.Count > 0 Then
                ' All project names, registered or not, are passed. The call is skipped when the
                ' solution has no projects.
                SFProjectsBO.FillProjects(CType(colProjects.ToArray(GetType(String)), String()))
            End If
        End If

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        'Create the business objects
        CreateAndAddBusinessObjects()

    End Sub

    Private Sub CheckedTreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles CheckedTreeView1.AfterSelect
        'Set the working Project
        Select Case CheckedTreeView1.SelectedNode.Text
            Case "Tables"
                'The table node was clicked block out the properties and display the tables that can be added
                _Project = CType(CheckedTreeView1.SelectedNode.Parent.Tag, EnvDTE.Project)
                PanelManager1.SetActivePage(PanelManagerPage2)
            Case "Views"
                'The view node was clicked block out the properties and display the views that can be added
                _Project = CType(CheckedTreeView1.SelectedNode.Parent.Tag, EnvDTE.Project)
                PanelManager1.SetActivePage(PanelManagerPage3)
            Case Else
                _Project = CType(CheckedTreeView1.SelectedNode.Tag, EnvDTE.Project)
                PanelManager1.SetActivePage(PanelManagerPage1)
        End Select

        'The root node holds no project
        If _Project Is Nothing Then
            LinkLabel2.Enabled = False
            Exit Sub
        End If

        'Get the project PK
        CurrentProjectPK = SFProject_Computer_tie.GetProjectPKByName(_Project.FullName)
        If CurrentProjectPK = 0 Then
            LinkLabel2.Enabled = False
        Else
            LinkLabel2.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' One handler serves both the menu and the toolbar. It acts only on the list on the visible
    ''' page and does nothing on the options page.
    ''' </summary>
    Private Sub MenuItemCheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemCheckAll.Click, ToolStripButton2.Click

        If PanelManager1.CurrentPage Is PanelManagerPage2 Then
            'If the page is the table list view then
            Dim _item As ListViewItem
            For Each _item In ListView1.Items
                _item.Checked = True
            Next
        End If
        If PanelManager1.CurrentPage Is PanelManagerPage3 Then
            'If the page is the Views list view then
            Dim _item As ListViewItem
            For Each _item In ListView_Views.Items
                _item.Checked = True
            Next
        End If

    End Sub

    Private Sub MenuItemUnCheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemUnCheckAll.Click, ToolStripButton3.Click
        If PanelManager1.CurrentPage Is PanelManagerPage2 Then
            'If the page is the table list view then
            Dim _item As ListViewItem
            For Each _item In ListView1.Items
                _item.Checked = False
            Next
        End If
        If PanelManager1.CurrentPage Is PanelManagerPage3 Then
            'If the page is the Views list view then
            Dim _item As ListViewItem
            For Each _item In ListView_Views.Items
                _item.Checked = False
            Next
        End If
    End Sub

    Private Sub MenuItemToggleSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemToggleSelected.Click, ToolStripButton4.Click
        If PanelManager1.CurrentPage Is PanelManagerPage2 Then
            'If the page is the table list view then
            Dim _item As ListViewItem
            ' Only highlighted rows are toggled, not checked ones.
            For Each _item In ListView1.SelectedItems
                If _item.Checked Then
                    _item.Checked = False
                Else
                    _item.Checked = True
                End If
            Next
        End If
        If PanelManager1.CurrentPage Is PanelManagerPage3 Then
            'If the page is the Views list view then
            Dim _item As ListViewItem
            For Each _item In ListView_Views.SelectedItems
                If _item.Checked Then
                    _item.Checked = False
                Else
                    _item.Checked = True
                End If
            Next
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        'A project node must be selected
        If CheckedTreeView1.SelectedNode Is Nothing OrElse CheckedTreeView1.SelectedNode.Tag Is Nothing Then Exit Sub
        'Configure the project for SF only if no related project exists
        Dim prj As New PartialClassBuilderProjectPicker(CType(CheckedTreeView1.SelectedNode.Tag, Project).FullName, 0)
        prj.ShowDialog()
        'Get the projects again
        SFProject_Computer_tie.GetProjectsForComputer(My.Computer.Name)
        GetProjects()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        'Edit the project Properties
        Dim prj As New PartialClassBuilderProjectDialog(SFProjectsBO.proj_pk)
        prj.ShowDialog()
    End Sub

    ''' <summary>
    ''' This fills ListView_Views from SqlViewSchema. The data source must be set first, because the
    ''' schema query runs against it.
    ''' </summary>
    Private Sub PopulateViewListView()
        SqlViewSchema.GetViews()
        ListView_Views.Requery(SqlViewSchema, BusinessCloneDataType.ClearAndFillFromDefaultView)
    End Sub

    ''' <summary>
    ''' This fills ListView1 from SqlTableSchema.
    ''' </summary>
    Private Sub PopulateTableListView()
        SqlTableSchema.GetTables()
        ListView1.Requery(SqlTableSchema, BusinessCloneDataType.ClearAndFillFromDefaultView)
    End Sub

    Private Sub SetSchemaDataSourceKey()
        ' This positions SFProjectsBO on the project row, so proj_connectionstring and proj_pk
        ' refer to the selected project.
        SFProjectsBO.NavigateToPrimaryKey(_CurrentProjectPK)
        'If the datasource exists just change the connection string else create a new data source
        If DataLayer.DataSources.ContainsKey("Schema") Then
            DataLayer.DataSources.Item("Schema").ConnectionString = SFProjectsBO.proj_connectionstring
        Else
            Dim _dsi As New SqlDataSourceItem("Schema", SFProjectsBO.proj_connectionstring)
            DataLayer.DataSources.Add(_dsi)
        End If
    End Sub

    Private Sub CreateAndAddBusinessObjects()
        ' With nothing checked in either list, nothing happens and the form stays open.
        If ListView_Views.CheckedItems.Count + ListView1.CheckedItems.Count = 0 Then
        Else
            Try
                If _Project IsNot Nothing Then
                    ''Begin Processing
                    ''Iterate through the selected tables and create a business object for each
                    'Process the table business objects
                    Dim _item As ListViewItem
                    Dim tblName As String
                    Dim FileName As String
                    For Each _item In ListView1.CheckedItems
                        tblName = _item.Text
                        ' This positions the schema on the checked row before
                        ' CreateDTE_ProjectItems reads its name, schema and catalog.
                        SqlTableSchema.NavigateToPrimaryKey(tblName)
                        FileName = TxtPreFix.Text + tblName + TxtSuffix.Text + ".vb"

                        If GenerateBusinessObject(FileName) Then

                            WaitWindow1.ShowWaitWindow("Adding Table " + FileName)
                            CreateDTE_ProjectItems(SqlTableSchema)

                        Else

                            WaitWindow1.ShowWaitWindow("Failed to Add " & FileName)

                        End If
                        WaitWindow1.HideWaitWindow()

                    Next

                    For Each _item In ListView_Views.CheckedItems
                        tblName = _item.Text
                        FileName = TxtPreFix.Text + tblName + TxtSuffix.Text + ".vb"
                        ' The same positioning is needed for views before the record is written.
                        SqlViewSchema.NavigateToPrimaryKey(tblName)
                        If GenerateBusinessObject(FileName) Then

                            WaitWindow1.ShowWaitWindow("Adding View  " + FileName)

                            CreateDTE_ProjectItems(SqlViewSchema)

                        Else

                        End If

                        WaitWindow1.HideWaitWindow()

                    Next


                End If

                'Launch the Mapper
                If MessageBox.Show("All Business Objects have been created " & vbCrLf & vbCrLf & _
                        "Would you like to run the business object mapper now?", "Business Object Generator", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then

                    ShowBOMapper()

                End If
                ' The form closes whether or not the mapper was run.
                Me.Close()


            Catch ex As Exception
                ' The error is reported and the form stays open; the items after the failed one are not generated.
                ' The wait window stays on top, so it is hidden here, before the message, and not only below.
                WaitWindow1.HideWaitWindow()
                MessageBox.Show(ex.Message, "Business Object Generator", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' The wait window is hidden even when an exception was caught.
                WaitWindow1.HideWaitWindow()

            End Try
        End If
    End Sub

    Private Function CreateDTE_ProjectItems(ByVal Schema As SqlSchemaBo) As Boolean
        'Creates a record in the DTEproject_items for newly created business objects
        With SFProjectsItemsBO
            .NewRow()
            .pitem_proj_pk = SFProjectsBO.proj_pk
            ' Names come from the schema's current row, so the caller must navigate to the row
            ' first. For example, BIZ + Customers + "" gives class BIZCustomers and file pattern
            ' BIZCustomers.Designer.*.
            .pitem_filename = TxtPreFix.Text + Schema.Name + TxtSuffix.Text + ".Designer.*"
            .pitem_classname = TxtPreFix.Text + Schema.Name + TxtSuffix.Text
            .pitem_tablename = Schema.Name
            .pitem_tableschema = Schema.Table_Schema
            .pitem_database = Schema.Table_catalog
            .pitem_sfdatabase = Schema.Table_catalog
            .pitem_sftable = Schema.Name
            .pitem_structuretype = 0
            .pitem_mdtablepk = 0
            .pitem_accessingevents = FieldEventsOptions.None
            .pitem_changedevents = FieldEventsOptions.None
            .pitem_changingevents = FieldEventsOptions.None
            .pitem_overridepk = False
            .pitem_Version = 1
            If .Save = MicroFour.StrataFrame.Data.SaveUndoResult.Success Then
                Return True
            Else
                Return False
            End If
        End With

    End Function

    Private Function GenerateBusinessObject(ByVal FileName As String) As Boolean
        ' AddNewItem adds to the item selected in Solution Explorer, so the target project must be
        ' selected first.
        GotoProject(_Project.Name)
        ' The file sits beside the project file. For example, ...\App\App.vbproj with prefix BIZ,
        ' table Customers and an empty suffix gives ...\App\BIZCustomers.vb. If the file exists
        ' and overwrite is unchecked, it returns False and no item record is written.
        If File.Exists(_Project.FullName.Substring(0, _Project.FullName.LastIndexOf("\"c)) + "\" + FileName) Then
            If ChkOverwrite.Checked Then
                File.Delete(_Project.FullName.Substring(0, _Project.FullName.LastIndexOf("\"c)) + "\" + FileName)
            Else
                Return False
            End If
        End If

        Try
            _Project.DTE.ItemOperations.AddNewItem("Common Items\SF Business Object", FileName)
            ' This assumes the newly added item is the active document.
            Dim _doc As Document = _Project.DTE.ActiveDocument
            With CType(_doc.Object(""), TextDocument)
                Dim _editPoint As EditPoint = .CreateEditPoint()
                _editPoint.MoveToLineAndOffset(7, 5)
                Dim _editPoint2 As EditPoint = _editPoint.CreateEditPoint()
                _editPoint2.EndOfLine()
                _editPoint.Delete(_editPoint2)
                _editPoint.Insert("Inherits " + txtinherits.Text)
            End With
            ' Closing with save writes the edited Inherits line to disk before the next item is
            ' generated.
            _doc.Close(EnvDTE.vsSaveChanges.vsSaveChangesYes)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Private Function GetSolution() As EnvDTE.UIHierarchyItem
        Dim uiHierarchy As EnvDTE.UIHierarchy
        Dim wnd As EnvDTE.Window = _appobject.Windows.Item(EnvDTE.Constants.vsext_wk_SProjectWindow)
        uiHierarchy = CType(wnd.Object, EnvDTE.UIHierarchy)
        ' Top-level hierarchy items are 1-based, and the first one is the solution node.
        Return uiHierarchy.UIHierarchyItems.Item(1)
    End Function

    Private Function GetProject(ByVal ProjectName As String) As EnvDTE.UIHierarchyItem
        With (GetSolution.UIHierarchyItems)
            ' This looks up the project by display name. A missing name raises an error, which
            ' GotoProject passes on.
            Return .Item(ProjectName)
        End With
    End Function

    Private Sub GotoProject(ByVal ProjectName As String)
        _appobject.Windows.Item(EnvDTE.Constants.vsext_wk_SProjectWindow).Activate()
        Try
            GetProject(ProjectName).Select(EnvDTE.vsUISelectionType.vsUISelectionTypeSelect)
        Catch ex As Exception
            ' Unselected, the project would not get the item: AddNewItem adds to whatever node is selected.
            Throw New InvalidOperationException("The project " & ProjectName & " was not found in Solution Explorer.", ex)
        End Try
    End Sub

    Private Sub ShowBOMapper()
        Dim PartialClassBuilder As New PartialClassBuilderDialog(_appobject, _addInInstance)
        PartialClassBuilder.ShowDialog()
    End Sub


#End Region
End Class

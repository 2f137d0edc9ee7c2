<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits MicroFour.StrataFrame.UI.Windows.Forms.StandardForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Available Projects", 4, 4)
        Dim ListViewPopulationSettings1 As MicroFour.StrataFrame.UI.ListViewPopulationSettings = New MicroFour.StrataFrame.UI.ListViewPopulationSettings
        Dim ListViewPopulationColumn1 As MicroFour.StrataFrame.UI.ListViewPopulationColumn = New MicroFour.StrataFrame.UI.ListViewPopulationColumn
        Dim ListViewPopulationColumn2 As MicroFour.StrataFrame.UI.ListViewPopulationColumn = New MicroFour.StrataFrame.UI.ListViewPopulationColumn
        Dim ListViewPopulationColumn3 As MicroFour.StrataFrame.UI.ListViewPopulationColumn = New MicroFour.StrataFrame.UI.ListViewPopulationColumn
        Dim ListViewPopulationSettings2 As MicroFour.StrataFrame.UI.ListViewPopulationSettings = New MicroFour.StrataFrame.UI.ListViewPopulationSettings
        Dim ListViewPopulationColumn4 As MicroFour.StrataFrame.UI.ListViewPopulationColumn = New MicroFour.StrataFrame.UI.ListViewPopulationColumn
        Dim ListViewPopulationColumn5 As MicroFour.StrataFrame.UI.ListViewPopulationColumn = New MicroFour.StrataFrame.UI.ListViewPopulationColumn
        Dim ListViewPopulationColumn6 As MicroFour.StrataFrame.UI.ListViewPopulationColumn = New MicroFour.StrataFrame.UI.ListViewPopulationColumn
        Me.GradientFormHeader1 = New MicroFour.StrataFrame.UI.Windows.Forms.GradientFormHeader(Me.components)
        Me.SqlTableSchema = New BusinessObjectGenerator.SqlSchemaBo(Me.components)
        Me.ThemedToolStrip1 = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ThemedSplitContainer1 = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedSplitContainer
        Me.CheckedTreeView1 = New MicroFour.StrataFrame.UI.Windows.Forms.CheckedTreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelManager1 = New MicroFour.StrataFrame.UI.Windows.Forms.PanelManager
        Me.PanelManagerPage3 = New MicroFour.StrataFrame.UI.Windows.Forms.PanelManagerPage
        Me.ListView_Views = New MicroFour.StrataFrame.UI.Windows.Forms.ListView
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuItemCheckAll = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemUnCheckAll = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItemToggleSelected = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelManagerPage1 = New MicroFour.StrataFrame.UI.Windows.Forms.PanelManagerPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ChkOverwrite = New MicroFour.StrataFrame.UI.Windows.Forms.CheckBox
        Me.Label7 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.Label3 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.txtinherits = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label5 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.TxtSuffix = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
        Me.TxtPreFix = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
        Me.Label6 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.Label2 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.Label1 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.GroupBox1 = New MicroFour.StrataFrame.UI.Windows.Forms.GroupBox
        Me.LinkLabel2 = New MicroFour.StrataFrame.UI.Windows.Forms.LinkLabel
        Me.LinkLabel1 = New MicroFour.StrataFrame.UI.Windows.Forms.LinkLabel
        Me.PanelManagerPage2 = New MicroFour.StrataFrame.UI.Windows.Forms.PanelManagerPage
        Me.ListView1 = New MicroFour.StrataFrame.UI.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.SqlViewSchema = New BusinessObjectGenerator.SqlSchemaBo(Me.components)
        Me.WaitWindow1 = New MicroFour.StrataFrame.Messaging.WaitWindow(Me.components)
        Me.ThemedToolStrip1.SuspendLayout()
        Me.ThemedSplitContainer1.Panel1.SuspendLayout()
        Me.ThemedSplitContainer1.Panel2.SuspendLayout()
        Me.ThemedSplitContainer1.SuspendLayout()
        CType(Me.PanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelManager1.SuspendLayout()
        Me.PanelManagerPage3.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.PanelManagerPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PanelManagerPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GradientFormHeader1
        '
        Me.GradientFormHeader1.DetailText = "Generates business object's "
        Me.GradientFormHeader1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GradientFormHeader1.HeaderImage = CType(resources.GetObject("GradientFormHeader1.HeaderImage"), System.Drawing.Image)
        Me.GradientFormHeader1.Location = New System.Drawing.Point(0, 0)
        Me.GradientFormHeader1.Margin = New System.Windows.Forms.Padding(2)
        Me.GradientFormHeader1.Name = "GradientFormHeader1"
        Me.GradientFormHeader1.ParentContainer = Me
        Me.GradientFormHeader1.PropertyToLocalize = "Title"
        Me.GradientFormHeader1.Size = New System.Drawing.Size(751, 62)
        Me.GradientFormHeader1.TabIndex = 0
        Me.GradientFormHeader1.Title = "Business Object Generator..."
        '
        'SqlTableSchema
        '
        Me.SqlTableSchema.DataSourceKey = "Schema"
        Me.SqlTableSchema.ParentContainer = Me
        Me.SqlTableSchema.SynchronizingObject = Me
        '
        'ThemedToolStrip1
        '
        Me.ThemedToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton4, Me.ToolStripButton3, Me.ToolStripButton2, Me.ToolStripSeparator1})
        Me.ThemedToolStrip1.Location = New System.Drawing.Point(0, 62)
        Me.ThemedToolStrip1.Name = "ThemedToolStrip1"
        Me.ThemedToolStrip1.Size = New System.Drawing.Size(751, 25)
        Me.ThemedToolStrip1.TabIndex = 2
        Me.ThemedToolStrip1.Text = "ThemedToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripButton1.Text = "Generate Business Objects"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripButton4.Text = "Toggle Selected"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(81, 22)
        Me.ToolStripButton3.Text = "Uncheck All"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripButton2.Text = "Check All"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ThemedSplitContainer1
        '
        Me.ThemedSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ThemedSplitContainer1.Location = New System.Drawing.Point(0, 87)
        Me.ThemedSplitContainer1.Margin = New System.Windows.Forms.Padding(2)
        Me.ThemedSplitContainer1.Name = "ThemedSplitContainer1"
        '
        'ThemedSplitContainer1.Panel1
        '
        Me.ThemedSplitContainer1.Panel1.Controls.Add(Me.CheckedTreeView1)
        '
        'ThemedSplitContainer1.Panel2
        '
        Me.ThemedSplitContainer1.Panel2.Controls.Add(Me.PanelManager1)
        Me.ThemedSplitContainer1.Size = New System.Drawing.Size(751, 434)
        Me.ThemedSplitContainer1.SplitterDistance = 248
        Me.ThemedSplitContainer1.SplitterWidth = 3
        Me.ThemedSplitContainer1.TabIndex = 3
        '
        'CheckedTreeView1
        '
        Me.CheckedTreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckedTreeView1.ImageIndex = 4
        Me.CheckedTreeView1.ImageList = Me.ImageList1
        Me.CheckedTreeView1.Location = New System.Drawing.Point(0, 0)
        Me.CheckedTreeView1.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckedTreeView1.Name = "CheckedTreeView1"
        TreeNode1.ImageIndex = 4
        TreeNode1.Name = "Node0"
        TreeNode1.SelectedImageIndex = 4
        TreeNode1.Text = "Available Projects"
        Me.CheckedTreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1})
        Me.CheckedTreeView1.SelectedImageKey = "data.png"
        Me.CheckedTreeView1.Size = New System.Drawing.Size(248, 434)
        Me.CheckedTreeView1.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "box.png")
        Me.ImageList1.Images.SetKeyName(1, "box_delete.png")
        Me.ImageList1.Images.SetKeyName(2, "table_sql_view.png")
        Me.ImageList1.Images.SetKeyName(3, "table_sql.png")
        Me.ImageList1.Images.SetKeyName(4, "data.png")
        '
        'PanelManager1
        '
        Me.PanelManager1.Controls.Add(Me.PanelManagerPage3)
        Me.PanelManager1.Controls.Add(Me.PanelManagerPage1)
        Me.PanelManager1.Controls.Add(Me.PanelManagerPage2)
        Me.PanelManager1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelManager1.Location = New System.Drawing.Point(0, 0)
        Me.PanelManager1.Name = "PanelManager1"
        Me.PanelManager1.PageCollection.AddRange(New MicroFour.StrataFrame.UI.Windows.Forms.PanelManagerPage() {Me.PanelManagerPage1, Me.PanelManagerPage2, Me.PanelManagerPage3})
        Me.PanelManager1.ParentContainer = Me
        Me.PanelManager1.ShowPageNumbersInDesigner = True
        Me.PanelManager1.Size = New System.Drawing.Size(500, 434)
        Me.PanelManager1.TabIndex = 0
        '
        'PanelManagerPage3
        '
        Me.PanelManagerPage3.Controls.Add(Me.ListView_Views)
        Me.PanelManagerPage3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelManagerPage3.Location = New System.Drawing.Point(0, 0)
        Me.PanelManagerPage3.Name = "PanelManagerPage3"
        Me.PanelManagerPage3.Size = New System.Drawing.Size(500, 434)
        Me.PanelManagerPage3.TabIndex = 0
        Me.PanelManagerPage3.Text = "PanelManagerPage3"
        '
        'ListView_Views
        '
        Me.ListView_Views.CausesValidation = False
        Me.ListView_Views.CheckBoxes = True
        Me.ListView_Views.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.ListView_Views.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_Views.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_Views.FullRowSelect = True
        Me.ListView_Views.HideSelection = False
        Me.ListView_Views.Location = New System.Drawing.Point(0, 0)
        Me.ListView_Views.Margin = New System.Windows.Forms.Padding(2)
        Me.ListView_Views.MultiSelect = False
        Me.ListView_Views.Name = "ListView_Views"
        Me.ListView_Views.ParentContainer = Me
        Me.ListView_Views.PopulateOnFormLoad = MicroFour.StrataFrame.UI.PopulateOnLoadOptions.None
        ListViewPopulationSettings1.BusinessObjectType = "BusinessObjectGenerator.SqlSchemaBo"
        ListViewPopulationSettings1.DisplayFieldNames.AddRange(New String() {"Name", "Description", "TableType"})
        ListViewPopulationSettings1.DropDownFormatString = ""
        ListViewPopulationColumn1.FormatString = "{0}"
        ListViewPopulationColumn1.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.FormattedString
        ListViewPopulationColumn2.FormatString = "{1}"
        ListViewPopulationColumn2.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.FormattedString
        ListViewPopulationColumn3.FormatString = "{2}"
        ListViewPopulationColumn3.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.FormattedString
        ListViewPopulationSettings1.FormatColumns.AddRange(New MicroFour.StrataFrame.UI.ListViewPopulationColumn() {ListViewPopulationColumn1, ListViewPopulationColumn2, ListViewPopulationColumn3})
        ListViewPopulationSettings1.FormatString = "{0}"
        ListViewPopulationSettings1.MethodToExecute = "CopyDataFrom;MicroFour.StrataFrame.Business.BusinessLayerBase,MicroFour.Strata" & _
            "Frame.Business.BusinessCloneDataType"
        ListViewPopulationSettings1.ValueMember = "Description"
        Me.ListView_Views.PopulationDataSourceSettings = ListViewPopulationSettings1
        Me.ListView_Views.Size = New System.Drawing.Size(500, 434)
        Me.ListView_Views.TabIndex = 1
        Me.ListView_Views.UseCompatibleStateImageBehavior = False
        Me.ListView_Views.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Name"
        Me.ColumnHeader4.Width = 200
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Description"
        Me.ColumnHeader5.Width = 200
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Type"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemCheckAll, Me.MenuItemUnCheckAll, Me.MenuItemToggleSelected})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(162, 70)
        '
        'MenuItemCheckAll
        '
        Me.MenuItemCheckAll.Image = CType(resources.GetObject("MenuItemCheckAll.Image"), System.Drawing.Image)
        Me.MenuItemCheckAll.Name = "MenuItemCheckAll"
        Me.MenuItemCheckAll.Size = New System.Drawing.Size(161, 22)
        Me.MenuItemCheckAll.Text = "Check All"
        '
        'MenuItemUnCheckAll
        '
        Me.MenuItemUnCheckAll.Image = CType(resources.GetObject("MenuItemUnCheckAll.Image"), System.Drawing.Image)
        Me.MenuItemUnCheckAll.Name = "MenuItemUnCheckAll"
        Me.MenuItemUnCheckAll.Size = New System.Drawing.Size(161, 22)
        Me.MenuItemUnCheckAll.Text = "Uncheck All"
        '
        'MenuItemToggleSelected
        '
        Me.MenuItemToggleSelected.Image = CType(resources.GetObject("MenuItemToggleSelected.Image"), System.Drawing.Image)
        Me.MenuItemToggleSelected.Name = "MenuItemToggleSelected"
        Me.MenuItemToggleSelected.Size = New System.Drawing.Size(161, 22)
        Me.MenuItemToggleSelected.Text = "Toggle Selected"
        '
        'PanelManagerPage1
        '
        Me.PanelManagerPage1.BackColor = System.Drawing.SystemColors.Control
        Me.PanelManagerPage1.Controls.Add(Me.GroupBox3)
        Me.PanelManagerPage1.Controls.Add(Me.GroupBox2)
        Me.PanelManagerPage1.Controls.Add(Me.GroupBox1)
        Me.PanelManagerPage1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelManagerPage1.Location = New System.Drawing.Point(0, 0)
        Me.PanelManagerPage1.Name = "PanelManagerPage1"
        Me.PanelManagerPage1.Size = New System.Drawing.Size(500, 434)
        Me.PanelManagerPage1.TabIndex = 0
        Me.PanelManagerPage1.Text = "PanelManagerPage1"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ChkOverwrite)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.txtinherits)
        Me.GroupBox3.Location = New System.Drawing.Point(52, 236)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(368, 103)
        Me.GroupBox3.TabIndex = 30
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Additional Options"
        '
        'ChkOverwrite
        '
        Me.ChkOverwrite.AutoSize = True
        Me.ChkOverwrite.BusinessObject = Me.SqlTableSchema
        Me.ChkOverwrite.BusinessObjectEvaluated = True
        Me.ChkOverwrite.Location = New System.Drawing.Point(57, 71)
        Me.ChkOverwrite.Name = "ChkOverwrite"
        Me.ChkOverwrite.ParentContainer = Me
        Me.ChkOverwrite.Size = New System.Drawing.Size(197, 17)
        Me.ChkOverwrite.TabIndex = 28
        Me.ChkOverwrite.Text = "Over-write Existing Business Objects"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.IgnoreManageReadOnlyState = True
        Me.Label7.Location = New System.Drawing.Point(6, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.ParentContainer = Me
        Me.Label7.Size = New System.Drawing.Size(340, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Replace the stock inherits with base class business object"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.IgnoreManageReadOnlyState = True
        Me.Label3.Location = New System.Drawing.Point(4, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.ParentContainer = Me
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Inherits --"
        '
        'txtinherits
        '
        Me.txtinherits.BindingEditable = True
        Me.txtinherits.BusinessObjectEvaluated = True
        Me.txtinherits.Location = New System.Drawing.Point(57, 35)
        Me.txtinherits.Name = "txtinherits"
        Me.txtinherits.Size = New System.Drawing.Size(279, 20)
        Me.txtinherits.TabIndex = 24
        Me.txtinherits.Text = "MicroFour.StrataFrame.Business.BusinessLayer"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.TxtSuffix)
        Me.GroupBox2.Controls.Add(Me.TxtPreFix)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(52, 123)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(368, 88)
        Me.GroupBox2.TabIndex = 29
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Table Generation Options"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.IgnoreManageReadOnlyState = True
        Me.Label5.Location = New System.Drawing.Point(166, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.ParentContainer = Me
        Me.Label5.Size = New System.Drawing.Size(170, 60)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Handles the class name of the generated business object for exanple a table named" & _
            " customers will be generated BIZCustomers"
        '
        'TxtSuffix
        '
        Me.TxtSuffix.BindingEditable = True
        Me.TxtSuffix.BusinessObjectEvaluated = True
        Me.TxtSuffix.Location = New System.Drawing.Point(47, 56)
        Me.TxtSuffix.Name = "TxtSuffix"
        Me.TxtSuffix.Size = New System.Drawing.Size(113, 20)
        Me.TxtSuffix.TabIndex = 22
        '
        'TxtPreFix
        '
        Me.TxtPreFix.BindingEditable = True
        Me.TxtPreFix.BusinessObjectEvaluated = True
        Me.TxtPreFix.Location = New System.Drawing.Point(47, 16)
        Me.TxtPreFix.Name = "TxtPreFix"
        Me.TxtPreFix.Size = New System.Drawing.Size(113, 20)
        Me.TxtPreFix.TabIndex = 18
        Me.TxtPreFix.Text = "BIZ"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.IgnoreManageReadOnlyState = True
        Me.Label6.Location = New System.Drawing.Point(51, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.ParentContainer = Me
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "TableName"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.IgnoreManageReadOnlyState = True
        Me.Label2.Location = New System.Drawing.Point(8, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.ParentContainer = Me
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Suffix"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.IgnoreManageReadOnlyState = True
        Me.Label1.Location = New System.Drawing.Point(7, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.ParentContainer = Me
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Prefix"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LinkLabel2)
        Me.GroupBox1.Controls.Add(Me.LinkLabel1)
        Me.GroupBox1.IgnoreManageReadOnlyState = True
        Me.GroupBox1.Location = New System.Drawing.Point(52, 25)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.ParentContainer = Me
        Me.GroupBox1.Size = New System.Drawing.Size(368, 81)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Actions"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Enabled = False
        Me.LinkLabel2.IgnoreManageReadOnlyState = True
        Me.LinkLabel2.Location = New System.Drawing.Point(24, 53)
        Me.LinkLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.ParentContainer = Me
        Me.LinkLabel2.Size = New System.Drawing.Size(124, 13)
        Me.LinkLabel2.TabIndex = 1
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Modify Project Properties"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.IgnoreManageReadOnlyState = True
        Me.LinkLabel1.Location = New System.Drawing.Point(24, 27)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.ParentContainer = Me
        Me.LinkLabel1.Size = New System.Drawing.Size(88, 13)
        Me.LinkLabel1.TabIndex = 0
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Configure Project"
        '
        'PanelManagerPage2
        '
        Me.PanelManagerPage2.Controls.Add(Me.ListView1)
        Me.PanelManagerPage2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelManagerPage2.Location = New System.Drawing.Point(0, 0)
        Me.PanelManagerPage2.Name = "PanelManagerPage2"
        Me.PanelManagerPage2.Size = New System.Drawing.Size(500, 434)
        Me.PanelManagerPage2.TabIndex = 0
        Me.PanelManagerPage2.Text = "PanelManagerPage2"
        '
        'ListView1
        '
        Me.ListView1.CausesValidation = False
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(2)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.ParentContainer = Me
        Me.ListView1.PopulateOnFormLoad = MicroFour.StrataFrame.UI.PopulateOnLoadOptions.None
        ListViewPopulationSettings2.BusinessObjectType = "BusinessObjectGenerator.SqlSchemaBo"
        ListViewPopulationSettings2.DisplayFieldNames.AddRange(New String() {"Name", "Description", "TableType"})
        ListViewPopulationSettings2.DropDownFormatString = ""
        ListViewPopulationColumn4.FormatString = "{0}"
        ListViewPopulationColumn4.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.FormattedString
        ListViewPopulationColumn5.FormatString = "{1}"
        ListViewPopulationColumn5.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.FormattedString
        ListViewPopulationColumn6.FormatString = "{2}"
        ListViewPopulationColumn6.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.FormattedString
        ListViewPopulationSettings2.FormatColumns.AddRange(New MicroFour.StrataFrame.UI.ListViewPopulationColumn() {ListViewPopulationColumn4, ListViewPopulationColumn5, ListViewPopulationColumn6})
        ListViewPopulationSettings2.FormatString = "{0}"
        ListViewPopulationSettings2.MethodToExecute = "CopyDataFrom;MicroFour.StrataFrame.Business.BusinessLayerBase,MicroFour.Strata" & _
            "Frame.Business.BusinessCloneDataType"
        ListViewPopulationSettings2.ValueMember = "Description"
        Me.ListView1.PopulationDataSourceSettings = ListViewPopulationSettings2
        Me.ListView1.Size = New System.Drawing.Size(500, 434)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 200
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Description"
        Me.ColumnHeader2.Width = 200
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Type"
        '
        'SqlViewSchema
        '
        Me.SqlViewSchema.DataSourceKey = "Schema"
        Me.SqlViewSchema.ParentContainer = Me
        Me.SqlViewSchema.SynchronizingObject = Me
        '
        'WaitWindow1
        '
        Me.WaitWindow1.AutoSizeForm = True
        Me.WaitWindow1.DisplayTitle = True
        Me.WaitWindow1.Message = ""
        Me.WaitWindow1.MessageFont = New System.Drawing.Font("Arial", 9.0!)
        Me.WaitWindow1.ShowInScreen = False
        Me.WaitWindow1.SynchronizingObject = Me
        Me.WaitWindow1.Title = "Business Object Generator"
        Me.WaitWindow1.TitleFont = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.WaitWindow1.WaitWindowLocation = MicroFour.StrataFrame.Messaging.MessagingCardinalPosition.CentreScreen
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(751, 521)
        Me.Controls.Add(Me.ThemedSplitContainer1)
        Me.Controls.Add(Me.ThemedToolStrip1)
        Me.Controls.Add(Me.GradientFormHeader1)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Form1"
        Me.PrimaryBusinessObject = Me.SqlTableSchema
        Me.Text = "Business Object Generator"
        Me.ThemedToolStrip1.ResumeLayout(False)
        Me.ThemedToolStrip1.PerformLayout()
        Me.ThemedSplitContainer1.Panel1.ResumeLayout(False)
        Me.ThemedSplitContainer1.Panel2.ResumeLayout(False)
        Me.ThemedSplitContainer1.ResumeLayout(False)
        CType(Me.PanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelManager1.ResumeLayout(False)
        Me.PanelManagerPage3.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.PanelManagerPage1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanelManagerPage2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GradientFormHeader1 As MicroFour.StrataFrame.UI.Windows.Forms.GradientFormHeader
    Friend WithEvents SqlTableSchema As BusinessObjectGenerator.SqlSchemaBo
    Friend WithEvents ThemedToolStrip1 As MicroFour.StrataFrame.UI.Windows.Forms.ThemedToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ThemedSplitContainer1 As MicroFour.StrataFrame.UI.Windows.Forms.ThemedSplitContainer
    Friend WithEvents CheckedTreeView1 As MicroFour.StrataFrame.UI.Windows.Forms.CheckedTreeView
    Friend WithEvents PanelManager1 As MicroFour.StrataFrame.UI.Windows.Forms.PanelManager
    Friend WithEvents PanelManagerPage2 As MicroFour.StrataFrame.UI.Windows.Forms.PanelManagerPage
    Friend WithEvents ListView1 As MicroFour.StrataFrame.UI.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents PanelManagerPage1 As MicroFour.StrataFrame.UI.Windows.Forms.PanelManagerPage
    Friend WithEvents GroupBox1 As MicroFour.StrataFrame.UI.Windows.Forms.GroupBox
    Friend WithEvents LinkLabel2 As MicroFour.StrataFrame.UI.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As MicroFour.StrataFrame.UI.Windows.Forms.LinkLabel
    Friend WithEvents PanelManagerPage3 As MicroFour.StrataFrame.UI.Windows.Forms.PanelManagerPage
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuItemCheckAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemUnCheckAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemToggleSelected As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label7 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label5 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents TxtSuffix As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents TxtPreFix As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents txtinherits As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label3 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label1 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label2 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label6 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView_Views As MicroFour.StrataFrame.UI.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents SqlViewSchema As BusinessObjectGenerator.SqlSchemaBo
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ChkOverwrite As MicroFour.StrataFrame.UI.Windows.Forms.CheckBox
    Friend WithEvents WaitWindow1 As MicroFour.StrataFrame.Messaging.WaitWindow
End Class

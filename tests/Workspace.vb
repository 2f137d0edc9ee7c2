Imports MicroFour.StrataFrame.AddIns
Imports MicroFour.StrataFrame.Data
Imports VisualStudio

''' <summary>
''' A solution folder with projects and a database folder for one test: the database Northwind,
''' which the SQL Server stand-in reads, and the framework's own database, with its records.
''' </summary>
Friend Class Workspace

    Public ReadOnly SolutionFolder As String
    Public ReadOnly DatabaseFolder As String

    Public Sub New(ByVal ParamArray projectNames() As String)
        Dim root As String = Path.Combine(Path.GetTempPath(), "bog-tests", Guid.NewGuid().ToString("N"))
        SolutionFolder = Path.Combine(root, "Solution")
        DatabaseFolder = Path.Combine(root, "Databases")
        For Each name As String In projectNames
            Directory.CreateDirectory(Path.Combine(SolutionFolder, name))
            File.WriteAllText(Path.Combine(SolutionFolder, name, name & ".vbproj"), "<Project />")
        Next
        Directory.CreateDirectory(DatabaseFolder)
        WriteDatabase("Northwind",
            Table("Orders", "Sales"), Table("Regions", "Areas", "sales"), Table("Customers", "Buyers"), Table("Products"),
            Table("CustomerOrders", "Per customer", tableType:="VIEW"), Table("sysShipped", "Shipped", tableType:="VIEW", shipped:=True))
    End Sub

    Public ReadOnly Property NorthwindConnection As String
        Get
            Return "Data Source=" & DatabaseFolder & ";Initial Catalog=Northwind"
        End Get
    End Property

    Public Function ProjectFolder(ByVal name As String) As String
        Return Path.Combine(SolutionFolder, name)
    End Function

    ''' <summary>Starts the Visual Studio stand-in on this solution and database folder.</summary>
    Public Function StartIde() As Ide
        Return Ide.Start(SolutionFolder, DatabaseFolder)
    End Function

    Public Shared Function Table(ByVal name As String, Optional ByVal description As String = Nothing, Optional ByVal schema As String = Nothing,
            Optional ByVal tableType As String = Nothing, Optional ByVal shipped As Boolean = False) As DataTable
        Dim created As New DataTable(name)
        created.Columns.Add("ID", GetType(Integer))
        If description IsNot Nothing Then created.ExtendedProperties("MS_Description") = description
        If schema IsNot Nothing Then created.ExtendedProperties("TABLE_SCHEMA") = schema
        If tableType IsNot Nothing Then created.ExtendedProperties("TABLE_TYPE") = tableType
        If shipped Then created.ExtendedProperties("IsMsShipped") = "1"
        Return created
    End Function

    Public Sub WriteDatabase(ByVal name As String, ByVal ParamArray tables() As DataTable)
        Dim database As New DataSet(name)
        database.Tables.AddRange(tables)
        database.WriteXml(Path.Combine(DatabaseFolder, name & ".xml"), XmlWriteMode.WriteSchema)
    End Sub

    ''' <summary>Records a mapper project over Northwind in the framework's database (the IDE must be started); gives its key.</summary>
    Public Function AddMapperProject() As Integer
        Dim projects As New DTEprojectsBO()
        projects.NewRow()
        projects.proj_name = "Northwind"
        projects.proj_connectionstring = NorthwindConnection
        projects.Save()
        Return projects.proj_pk
    End Function

    ''' <summary>Ties the Visual Studio project, on the computer, to a new mapper project; gives its key.</summary>
    Public Function Tie(ByVal projectName As String, Optional ByVal computerName As String = Nothing) As Integer
        Dim projectPK As Integer = AddMapperProject()
        Dim ties As New DTEproject_computer_tieBO()
        ties.NewRow()
        ties.CurrentRow("tie_projectfullname") = Path.Combine(SolutionFolder, projectName, projectName & ".vbproj").Replace("/"c, "\"c)
        ties.CurrentRow("tie_computername") = If(computerName, Environment.MachineName)
        ties.CurrentRow("tie_proj_pk") = projectPK
        ties.Save()
        Return projectPK
    End Function

    ''' <summary>The items recorded for the mapper, as rows.</summary>
    Public Function RecordedItems() As DataRowCollection
        Dim items As New DTEproject_itemsBO()
        items.FillFromTable(Function(item) True)
        Return items.CurrentDataTable.Rows
    End Function

End Class

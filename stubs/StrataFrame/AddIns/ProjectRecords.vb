' Stand-in for the framework's add-in records (MicroFour.StrataFrame.AddIns), which no registry
' serves: the business-object mapper's projects, the ties of Visual Studio projects on a computer to
' them, and the items generated for them, kept as the tables DTEprojects, DTEproject_computer_tie and
' DTEproject_items of the default data source's database.
Imports MicroFour.StrataFrame.Business

Namespace AddIns

    Public Enum FieldEventsOptions
        None
    End Enum

    ''' <summary>The mapper's projects, each with the connection string of its SQL Server database.</summary>
    Public Class DTEprojectsBO
        Inherits BusinessLayer

        Public Overrides ReadOnly Property TableName() As String
            Get
                Return "DTEprojects"
            End Get
        End Property

        Public Overrides ReadOnly Property PrimaryKeyFields() As String()
            Get
                Return New String() {"proj_pk"}
            End Get
        End Property

        Protected Overrides Function CreateTableSchema() As DataColumn()
            Return New DataColumn() {New DataColumn("proj_pk", GetType(Integer)) With {.DefaultValue = 0},
                New DataColumn("proj_name", GetType(String)), New DataColumn("proj_connectionstring", GetType(String))}
        End Function

        Public Property proj_pk() As Integer
            Get
                Return CInt(CurrentRow("proj_pk"))
            End Get
            Set(ByVal value As Integer)
                CurrentRow("proj_pk") = value
            End Set
        End Property

        Public Property proj_name() As String
            Get
                Return CStr(CurrentRow("proj_name"))
            End Get
            Set(ByVal value As String)
                CurrentRow("proj_name") = value
            End Set
        End Property

        Public Property proj_connectionstring() As String
            Get
                Return CStr(CurrentRow("proj_connectionstring"))
            End Get
            Set(ByVal value As String)
                CurrentRow("proj_connectionstring") = value
            End Set
        End Property

        ''' <summary>Loads the mapper projects that these Visual Studio projects are tied to.</summary>
        Public Sub FillProjects(ByVal projectFullNames() As String)
            Dim ties As New DTEproject_computer_tieBO()
            ties.FillFromTable(Function(tie) projectFullNames.Contains(CStr(tie("tie_projectfullname")), StringComparer.OrdinalIgnoreCase))
            Dim tied As List(Of Integer) = ties.CurrentDataTable.Rows.Cast(Of DataRow)().Select(Function(tie) CInt(tie("tie_proj_pk"))).ToList()
            FillFromTable(Function(project) tied.Contains(CInt(project("proj_pk"))))
        End Sub

    End Class

    ''' <summary>Ties a Visual Studio project (its full name), on a computer, to a mapper project.</summary>
    Public Class DTEproject_computer_tieBO
        Inherits BusinessLayer

        Public Overrides ReadOnly Property TableName() As String
            Get
                Return "DTEproject_computer_tie"
            End Get
        End Property

        Public Overrides ReadOnly Property PrimaryKeyFields() As String()
            Get
                Return New String() {"tie_pk"}
            End Get
        End Property

        Protected Overrides Function CreateTableSchema() As DataColumn()
            Return New DataColumn() {New DataColumn("tie_pk", GetType(Integer)) With {.DefaultValue = 0},
                New DataColumn("tie_projectfullname", GetType(String)), New DataColumn("tie_computername", GetType(String)),
                New DataColumn("tie_proj_pk", GetType(Integer))}
        End Function

        ''' <summary>Loads the ties made on this computer.</summary>
        Public Sub GetProjectsForComputer(ByVal computerName As String)
            FillFromTable(Function(tie) String.Equals(CStr(tie("tie_computername")), computerName, StringComparison.OrdinalIgnoreCase))
        End Sub

        ''' <summary>The mapper project that the loaded ties give this Visual Studio project; 0 for none.</summary>
        Public Function GetProjectPKByName(ByVal projectFullName As String) As Integer
            Dim tie As DataRow = TieOf(projectFullName)
            Return If(tie Is Nothing, 0, CInt(tie("tie_proj_pk")))
        End Function

        ''' <summary>The loaded tie of this Visual Studio project; Nothing for none.</summary>
        Friend Function TieOf(ByVal projectFullName As String) As DataRow
            Return CurrentDataTable.Rows.Cast(Of DataRow)().FirstOrDefault(
                Function(tie) String.Equals(CStr(tie("tie_projectfullname")), projectFullName, StringComparison.OrdinalIgnoreCase))
        End Function

    End Class

    ''' <summary>One record for each business object generated for a mapper project.</summary>
    Public Class DTEproject_itemsBO
        Inherits BusinessLayer

        Public Overrides ReadOnly Property TableName() As String
            Get
                Return "DTEproject_items"
            End Get
        End Property

        Public Overrides ReadOnly Property PrimaryKeyFields() As String()
            Get
                Return New String() {"pitem_pk"}
            End Get
        End Property

        Protected Overrides Function CreateTableSchema() As DataColumn()
            Return New DataColumn() {New DataColumn("pitem_pk", GetType(Integer)) With {.DefaultValue = 0},
                New DataColumn("pitem_proj_pk", GetType(Integer)), New DataColumn("pitem_filename", GetType(String)),
                New DataColumn("pitem_classname", GetType(String)), New DataColumn("pitem_tablename", GetType(String)),
                New DataColumn("pitem_tableschema", GetType(String)), New DataColumn("pitem_database", GetType(String)),
                New DataColumn("pitem_sfdatabase", GetType(String)), New DataColumn("pitem_sftable", GetType(String)),
                New DataColumn("pitem_structuretype", GetType(Integer)), New DataColumn("pitem_mdtablepk", GetType(Integer)),
                New DataColumn("pitem_accessingevents", GetType(Integer)), New DataColumn("pitem_changedevents", GetType(Integer)),
                New DataColumn("pitem_changingevents", GetType(Integer)), New DataColumn("pitem_overridepk", GetType(Boolean)),
                New DataColumn("pitem_Version", GetType(Integer))}
        End Function

        Public Property pitem_proj_pk() As Integer
            Get
                Return CInt(CurrentRow("pitem_proj_pk"))
            End Get
            Set(ByVal value As Integer)
                CurrentRow("pitem_proj_pk") = value
            End Set
        End Property

        Public Property pitem_filename() As String
            Get
                Return CStr(CurrentRow("pitem_filename"))
            End Get
            Set(ByVal value As String)
                CurrentRow("pitem_filename") = value
            End Set
        End Property

        Public Property pitem_classname() As String
            Get
                Return CStr(CurrentRow("pitem_classname"))
            End Get
            Set(ByVal value As String)
                CurrentRow("pitem_classname") = value
            End Set
        End Property

        Public Property pitem_tablename() As String
            Get
                Return CStr(CurrentRow("pitem_tablename"))
            End Get
            Set(ByVal value As String)
                CurrentRow("pitem_tablename") = value
            End Set
        End Property

        Public Property pitem_tableschema() As String
            Get
                Return CStr(CurrentRow("pitem_tableschema"))
            End Get
            Set(ByVal value As String)
                CurrentRow("pitem_tableschema") = value
            End Set
        End Property

        Public Property pitem_database() As String
            Get
                Return CStr(CurrentRow("pitem_database"))
            End Get
            Set(ByVal value As String)
                CurrentRow("pitem_database") = value
            End Set
        End Property

        Public Property pitem_sfdatabase() As String
            Get
                Return CStr(CurrentRow("pitem_sfdatabase"))
            End Get
            Set(ByVal value As String)
                CurrentRow("pitem_sfdatabase") = value
            End Set
        End Property

        Public Property pitem_sftable() As String
            Get
                Return CStr(CurrentRow("pitem_sftable"))
            End Get
            Set(ByVal value As String)
                CurrentRow("pitem_sftable") = value
            End Set
        End Property

        Public Property pitem_structuretype() As Integer
            Get
                Return CInt(CurrentRow("pitem_structuretype"))
            End Get
            Set(ByVal value As Integer)
                CurrentRow("pitem_structuretype") = value
            End Set
        End Property

        Public Property pitem_mdtablepk() As Integer
            Get
                Return CInt(CurrentRow("pitem_mdtablepk"))
            End Get
            Set(ByVal value As Integer)
                CurrentRow("pitem_mdtablepk") = value
            End Set
        End Property

        Public Property pitem_accessingevents() As FieldEventsOptions
            Get
                Return CType(CurrentRow("pitem_accessingevents"), FieldEventsOptions)
            End Get
            Set(ByVal value As FieldEventsOptions)
                CurrentRow("pitem_accessingevents") = value
            End Set
        End Property

        Public Property pitem_changedevents() As FieldEventsOptions
            Get
                Return CType(CurrentRow("pitem_changedevents"), FieldEventsOptions)
            End Get
            Set(ByVal value As FieldEventsOptions)
                CurrentRow("pitem_changedevents") = value
            End Set
        End Property

        Public Property pitem_changingevents() As FieldEventsOptions
            Get
                Return CType(CurrentRow("pitem_changingevents"), FieldEventsOptions)
            End Get
            Set(ByVal value As FieldEventsOptions)
                CurrentRow("pitem_changingevents") = value
            End Set
        End Property

        Public Property pitem_overridepk() As Boolean
            Get
                Return CBool(CurrentRow("pitem_overridepk"))
            End Get
            Set(ByVal value As Boolean)
                CurrentRow("pitem_overridepk") = value
            End Set
        End Property

        Public Property pitem_Version() As Integer
            Get
                Return CInt(CurrentRow("pitem_Version"))
            End Get
            Set(ByVal value As Integer)
                CurrentRow("pitem_Version") = value
            End Set
        End Property

    End Class

End Namespace

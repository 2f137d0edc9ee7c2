' Stand-in for SQL Server, which cannot run here. A database is one XML file written by
' DataSet.WriteXml with its schema, named by the connection string: "Data Source=<folder>;Initial
' Catalog=<database>" is <folder>/<database>.xml. Each DataTable is a table or a view; its
' ExtendedProperties may hold TABLE_SCHEMA (dbo by default), TABLE_TYPE ("BASE TABLE" by default, or
' "VIEW"), VIEW_DEFINITION, IsMsShipped and MS_Description. It answers the two catalog statements of
' SqlSchemaBo by computing their rows from the file, refuses any other SQL, and reads and writes the
' framework's own tables as tables.
Imports System.Data.Common
Imports System.IO

Namespace Data

    Friend Class SqlServerDatabase

        Private ReadOnly _name As String
        Private ReadOnly _file As String

        Public Sub New(ByVal connectionString As String)
            Dim builder As New DbConnectionStringBuilder()
            builder.ConnectionString = connectionString
            _name = CStr(builder("Initial Catalog"))
            _file = Path.Combine(CStr(builder("Data Source")), _name & ".xml")
        End Sub

        Private Function Open() As DataSet
            Dim database As New DataSet(_name)
            If File.Exists(_file) Then database.ReadXml(_file, XmlReadMode.ReadSchema)
            Return database
        End Function

        Private Shared Function ExtendedProperty(ByVal table As DataTable, ByVal name As String, ByVal defaultValue As String) As String
            Return If(table.ExtendedProperties.ContainsKey(name), CStr(table.ExtendedProperties(name)), defaultValue)
        End Function

        ''' <summary>
        ''' The catalog statements: the base tables of INFORMATION_SCHEMA.TABLES, or the views of
        ''' INFORMATION_SCHEMA.VIEWS that are not shipped with the server, each with the description
        ''' that the dbo object of that name and kind has.
        ''' </summary>
        Public Function Query(ByVal sql As String) As DataTable
            Dim isView As Boolean
            If sql.Contains("FROM INFORMATION_SCHEMA.TABLES") AndAlso sql.Contains("a.TABLE_TYPE = 'BASE TABLE'") Then
                isView = False
            ElseIf sql.Contains("FROM INFORMATION_SCHEMA.VIEWS") AndAlso sql.Contains("'IsMsShipped') = 0") Then
                isView = True
            Else
                Throw New NotSupportedException("The SQL Server stand-in does not run this statement: " & sql)
            End If
            Dim objectType As String = If(isView, "VIEW", "BASE TABLE")
            Dim database As DataSet = Open()
            Dim result As New DataTable()
            For Each column As String In If(isView, {"Table_catalog", "Table_Schema", "name", "VIEW_DEFINITION", "Description", "tabletype"}, {"Table_catalog", "Table_Schema", "Name", "Description", "tabletype"})
                result.Columns.Add(column)
            Next
            For Each table As DataTable In database.Tables
                Dim shipped As String = ExtendedProperty(table, "IsMsShipped", "0").ToLowerInvariant()
                If ExtendedProperty(table, "TABLE_TYPE", "BASE TABLE") = objectType AndAlso shipped <> "1" AndAlso shipped <> "true" Then
                    Dim values As New List(Of Object) From {_name, ExtendedProperty(table, "TABLE_SCHEMA", "dbo"), table.TableName}
                    If isView Then values.Add(ExtendedProperty(table, "VIEW_DEFINITION", ""))
                    values.Add(Description(database, table.TableName, objectType))
                    values.Add(If(isView, "View", "Table"))
                    result.Rows.Add(values.ToArray())
                End If
            Next
            If sql.Contains("order by name") Then
                result.DefaultView.Sort = "Name"
                Return result.DefaultView.ToTable()
            End If
            Return result
        End Function

        Private Shared Function Description(ByVal database As DataSet, ByVal name As String, ByVal objectType As String) As String
            For Each table As DataTable In database.Tables
                If ExtendedProperty(table, "TABLE_SCHEMA", "dbo") = "dbo" AndAlso ExtendedProperty(table, "TABLE_TYPE", "BASE TABLE") = objectType _
                        AndAlso String.Equals(table.TableName, name, StringComparison.OrdinalIgnoreCase) Then
                    Return ExtendedProperty(table, "MS_Description", "")
                End If
            Next
            Return ""
        End Function

        ''' <summary>The rows of a table; an empty table when the database has none of that name.</summary>
        Public Function ReadTable(ByVal tableName As String) As DataTable
            Dim database As DataSet = Open()
            Return If(database.Tables.Contains(tableName), database.Tables(tableName), New DataTable(tableName))
        End Function

        ''' <summary>
        ''' Adds the new rows and updates the changed ones, found by their keys. As an identity column
        ''' does, a single integer key of a new row becomes one more than the largest in the table.
        ''' </summary>
        Public Sub SaveTable(ByVal changes As DataTable, ByVal tableName As String, ByVal keys As String())
            Dim database As DataSet = Open()
            If Not database.Tables.Contains(tableName) Then database.Tables.Add(changes.Clone())
            Dim table As DataTable = database.Tables(tableName)
            For Each row As DataRow In changes.Rows
                If row.RowState = DataRowState.Added Then
                    If keys.Length = 1 AndAlso changes.Columns(keys(0)).DataType Is GetType(Integer) Then
                        row(keys(0)) = table.Rows.Cast(Of DataRow)().Select(Function(stored) CInt(stored(keys(0)))).DefaultIfEmpty(0).Max() + 1
                    End If
                    Dim added As DataRow = table.NewRow()
                    CopyFields(row, added)
                    table.Rows.Add(added)
                ElseIf row.RowState = DataRowState.Modified Then
                    For Each stored As DataRow In table.Rows
                        If keys.All(Function(key) stored(key).Equals(row(key))) Then CopyFields(row, stored)
                    Next
                End If
            Next
            Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(_file)))
            database.WriteXml(_file, XmlWriteMode.WriteSchema)
        End Sub

        Private Shared Sub CopyFields(ByVal source As DataRow, ByVal target As DataRow)
            For Each column As DataColumn In target.Table.Columns
                If source.Table.Columns.Contains(column.ColumnName) Then target(column) = source(column.ColumnName)
            Next
        End Sub

    End Class

End Namespace

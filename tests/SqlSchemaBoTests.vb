Imports BusinessObjectGenerator
Imports MicroFour.StrataFrame.Data

''' <summary>SqlSchemaBo's catalog statements, answered by the SQL Server stand-in over a database that the test writes.</summary>
Public Class SqlSchemaBoTests

    ''' <summary>
    ''' Points the Schema data source at a new Northwind. DataSources keeps entries from earlier
    ''' tests, so an existing entry is updated and a new one is added only when the key is absent.
    ''' </summary>
    Private Shared Function Schema() As SqlSchemaBo
        Dim connection As String = New Workspace().NorthwindConnection
        If DataLayer.DataSources.ContainsKey("Schema") Then
            DataLayer.DataSources("Schema").ConnectionString = connection
        Else
            DataLayer.DataSources.Add(New SqlDataSourceItem("Schema", connection))
        End If
        Return New SqlSchemaBo()
    End Function

    Private Shared Function Rows(ByVal schema As SqlSchemaBo) As String()
        ' Joins catalog, schema, name, description and type for each row, in the order the
        ' business object holds them.
        Return schema.CurrentDataTable.Rows.Cast(Of DataRow)().Select(Function(row) String.Join("|", row("Table_catalog"), row("Table_Schema"), row("Name"), row("Description"), row("TableType"))).ToArray()
    End Function

    <Fact>
    Public Sub GetTablesListsBaseTablesInNameOrderWithDboDescriptionsOnly()
        Dim tables As SqlSchemaBo = Schema()
        tables.GetTables()
        ' Regions is the only table outside dbo, and its description Areas is dropped. Rows come
        ' in name order, not the order in which the workspace wrote them.
        Assert.Equal({"Northwind|dbo|Customers|Buyers|Table", "Northwind|dbo|Orders|Sales|Table", "Northwind|dbo|Products||Table", "Northwind|sales|Regions||Table"}, Rows(tables))
    End Sub

    <Fact>
    Public Sub GetViewsLeavesOutViewsShippedWithTheServer()
        Dim views As SqlSchemaBo = Schema()
        views.GetViews()
        ' sysShipped is also a view, but it is marked as shipped with the server, so only
        ' CustomerOrders remains.
        Assert.Equal({"Northwind|dbo|CustomerOrders|Per customer|View"}, Rows(views))
    End Sub

    <Fact>
    Public Sub NavigateToPrimaryKeyFindsATableByNameOnly()
        Dim tables As SqlSchemaBo = Schema()
        tables.GetTables()
        ' Finding Orders moves to its row, whose description is Sales. The failed search for
        ' Missing returns False and leaves the current row on Orders.
        Assert.True(tables.NavigateToPrimaryKey("Orders"))
        Assert.Equal("Sales", tables.Description)
        Assert.False(tables.NavigateToPrimaryKey("Missing"))
        Assert.Equal("Orders", tables.Name)
    End Sub

End Class

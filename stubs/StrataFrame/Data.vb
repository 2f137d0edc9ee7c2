' Stand-in for the application framework's data layer (MicroFour.StrataFrame.Data), which no
' registry serves: the data sources, by key, that business objects read and save through. Behind
' them stands the SQL Server stand-in of SqlServerDatabase.vb.
Namespace Data

    Public Enum SaveUndoResult
        Success
        FailedToValidate
    End Enum

    Public NotInheritable Class DataLayer
        ''' <summary>The data sources by key; "" is the default one.</summary>
        Public Shared ReadOnly Property DataSources As New DataSourceCollection()
    End Class

    Public Class DataSourceCollection
        Inherits Dictionary(Of String, SqlDataSourceItem)

        Public Overloads Sub Add(ByVal item As SqlDataSourceItem)
            Add(item.DataSourceKey, item)
        End Sub
    End Class

    Public Class SqlDataSourceItem

        Public Sub New(ByVal dataSourceKey As String, ByVal connectionString As String)
            Me.DataSourceKey = dataSourceKey
            Me.ConnectionString = connectionString
        End Sub

        Public ReadOnly Property DataSourceKey As String

        ''' <summary>Used from the next statement on.</summary>
        Public Property ConnectionString As String

    End Class

End Namespace

' Stand-in for the application framework's business layer (MicroFour.StrataFrame.Business), which
' no registry serves. It is written from its callers in this repository: SqlSchemaBo, Form1 and the
' add-in stand-ins. A business object holds the rows of one table and a current row, fills them from
' its data source and saves them there.
Imports System.Runtime.Serialization
Imports MicroFour.StrataFrame.Data

Namespace Business

    Public Enum BusinessCloneDataType
        ClearAndFillFromDefaultView
    End Enum

    Public Class CheckRulesEventArgs
        Inherits EventArgs
    End Class

    Public MustInherit Class BusinessLayerBase
        Inherits Component

        Private _table As DataTable
        Private _rowIndex As Integer
        Private ReadOnly _brokenRules As New List(Of String)

        Public Event CheckRulesOnCurrentRow(ByVal e As CheckRulesEventArgs)
        Public Event SetDefaultValues()

        ''' <summary>The key of the data source in DataLayer.DataSources; "" is the default one.</summary>
        Public Property DataSourceKey As String = ""
        Public Property ParentContainer As ContainerControl
        Public Property SynchronizingObject As ISynchronizeInvoke

        Public Overridable ReadOnly Property TableName As String
        Public Overridable ReadOnly Property TableSchema As String
        Public Overridable ReadOnly Property Database As String
        Public Overridable ReadOnly Property PrimaryKeyFields As String() = New String() {}
        Public Overridable Property RequiredFields As RequiredFieldsCollection
        Public Overridable Property ParentRelationship As IBusinessParentRelationship
        Public Overridable ReadOnly Property AllFieldsList As List(Of String)
        Public Overridable ReadOnly Property FieldDbTypes As Dictionary(Of String, DbType)
        Public Overridable ReadOnly Property FieldEnums As BusinessLayerFieldEnumDictionary
        Public Overridable ReadOnly Property FieldLengths As Dictionary(Of String, Integer)
        Public Overridable ReadOnly Property FieldNativeDbTypes As Dictionary(Of String, Integer)
        Public Overridable ReadOnly Property FieldPermissionKeys As Dictionary(Of String, String)
        Protected Overridable ReadOnly Property AllFieldNames As String
        Protected Overridable ReadOnly Property AreCustomDescriptorsEvaluated As Boolean
        Protected Overridable ReadOnly Property PropertyDescriptors As PropertyDescriptorDictionary

        Protected Overridable Function CreateTableSchema() As DataColumn()
            Return New DataColumn() {}
        End Function

        Public Overridable Function GetFieldEnumType() As Type
            Return Nothing
        End Function

        Protected Overridable Function CreateNewFieldSecurityEventArgs(ByVal Field As [Enum], ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As Security.PermissionInfo) As CheckFieldSecurityEventArgsBase
            Return Nothing
        End Function

        Protected Overridable Sub OnCheckFieldSecurity(ByVal e As CheckFieldSecurityEventArgsBase)
        End Sub

        ''' <summary>The rows, in a table built from CreateTableSchema.</summary>
        Public ReadOnly Property CurrentDataTable As DataTable
            Get
                If _table Is Nothing Then
                    _table = New DataTable(TableName)
                    _table.Columns.AddRange(CreateTableSchema())
                End If
                Return _table
            End Get
        End Property

        Public ReadOnly Property CurrentRow As DataRow
            Get
                Return CurrentDataTable.Rows(_rowIndex)
            End Get
        End Property

        Friend Property CurrentRowIndex As Integer
            Get
                Return _rowIndex
            End Get
            Set(ByVal value As Integer)
                _rowIndex = value
            End Set
        End Property

        ''' <summary>Reads a field of the current row through the object's property descriptors.</summary>
        Friend Function GetFieldValue(ByVal fieldName As String) As Object
            Return PropertyDescriptors(fieldName).GetValue(Me)
        End Function

        Private Function DataSource() As SqlServerDatabase
            Return New SqlServerDatabase(DataLayer.DataSources(DataSourceKey).ConnectionString)
        End Function

        ''' <summary>Runs the SQL on the data source and makes its rows the object's rows.</summary>
        Public Sub FillDataTable(ByVal sql As String)
            LoadRows(DataSource().Query(sql), Nothing)
        End Sub

        ''' <summary>Makes the rows of the data source's table TableName that match the object's rows.</summary>
        Protected Friend Sub FillFromTable(ByVal match As Func(Of DataRow, Boolean))
            LoadRows(DataSource().ReadTable(TableName), match)
        End Sub

        ''' <summary>Clears the rows and copies the source's, in the order of its default view.</summary>
        Public Sub CopyDataFrom(ByVal source As BusinessLayerBase, ByVal cloneType As BusinessCloneDataType)
            LoadRows(source.CurrentDataTable.DefaultView.ToTable(), Nothing)
        End Sub

        ''' <summary>Copies the rows by column name, adding the columns that the table lacks; the first row becomes current.</summary>
        Private Sub LoadRows(ByVal source As DataTable, ByVal match As Func(Of DataRow, Boolean))
            CurrentDataTable.Clear()
            For Each column As DataColumn In source.Columns
                If Not CurrentDataTable.Columns.Contains(column.ColumnName) Then CurrentDataTable.Columns.Add(column.ColumnName, column.DataType)
            Next
            For Each row As DataRow In source.Rows
                If match Is Nothing OrElse match(row) Then
                    Dim copy As DataRow = CurrentDataTable.NewRow()
                    For Each column As DataColumn In source.Columns
                        copy(column.ColumnName) = row(column)
                    Next
                    CurrentDataTable.Rows.Add(copy)
                End If
            Next
            CurrentDataTable.AcceptChanges()
            _rowIndex = 0
        End Sub

        ''' <summary>Makes current the row whose primary key fields hold the values; False when there is none.</summary>
        Public Function NavigateToPrimaryKey(ByVal ParamArray values() As Object) As Boolean
            For index As Integer = 0 To CurrentDataTable.Rows.Count - 1
                Dim matches As Boolean = True
                For key As Integer = 0 To PrimaryKeyFields.Length - 1
                    matches = matches AndAlso CurrentDataTable.Rows(index)(PrimaryKeyFields(key)).Equals(values(key))
                Next
                If matches Then
                    _rowIndex = index
                    Return True
                End If
            Next
            Return False
        End Function

        Public Sub NewRow()
            CurrentDataTable.Rows.Add(CurrentDataTable.NewRow())
            _rowIndex = CurrentDataTable.Rows.Count - 1
            RaiseEvent SetDefaultValues()
        End Sub

        ''' <summary>
        ''' Checks the rules of each new or changed row and, when none is broken, writes them to the
        ''' data source's table TableName.
        ''' </summary>
        Public Function Save() As SaveUndoResult
            Dim current As Integer = _rowIndex
            _brokenRules.Clear()
            For index As Integer = 0 To CurrentDataTable.Rows.Count - 1
                If (CurrentDataTable.Rows(index).RowState And (DataRowState.Added Or DataRowState.Modified)) <> 0 Then
                    _rowIndex = index
                    RaiseEvent CheckRulesOnCurrentRow(New CheckRulesEventArgs())
                End If
            Next
            _rowIndex = current
            If _brokenRules.Count > 0 Then Return SaveUndoResult.FailedToValidate
            DataSource().SaveTable(CurrentDataTable, TableName, PrimaryKeyFields)
            CurrentDataTable.AcceptChanges()
            Return SaveUndoResult.Success
        End Function

        ''' <summary>
        ''' Only the message is kept here, and the field argument is dropped, so Save can only count
        ''' broken rules. The framework also records which field each broken rule belongs to.
        ''' </summary>
        Protected Sub AddBrokenRule(ByVal Field As [Enum], ByVal ErrorMessage As String)
            _brokenRules.Add(ErrorMessage)
        End Sub

        Protected Sub AddBrokenRule(ByVal FieldName As String, ByVal ErrorMessage As String)
            _brokenRules.Add(ErrorMessage)
        End Sub

        ''' <summary>
        ''' The key itself is stored here as the message text. The framework resolves such a key to
        ''' a localized message.
        ''' </summary>
        Protected Sub AddBrokenRuleByKey(ByVal Field As [Enum], ByVal ErrorMessageKey As String)
            _brokenRules.Add(ErrorMessageKey)
        End Sub

        Protected Sub AddBrokenRuleByKey(ByVal FieldName As String, ByVal ErrorMessageKey As String)
            _brokenRules.Add(ErrorMessageKey)
        End Sub

    End Class

    Public Class BusinessLayer
        Inherits BusinessLayerBase

        Public Sub New()
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        End Sub

    End Class

    Public Class RequiredFieldsCollection
    End Class

    Public Interface IBusinessParentRelationship
    End Interface

    Public Class BusinessLayerFieldEnumDictionary
        Inherits Dictionary(Of String, [Enum])

        Public Sub New(ByVal capacity As Integer)
            MyBase.New(capacity)
        End Sub
    End Class

    Public Class PropertyDescriptorDictionary
        Inherits Dictionary(Of String, PropertyDescriptor)

        Public Sub New(ByVal capacity As Integer)
            MyBase.New(capacity)
        End Sub
    End Class

    ''' <summary>Gives access by name to one field of a business object's current row.</summary>
    Public MustInherit Class FieldPropertyDescriptor
        Inherits PropertyDescriptor

        Public Sub New(ByVal name As String)
            MyBase.New(name, Nothing)
        End Sub

        Public Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides Function CanResetValue(ByVal component As Object) As Boolean
            Return False
        End Function

        Public Overrides Sub ResetValue(ByVal component As Object)
        End Sub

        Public Overrides Function ShouldSerializeValue(ByVal component As Object) As Boolean
            Return False
        End Function
    End Class

    Public MustInherit Class CheckFieldSecurityEventArgsBase
        Inherits EventArgs
    End Class

    Public Class CheckFieldSecurityEventArgs(Of T)
        Inherits CheckFieldSecurityEventArgsBase

        Public Sub New(ByVal Field As [Enum], ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As Security.PermissionInfo)
        End Sub
    End Class

    <AttributeUsage(AttributeTargets.Property)>
    Public Class BusinessFieldDisplayInEditorAttribute
        Inherits Attribute
    End Class

End Namespace

Namespace Security

    Public Class PermissionInfo
    End Class

End Namespace

' Maps a five-column listing of database tables and views (catalog, schema, name, description and
' a type label) onto a StrataFrame business object, with GetTables and GetViews filling it from
' INFORMATION_SCHEMA joined to each object's MS_Description extended property. The shared
' constructor builds the field metadata once per type: descriptors, field list, database types,
' enum map, lengths and native type codes. Every instance then returns those same shared objects
' from its overriding properties. The typed field properties read and write CurrentRow by column
' name, and the nested descriptor classes route data binding through those properties. Every
' constructor runs InitializeComponent, which sets the data source key, and then AddHandlers.
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports MicroFour.StrataFrame
Imports MicroFour.StrataFrame.Business
Imports MicroFour.StrataFrame.UI.Windows.Forms
Imports System.Collections.Generic
Imports System.Text


''' <summary>
''' The Serializable attribute works together with the protected serialization constructor further
''' down, so an instance can be rebuilt from a SerializationInfo.
''' </summary>
<System.Serializable()> _
Public Class SqlSchemaBo
    Inherits BusinessLayer

#Region "Component Designer generated code "

    ''' <summary>
    ''' Holds designer-created components; it is disposed only on an explicit Dispose, never on the
    ''' finalizer path.
    ''' </summary>
    Private components As System.ComponentModel.IContainer


    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False only the base class cleanup runs, so managed members such as
        ' components are left alone.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub InitializeComponent()
        Me.DataSourceKey = "Schema"
    End Sub

#End Region

    ''' <summary>
    ''' Hidden from the property grid and from designer code generation; get and set pass straight
    ''' through to the base, so behaviour is unchanged.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property RequiredFields() As RequiredFieldsCollection
        Get
            Return MyBase.RequiredFields
        End Get
        Set(ByVal value As RequiredFieldsCollection)
            MyBase.RequiredFields = value
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the designer in the same way as RequiredFields; storage stays in the base class.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property ParentRelationship() As IBusinessParentRelationship
        Get
            Return MyBase.ParentRelationship
        End Get
        Set(ByVal value As IBusinessParentRelationship)
            MyBase.ParentRelationship = value
        End Set
    End Property

    ''' <summary>
    ''' Bracket-quoted, comma-separated column list; it must name the same five columns as
    ''' CreateTableSchema and _AllFieldsList.
    ''' </summary>
    Protected Overrides ReadOnly Property AllFieldNames() As String
        Get
            Return "[Table_catalog],[Table_Schema],[Name],[Description],[TableType]"
        End Get
    End Property

    ''' <summary>
    ''' Database, TableName and TableSchema together name dbo.View_tables in StrataFrameSample,
    ''' while GetTables and GetViews pass SQL text with its own FROM clauses to FillDataTable.
    ''' </summary>
    Public Overrides ReadOnly Property Database() As String
        Get
            Return "StrataFrameSample"
        End Get
    End Property

    ''' <summary>
    ''' Name is the only key column, and the one shared array is handed to every caller of
    ''' PrimaryKeyFields.
    ''' </summary>
    Private Shared _PrimaryKeyFields() As String = {"Name"}
    Public Overrides ReadOnly Property PrimaryKeyFields() As String()
        Get
            Return _PrimaryKeyFields
        End Get
    End Property

    Public Overrides ReadOnly Property TableName() As String
        Get
            Return "View_tables"
        End Get
    End Property

    Public Overrides ReadOnly Property TableSchema() As String
        Get
            Return "dbo"
        End Get
    End Property

    ''' <summary>
    ''' A new array of columns is built on each call. Declaring columns(4) gives five slots, indexes
    ''' 0 to 4, because Visual Basic array bounds are upper bounds. Description is typed Object so
    ''' any value type the query returns fits.
    ''' </summary>
    Protected Overrides Function CreateTableSchema() As System.Data.DataColumn()
        Dim columns(4) As System.Data.DataColumn
        columns(0) = New System.Data.DataColumn("Table_catalog", GetType(String))
        columns(1) = New System.Data.DataColumn("Table_Schema", GetType(String))
        columns(2) = New System.Data.DataColumn("Name", GetType(String))
        columns(3) = New System.Data.DataColumn("Description", GetType(Object))
        columns(4) = New System.Data.DataColumn("TableType", GetType(String))
        Return columns
    End Function

    ''' <summary>
    ''' These overloads let rule code in this class name a field by the SqlSchemaBoFieldNames enum
    ''' instead of a string, so a misspelt field cannot compile; the string forms remain for names
    ''' outside the enum.
    ''' </summary>
    Protected Sub AddBrokenRule(ByVal Field As SqlSchemaBoFieldNames, ByVal ErrorMessage As String)
        MyBase.AddBrokenRule(Field, ErrorMessage)
    End Sub

    Protected Sub AddBrokenRule(ByVal FieldName As String, ByVal ErrorMessage As String)
        MyBase.AddBrokenRule(FieldName, ErrorMessage)
    End Sub

    ''' <summary>
    ''' The ByKey variants pass a message key instead of message text, and otherwise forward
    ''' unchanged to the base.
    ''' </summary>
    Protected Sub AddBrokenRuleByKey(ByVal Field As SqlSchemaBoFieldNames, ByVal ErrorMessageKey As String)
        MyBase.AddBrokenRuleByKey(Field, ErrorMessageKey)
    End Sub

    Protected Sub AddBrokenRuleByKey(ByVal FieldName As String, ByVal ErrorMessageKey As String)
        MyBase.AddBrokenRuleByKey(FieldName, ErrorMessageKey)
    End Sub

    ''' <summary>
    ''' This and the following shared fields are filled once in Shared Sub New, and every instance's
    ''' getter returns the same object, so a change made through one instance is seen by all.
    ''' </summary>
    Private Shared _AllFieldsList As List(Of String)
    Public Overrides ReadOnly Property AllFieldsList() As System.Collections.Generic.List(Of String)
        Get
            Return _AllFieldsList
        End Get
    End Property

    Private Shared _FieldDbTypes As Dictionary(Of String, DbType)
    Public Overrides ReadOnly Property FieldDbTypes() As System.Collections.Generic.Dictionary(Of String, System.Data.DbType)
        Get
            Return _FieldDbTypes
        End Get
    End Property

    ''' <summary>
    ''' Holds six entries, one more than the other maps, because CUSTOM_FIELD is mapped as well.
    ''' </summary>
    Private Shared _FieldEnums As BusinessLayerFieldEnumDictionary
    Public Overrides ReadOnly Property FieldEnums() As BusinessLayerFieldEnumDictionary
        Get
            Return _FieldEnums
        End Get
    End Property

    ''' <summary>
    ''' Holds lengths of 128 for the three name columns, 0 for Description and 5 for TableType,
    ''' which is exactly the length of the label 'Table' (and one more than 'View').
    ''' </summary>
    Private Shared _FieldLengths As Dictionary(Of String, Integer)
    Public Overrides ReadOnly Property FieldLengths() As System.Collections.Generic.Dictionary(Of String, Integer)
        Get
            Return _FieldLengths
        End Get
    End Property

    Private Shared _FieldNativeDbTypes As Dictionary(Of String, Integer)
    Public Overrides ReadOnly Property FieldNativeDbTypes() As System.Collections.Generic.Dictionary(Of String, Integer)
        Get
            Return _FieldNativeDbTypes
        End Get
    End Property

    ''' <summary>
    ''' Created empty in the shared constructor, so no field has a permission key entry.
    ''' </summary>
    Private Shared _FieldPermissionKeys As Dictionary(Of String, String)
    Public Overrides ReadOnly Property FieldPermissionKeys() As System.Collections.Generic.Dictionary(Of String, String)
        Get
            Return _FieldPermissionKeys
        End Get
    End Property

    ''' <summary>
    ''' Each String field property casts the CurrentRow value with CType; the getter needs a
    ''' non-null value, because a DBNull in the column makes the cast throw InvalidCastException.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Description("Table_catalog")> _
    <BusinessFieldDisplayInEditor()> _
    Public Property Table_catalog() As String
        Get
            Return CType(CurrentRow("Table_catalog"), String)
        End Get
        Set(ByVal Value As String)
            CurrentRow("Table_catalog") = Value
        End Set
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Description("Table_Schema")> _
    <BusinessFieldDisplayInEditor()> _
    Public Property Table_Schema() As String
        Get
            Return CType(CurrentRow("Table_Schema"), String)
        End Get
        Set(ByVal Value As String)
            CurrentRow("Table_Schema") = Value
        End Set
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Description("Name")> _
    <BusinessFieldDisplayInEditor()> _
    Public Property Name() As String
        Get
            Return CType(CurrentRow("Name"), String)
        End Get
        Set(ByVal Value As String)
            CurrentRow("Name") = Value
        End Set
    End Property


    ''' <summary>
    ''' The value is returned without a cast, so a DBNull comes back as DBNull.Value rather than
    ''' raising an exception.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Description("Description")> _
    <BusinessFieldDisplayInEditor()> _
    Public Property Description() As Object
        Get
            Return CurrentRow("Description")
        End Get
        Set(ByVal Value As Object)
            CurrentRow("Description") = Value
        End Set
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Description("TableType")> _
    <BusinessFieldDisplayInEditor()> _
    Public Property TableType() As String
        Get
            Return CType(CurrentRow("TableType"), String)
        End Get
        Set(ByVal Value As String)
            CurrentRow("TableType") = Value
        End Set
    End Property

    ''' <summary>
    ''' Values 0 to 4 follow the column order in CreateTableSchema and _AllFieldsList; CUSTOM_FIELD
    ''' = 5 sits past the real columns and is mapped only in _FieldEnums.
    ''' </summary>
    Public Enum SqlSchemaBoFieldNames
        Table_catalog = 0
        Table_Schema = 1
        Name = 2
        Description = 3
        TableType = 4
        CUSTOM_FIELD = 5

    End Enum
    ''' <summary>
    ''' Tells the base class which enum stands for this object's fields.
    ''' </summary>
    Public Overrides Function GetFieldEnumType() As System.Type
        Return GetType(SqlSchemaBoFieldNames)
    End Function

    ''' <summary>
    ''' The args are always built with SqlSchemaBoFieldNames as the type argument.
    ''' OnCheckFieldSecurity relies on that when it casts back, so the two methods must change
    ''' together or the cast there throws.
    ''' </summary>
    Protected Overrides Function CreateNewFieldSecurityEventArgs(ByVal Field As System.Enum, ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As Security.PermissionInfo) As CheckFieldSecurityEventArgsBase
        Return New CheckFieldSecurityEventArgs(Of SqlSchemaBoFieldNames)(Field, CustomField, PermissionKey, Perm)
    End Function

    ''' <summary>
    ''' Handlers receive the strongly typed args, so they can compare e's field against
    ''' SqlSchemaBoFieldNames members directly.
    ''' </summary>
    Public Event CheckFieldSecurity(ByVal sender As Object, ByVal e As CheckFieldSecurityEventArgs(Of SqlSchemaBoFieldNames))

    Protected Overrides Sub OnCheckFieldSecurity(ByVal e As CheckFieldSecurityEventArgsBase)
        RaiseEvent CheckFieldSecurity(Me, CType(e, CheckFieldSecurityEventArgs(Of SqlSchemaBoFieldNames)))
    End Sub

#Region "Column Descriptor classes"

    ''' <summary>
    ''' Each descriptor class binds one column name to its typed property, so binding code reads and
    ''' writes values through the property rather than through reflection. ComponentType returns the
    ''' outer class's shared _ComponentType.
    ''' </summary>
    Private Class Field_Table_catalog_Descriptor
        Inherits FieldPropertyDescriptor


        Private _PropertyType As Type
        Public Sub New()
            MyBase.New("Table_catalog")
            _PropertyType = GetType(String)
        End Sub

        Public Overrides Function GetValue(ByVal component As System.Object) As Object
            Return CType(component, SqlSchemaBo).Table_catalog
        End Function

        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            ' CType of Nothing to String yields Nothing; other values go through Visual Basic
            ' string conversion, which can throw for values it cannot convert.
            CType(component, SqlSchemaBo).Table_catalog = CType(Value, String)
        End Sub

        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property

        Public Overrides ReadOnly Property ComponentType() As Type
            Get
                Return _ComponentType
            End Get
        End Property

    End Class

    Private Class Field_Table_Schema_Descriptor
        Inherits FieldPropertyDescriptor


        Private _PropertyType As Type
        Public Sub New()
            MyBase.New("Table_Schema")
            _PropertyType = GetType(String)
        End Sub

        Public Overrides Function GetValue(ByVal component As System.Object) As Object
            Return CType(component, SqlSchemaBo).Table_Schema
        End Function

        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, SqlSchemaBo).Table_Schema = CType(Value, String)
        End Sub

        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property

        Public Overrides ReadOnly Property ComponentType() As Type
            Get
                Return _ComponentType
            End Get
        End Property

    End Class

    Private Class Field_Name_Descriptor
        Inherits FieldPropertyDescriptor


        Private _PropertyType As Type
        Public Sub New()
            MyBase.New("Name")
            _PropertyType = GetType(String)
        End Sub

        Public Overrides Function GetValue(ByVal component As System.Object) As Object
            Return CType(component, SqlSchemaBo).Name
        End Function

        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, SqlSchemaBo).Name = CType(Value, String)
        End Sub

        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property

        Public Overrides ReadOnly Property ComponentType() As Type
            Get
                Return _ComponentType
            End Get
        End Property

    End Class

    Private Class Field_Description_Descriptor
        Inherits FieldPropertyDescriptor


        Private _PropertyType As Type
        Public Sub New()
            MyBase.New("Description")
            _PropertyType = GetType(Object)
        End Sub

        Public Overrides Function GetValue(ByVal component As System.Object) As Object
            Return CType(component, SqlSchemaBo).Description
        End Function

        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            ' Description has no conversion step: the value is stored as given, matching the
            ' Object property type.
            CType(component, SqlSchemaBo).Description = Value
        End Sub

        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property

        Public Overrides ReadOnly Property ComponentType() As Type
            Get
                Return _ComponentType
            End Get
        End Property

    End Class

    Private Class Field_TableType_Descriptor
        Inherits FieldPropertyDescriptor


        Private _PropertyType As Type
        Public Sub New()
            MyBase.New("TableType")
            _PropertyType = GetType(String)
        End Sub

        Public Overrides Function GetValue(ByVal component As System.Object) As Object
            Return CType(component, SqlSchemaBo).TableType
        End Function

        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, SqlSchemaBo).TableType = CType(Value, String)
        End Sub

        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property

        Public Overrides ReadOnly Property ComponentType() As Type
            Get
                Return _ComponentType
            End Get
        End Property

    End Class


#End Region

    ''' <summary>
    ''' Reading this property changes it. The first read anywhere returns False and sets the shared
    ''' flag, so every later read from any instance returns True. For example, the first call gives
    ''' False and the second gives True, so do not read it just to inspect it.
    ''' </summary>
    Private Shared _AreCustomDescriptorsEvaluated As Boolean = False
    Protected Overrides ReadOnly Property AreCustomDescriptorsEvaluated() As Boolean
        Get
            Dim retValue As Boolean = _AreCustomDescriptorsEvaluated
            _AreCustomDescriptorsEvaluated = True
            Return retValue
        End Get
    End Property

    ''' <summary>
    ''' This shared field initializer runs before the body of Shared Sub New, so the descriptors can
    ''' rely on _ComponentType already being set.
    ''' </summary>
    Private Shared _ComponentType As Type = GetType(SqlSchemaBo)
    Private Shared _PropertyDescriptors As PropertyDescriptorDictionary
    Protected Overrides ReadOnly Property PropertyDescriptors() _
     As PropertyDescriptorDictionary
        Get
            Return _PropertyDescriptors
        End Get
    End Property

    ''' <summary>
    ''' Runs once before the type is first used. Adding a column means adding it to every map here,
    ''' and also to CreateTableSchema, AllFieldNames, the enum, a typed property and a descriptor
    ''' class, keeping the same name everywhere.
    ''' </summary>
    Shared Sub New()

        ' The value 10 is only the starting capacity; five descriptors are added.
        _PropertyDescriptors = New PropertyDescriptorDictionary(10)

        _PropertyDescriptors.Add("Table_catalog", New Field_Table_catalog_Descriptor())
        _PropertyDescriptors.Add("Table_Schema", New Field_Table_Schema_Descriptor())
        _PropertyDescriptors.Add("Name", New Field_Name_Descriptor())
        _PropertyDescriptors.Add("Description", New Field_Description_Descriptor())
        _PropertyDescriptors.Add("TableType", New Field_TableType_Descriptor())

        ' The list order matches the enum values and the column order in CreateTableSchema.
        _AllFieldsList = New List(Of String)(5)
        _AllFieldsList.Add("Table_catalog")
        _AllFieldsList.Add("Table_Schema")
        _AllFieldsList.Add("Name")
        _AllFieldsList.Add("Description")
        _AllFieldsList.Add("TableType")

        _FieldDbTypes = New Dictionary(Of String, DbType)(5)
        _FieldDbTypes.Add("Table_catalog", DbType.String)
        _FieldDbTypes.Add("Table_Schema", DbType.String)
        _FieldDbTypes.Add("Name", DbType.String)
        _FieldDbTypes.Add("Description", DbType.Object)
        ' TableType is registered as AnsiString, while the three name columns use String and
        ' Description uses Object.
        _FieldDbTypes.Add("TableType", DbType.AnsiString)

        _FieldEnums = New BusinessLayerFieldEnumDictionary(6)
        _FieldEnums.Add("Table_catalog", SqlSchemaBoFieldNames.Table_catalog)
        _FieldEnums.Add("Table_Schema", SqlSchemaBoFieldNames.Table_Schema)
        _FieldEnums.Add("Name", SqlSchemaBoFieldNames.Name)
        _FieldEnums.Add("Description", SqlSchemaBoFieldNames.Description)
        _FieldEnums.Add("TableType", SqlSchemaBoFieldNames.TableType)
        _FieldEnums.Add("CUSTOM_FIELD", SqlSchemaBoFieldNames.CUSTOM_FIELD)

        _FieldLengths = New Dictionary(Of String, Integer)(5)
        _FieldLengths.Add("Table_catalog", 128)
        _FieldLengths.Add("Table_Schema", 128)
        _FieldLengths.Add("Name", 128)
        _FieldLengths.Add("Description", 0)
        _FieldLengths.Add("TableType", 5)

        ' Stores an integer type code for each field alongside the DbType values above; the code
        ' for Description differs from the others.
        _FieldNativeDbTypes = New Dictionary(Of String, Integer)(5)
        _FieldNativeDbTypes.Add("Table_catalog", 12)
        _FieldNativeDbTypes.Add("Table_Schema", 12)
        _FieldNativeDbTypes.Add("Name", 12)
        _FieldNativeDbTypes.Add("Description", 23)
        _FieldNativeDbTypes.Add("TableType", 22)

        _FieldPermissionKeys = New Dictionary(Of String, String)(5)

    End Sub

    ''' <summary>
    ''' InitializeComponent sets DataSourceKey to 'Schema' before the handlers are attached, and
    ''' every constructor uses this same order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()
        Me.AddHandlers()
    End Sub

    ''' <summary>
    ''' Container.Add puts this object in the container, so it is disposed along with the container;
    ''' passing Nothing raises a NullReferenceException.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As IContainer)
        MyBase.New()

        Container.Add(Me)
        Me.InitializeComponent()
        Me.AddHandlers()
    End Sub

    ''' <summary>
    ''' Runs the same InitializeComponent and AddHandlers steps, so a deserialized object gets the
    ''' same data source key and event wiring as one built with New.
    ''' </summary>
    Protected Sub New(ByVal info As Runtime.Serialization.SerializationInfo, ByVal context As Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)

        'This call is required by the Component Designer.
        Me.InitializeComponent()
        Me.AddHandlers()
    End Sub

    ''' <summary>
    ''' Each constructor calls this exactly once; a second call would attach every handler again, so
    ''' each event would run it twice.
    ''' </summary>
    Private Sub AddHandlers()
        AddHandler Me.CheckRulesOnCurrentRow, AddressOf SqlSchemaBo_CheckRulesOnCurrentRow
        AddHandler Me.SetDefaultValues, AddressOf SqlSchemaBo_SetDefaultValues
    End Sub

    ''' <summary>
    ''' Lists base tables with their MS_Description text and a fixed 'Table' label, sorted by name,
    ''' and loads the result through FillDataTable. The LEFT JOIN keeps tables that have no
    ''' description, and ISNULL turns their missing value into ''.
    ''' </summary>
    Public Sub GetTables()
        Dim sb As New StringBuilder
        sb.Append("SELECT a.Table_catalog , a.Table_Schema , a.TABLE_NAME as Name, ISNULL(b.value, '') as Description, 'Table' as tabletype ")
        sb.Append(" FROM INFORMATION_SCHEMA.TABLES as a LEFT JOIN")
        sb.Append(" (SELECT * FROM ::fn_listextendedproperty ('ms_description', 'user', 'dbo', 'table', default, default, default)) as b")
        ' COLLATE puts both sides of the join on one collation, so the comparison does not fail
        ' when the two name columns use different collations.
        sb.Append(" ON a.TABLE_NAME COLLATE Latin1_General_CI_AS = b.objname")
        sb.Append(" WHERE (a.TABLE_TYPE = 'BASE TABLE') order by name")
        Me.FillDataTable(sb.ToString)
    End Sub
    ''' <summary>
    ''' Mirrors GetTables over INFORMATION_SCHEMA.VIEWS with a 'View' label. IsMsShipped = 0 leaves
    ''' out objects shipped with the server. The query also returns VIEW_DEFINITION, which is not
    ''' one of the five columns defined here, and it has no ORDER BY, so row order is up to the
    ''' server.
    ''' </summary>
    Public Sub GetViews()
        Dim sb As New StringBuilder
        sb.Append("SELECT a.Table_catalog , a.Table_Schema , a.TABLE_NAME as name, a.VIEW_DEFINITION, ISNULL(b.value, '') as Description , 'View' as tabletype")
        sb.Append(" FROM INFORMATION_SCHEMA.VIEWS as a LEFT JOIN")
        sb.Append(" (SELECT * FROM ::fn_listextendedproperty ('ms_description', 'user', 'dbo', 'view', default, default, default)) as b")
        sb.Append(" ON a.TABLE_NAME COLLATE Latin1_General_CI_AS = b.objname")
        sb.Append(" WHERE objectproperty(object_id(TABLE_NAME),'IsMsShipped') = 0")
        Me.FillDataTable(sb.ToString)
    End Sub

#Region "Business Rules"

    ''' <summary>
    ''' Attached to CheckRulesOnCurrentRow by AddHandlers. The AddBrokenRule and AddBrokenRuleByKey
    ''' overloads above are the way to report a broken rule for a field from here.
    ''' </summary>
    Private Sub SqlSchemaBo_CheckRulesOnCurrentRow(ByVal e As MicroFour.StrataFrame.Business.CheckRulesEventArgs)

    End Sub

    ''' <summary>
    ''' Attached to SetDefaultValues by AddHandlers, so it runs when the base class asks for default
    ''' values.
    ''' </summary>
    Private Sub SqlSchemaBo_SetDefaultValues()

    End Sub

#End Region

End Class

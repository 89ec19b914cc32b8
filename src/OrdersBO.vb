''' <summary>
''' Maps the dbo.Orders table of the StrataFrameSample database to a StrataFrame business object
''' with five typed columns. Metadata is built once in the shared constructor and handed to every
''' instance through overridden properties: the field list, DbTypes, native SQL types, lengths, enum
''' lookup and property descriptors. Typed properties read and write the current row, and the nested
''' descriptor class routes data binding through those properties by switching on the field enum.
''' Each instance constructor, including the deserialization one, runs InitializeComponent and then
''' AddHandlers, so rule checking and default-value handlers are attached however the object is
''' created.
''' </summary>
<Serializable()> _
Public Class OrdersBO
    Inherits MicroFour.StrataFrame.Business.BusinessLayer

#Region " Class Implementation "

#Region " Component Designer generated code "

    ''' <summary>
    ''' Parameterless constructor: designer setup comes first, then the event handlers are attached,
    ''' so the object is fully wired before any caller can touch it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        InitializeComponent()
        AddHandlers()

    End Sub

    ''' <summary>
    ''' Container constructor: it registers the object in the container before setup. A null
    ''' Container fails on the Add call, before InitializeComponent or AddHandlers run.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyBase.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)

        InitializeComponent()
        AddHandlers()

    End Sub


    ''' <summary>
    ''' Deserialization constructor: the base class restores state from info, then the same setup as
    ''' the other constructors runs, so a rebuilt copy has its handlers attached just like a new
    ''' one.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)

        InitializeComponent()
        AddHandlers()
    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Child components are released only on an explicit Dispose (disposing True), while the
        ' base Dispose runs in both cases.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If

        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub InitializeComponent()
        'OrdersBO
    End Sub

#End Region

#Region " InitializeComponent Hiders "

    ''' <summary>
    ''' Use Designer Properties instead.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <ComponentModel.Browsable(False), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property RequiredFields() As MicroFour.StrataFrame.Business.RequiredFieldsCollection
        Get
            ' Plain pass-through to the base; the override exists only to carry the attributes
            ' that hide the property from the property grid and from designer code serialization.
            Return MyBase.RequiredFields
        End Get
        Set(ByVal value As MicroFour.StrataFrame.Business.RequiredFieldsCollection)
            MyBase.RequiredFields = value
        End Set
    End Property

    ''' <summary>
    ''' Use Designer Properties instead.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <ComponentModel.Browsable(False), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property ParentRelationship() As MicroFour.StrataFrame.Business.IBusinessParentRelationship
        Get
            ' Same pass-through pattern as RequiredFields: the value is stored by the base class
            ' and only its design-time visibility changes.
            Return MyBase.ParentRelationship
        End Get
        Set(ByVal value As MicroFour.StrataFrame.Business.IBusinessParentRelationship)
            MyBase.ParentRelationship = value
        End Set
    End Property

#End Region

#Region " Table Info "


    ''' <summary>
    ''' Bracketed, comma-separated column list in the same order as CreateTableSchema and the field
    ''' enum. Adding a column means editing all of these together.
    ''' </summary>
    Protected Overrides ReadOnly Property AllFieldNames() As String
        Get
            Return "[or_pk],[or_cust_pk],[or_ponumber],[or_Created],[or_Version]"
        End Get
    End Property

    Public Overrides ReadOnly Property Database() As String
        Get
            ' Fixed database key. It is returned as a constant, so every instance points at the
            ' same data source name.
            Return "StrataFrameSample"
        End Get
    End Property
    'DO NOT DELETE BEGIN_CUSTOM_AREA
'BEGIN_CUSTOM_AREA 45b011b9-b6fb-442c-aa20-9d0c9054b6e2
    'END_CUSTOM_AREA 45b011b9-b6fb-442c-aa20-9d0c9054b6e2
    'DO NOT DELETE END_CUSTOM_AREA

    Private Shared _PrimaryKeyFields As String() = {"or_pk"}
    ''' <summary>
    ''' Returns the shared array itself rather than a copy, so an element changed by one caller is
    ''' seen by every OrdersBO instance. Callers must treat it as read-only.
    ''' </summary>
    Public Overrides ReadOnly Property PrimaryKeyFields() As String()
        Get
            Return _PrimaryKeyFields
        End Get
    End Property

    ''' <summary>
    ''' Returns the name of the table that this object is wrapping.
    ''' </summary>
    Public Overrides ReadOnly Property TableName() As String
        Get
            Return "Orders"
        End Get
    End Property

    ''' <summary>
    ''' Returns the schema of the table that this object is wrapping.
    ''' </summary>
    Public Overrides ReadOnly Property TableSchema() As String
        Get
            Return "dbo"
        End Get
    End Property

    ''' <summary>
    ''' Dim Schema(4) gives five slots, indexes 0 to 4, one per column. The CLR types here must
    ''' agree with the casts in the typed properties, for example Int32 for or_pk to match CInt.
    ''' </summary>
    Protected Overloads Overrides Function CreateTableSchema() As System.Data.DataColumn()
        Dim Schema(4) As System.Data.DataColumn
        Schema(0) = New System.Data.DataColumn("or_pk", GetType(System.Int32))
        Schema(1) = New System.Data.DataColumn("or_cust_pk", GetType(System.Int32))
        Schema(2) = New System.Data.DataColumn("or_ponumber", GetType(System.String))
        Schema(3) = New System.Data.DataColumn("or_Created", GetType(System.DateTime))
        Schema(4) = New System.Data.DataColumn("or_Version", GetType(System.Int32))
        Return Schema
    End Function


#End Region

#Region " AddBrokenRule overrides "

    ''' <summary>
    ''' The cast to System.Enum is what makes this call reach the base overload. With the
    ''' OrdersBOFieldNames argument left as is, overload resolution would pick this same method
    ''' again and recurse until the stack overflows.
    ''' </summary>
    Protected Overloads Sub AddBrokenRule(ByVal Field As OrdersBOFieldNames, ByVal ErrorMessage As String)
        AddBrokenRule(CType(Field, System.Enum), ErrorMessage)
    End Sub

    ''' <summary>
    ''' MyBase is explicit so the call goes to the base implementation and not back into this
    ''' overload.
    ''' </summary>
    Protected Overloads Sub AddBrokenRule(ByVal FieldName As String, ByVal ErrorMessage As String)
        MyBase.AddBrokenRule(FieldName, ErrorMessage)
    End Sub

    ''' <summary>
    ''' Same cast-to-Enum pattern as AddBrokenRule, for messages looked up by key instead of given
    ''' as text.
    ''' </summary>
    Protected Overloads Sub AddBrokenRuleByKey(ByVal Field As OrdersBOFieldNames, ByVal ErrorMessageKey As String)
        AddBrokenRuleByKey(CType(Field, System.Enum), ErrorMessageKey)
    End Sub

    Protected Overloads Sub AddBrokenRuleByKey(ByVal FieldName As String, ByVal ErrorMessageKey As String)
        MyBase.AddBrokenRuleByKey(FieldName, ErrorMessageKey)
    End Sub

#End Region

#Region " AddBusinessRules "

    ''' <summary>
    ''' This and the dictionaries below are shared, so a single copy serves every instance. All are
    ''' filled in the shared constructor, which runs before any instance member can read them.
    ''' </summary>
    Private Shared _AllFieldsList As System.Collections.Generic.List(Of String)
    Public Overrides ReadOnly Property AllFieldsList() As System.Collections.Generic.List(Of String)
        Get
            Return _AllFieldsList
        End Get
    End Property

    Private Shared _FieldDbTypes As System.Collections.Generic.Dictionary(Of String, System.Data.DbType)
    Public Overrides ReadOnly Property FieldDbTypes() As System.Collections.Generic.Dictionary(Of String, System.Data.DbType)
        Get
            Return _FieldDbTypes
        End Get
    End Property

    Private Shared _FieldEnums As MicroFour.StrataFrame.Business.BusinessLayerFieldEnumDictionary
    Public Overrides ReadOnly Property FieldEnums() As MicroFour.StrataFrame.Business.BusinessLayerFieldEnumDictionary
        Get
            Return _FieldEnums
        End Get
    End Property

    Private Shared _FieldLengths As System.Collections.Generic.Dictionary(Of String, Integer)
    Public Overrides ReadOnly Property FieldLengths() As System.Collections.Generic.Dictionary(Of String, Integer)
        Get
            Return _FieldLengths
        End Get
    End Property

    Private Shared _FieldNativeDbTypes As System.Collections.Generic.Dictionary(Of String, Integer)
    Public Overrides ReadOnly Property FieldNativeDbTypes() As System.Collections.Generic.Dictionary(Of String, Integer)
        Get
            Return _FieldNativeDbTypes
        End Get
    End Property

    ''' <summary>
    ''' Created empty in the shared constructor, so no field has a permission key mapped here.
    ''' </summary>
    Private Shared _FieldPermissionKeys As System.Collections.Generic.Dictionary(Of String, String)
    Public Overrides ReadOnly Property FieldPermissionKeys() As System.Collections.Generic.Dictionary(Of String, String)
        Get
            Return _FieldPermissionKeys
        End Get
    End Property

#End Region

#End Region

#Region " Table Fields "
    <ComponentModel.Browsable(False), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), _
     ComponentModel.Description("or_pk"), MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor()> _
    Public Property or_pk() As Integer
        Get
            ' Reads from CurrentRow, so the value depends on which row the object is positioned
            ' on. A DBNull in the column makes CInt throw InvalidCastException. The other typed
            ' getters behave the same way with CStr and CDate.
            Return CInt(CurrentRow.Item("or_pk"))
        End Get
        Set(ByVal Value As Integer)
            ' Writes straight into the current row's column. Any change tracking or validation
            ' happens at the row and base-class level, not in this setter.
            CurrentRow.Item("or_pk") = Value
        End Set
    End Property
    <ComponentModel.Browsable(False), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), _
     ComponentModel.Description("or_cust_pk"), MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor()> _
    Public Property or_cust_pk() As Integer
        Get
            Return CInt(CurrentRow.Item("or_cust_pk"))
        End Get
        Set(ByVal Value As Integer)
            CurrentRow.Item("or_cust_pk") = Value
        End Set
    End Property
    <ComponentModel.Browsable(False), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), _
     ComponentModel.Description("or_ponumber"), MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor()> _
    Public Property or_ponumber() As String
        Get
            ' CStr on a DBNull column throws, so a NULL purchase order number can't be read
            ' through this property without first checking the row.
            Return CStr(CurrentRow.Item("or_ponumber"))
        End Get
        Set(ByVal Value As String)
            CurrentRow.Item("or_ponumber") = Value
        End Set
    End Property
    <ComponentModel.Browsable(False), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), _
     ComponentModel.Description("or_Created"), MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor()> _
    Public Property or_Created() As Date
        Get
            Return CDate(CurrentRow.Item("or_Created"))
        End Get
        Set(ByVal Value As Date)
            CurrentRow.Item("or_Created") = Value
        End Set
    End Property
    <ComponentModel.Browsable(False), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), _
     ComponentModel.Description("or_Version"), MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor()> _
    Public Property or_Version() As Integer
        Get
            Return CInt(CurrentRow.Item("or_Version"))
        End Get
        Set(ByVal Value As Integer)
            CurrentRow.Item("or_Version") = Value
        End Set
    End Property
    
    ''' <summary>
    ''' Returns the field enumerator of this object's fields.
    ''' </summary>
    Public Overrides Function GetFieldEnumType() As System.Type
        ' Lets the base class learn the enum that names this object's fields, the same enum used
        ' by FieldEnums, the descriptors and the security event.
        Return GetType(OrdersBOFieldNames)
    End Function


#End Region

#Region " CheckFieldSecurity Enum "

    ''' <summary>
    ''' Member order matches AllFieldNames and the schema. CUSTOM_FIELD has no column and is absent
    ''' from the descriptors, so binding code that passes it to FieldDescriptor hits the Case Else
    ''' and throws.
    ''' </summary>
    Public Enum OrdersBOFieldNames
        [or_pk]
        [or_cust_pk]
        [or_ponumber]
        [or_Created]
        [or_Version]
        CUSTOM_FIELD    'Lets the Business Object handle this field's security with the CustomField Parameter of the Event
    End Enum

    ''' <summary>
    ''' Builds the generic, enum-typed args. This is what lets OnCheckFieldSecurity cast the base
    ''' args back to CheckFieldSecurityEventArgs(Of OrdersBOFieldNames).
    ''' </summary>
    Protected Overrides Function CreateNewFieldSecurityEventArgs(ByVal Field As System.Enum, ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As MicroFour.StrataFrame.Security.PermissionInfo) As MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgsBase
        Return New MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgs(Of OrdersBOFieldNames)(Field, CustomField, PermissionKey, Perm)
    End Function

    Public Event CheckFieldSecurity(ByVal sender As Object, ByVal e As MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgs(Of OrdersBOFieldNames))
    Protected Overrides Sub OnCheckFieldSecurity(ByVal e As MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgsBase)
        ' The CType only succeeds for args created by CreateNewFieldSecurityEventArgs above; args
        ' of any other concrete type would raise InvalidCastException here.
        RaiseEvent CheckFieldSecurity(Me, CType(e, MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgs(Of OrdersBOFieldNames)))
    End Sub

#End Region

#Region "Custom PropertyDescriptors"


    ''' <summary>
    ''' Property descriptor bound to one field enum value. Reads and writes go through the typed
    ''' properties instead of reflection, so they take the same path and casts as ordinary code.
    ''' </summary>
    Private Class FieldDescriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor(Of OrdersBO.OrdersBOFieldNames)

        Private Shared _ComponentType As Type = GetType(OrdersBO)
        Public Sub New(ByVal field As OrdersBO.OrdersBOFieldNames, ByVal fieldType As Type)
            MyBase.New(field, fieldType)
        End Sub

        Public Overrides Function GetValue(ByVal component As Object) As Object
            Dim obj As OrdersBO = CType(component, OrdersBO)
            ' Select on the field enum passed to the constructor; each case returns the typed
            ' property, boxed as Object.
            Select Case Field
                Case OrdersBO.OrdersBOFieldNames.or_pk
                    Return obj.or_pk
                Case OrdersBO.OrdersBOFieldNames.or_cust_pk
                    Return obj.or_cust_pk
                Case OrdersBO.OrdersBOFieldNames.or_ponumber
                    Return obj.or_ponumber
                Case OrdersBO.OrdersBOFieldNames.or_Created
                    Return obj.or_Created
                Case OrdersBO.OrdersBOFieldNames.or_Version
                    Return obj.or_Version
                Case Else
                    ' Reached only for CUSTOM_FIELD or a value outside the enum, since every
                    ' column has its own case.
                    Throw New MicroFour.StrataFrame.Business.BusinessLayerException("Field not supported.")
            End Select
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal value As Object)
            Dim obj As OrdersBO = CType(component, OrdersBO)
            ' CType on Nothing yields the type's default value. For example, a null value sets
            ' or_pk to 0 and or_Created to Date.MinValue, while or_ponumber stores Nothing in the
            ' row.
            Select Case Field
                Case OrdersBO.OrdersBOFieldNames.or_pk
                    obj.or_pk = CType(value, Integer)
                Case OrdersBO.OrdersBOFieldNames.or_cust_pk
                    obj.or_cust_pk = CType(value, Integer)
                Case OrdersBO.OrdersBOFieldNames.or_ponumber
                    obj.or_ponumber = CType(value, String)
                Case OrdersBO.OrdersBOFieldNames.or_Created
                    obj.or_Created = CType(value, Date)
                Case OrdersBO.OrdersBOFieldNames.or_Version
                    obj.or_Version = CType(value, Integer)
                Case Else
                    Throw New MicroFour.StrataFrame.Business.BusinessLayerException("Field not supported.")
            End Select
        End Sub

        Public Overrides ReadOnly Property ComponentType() As System.Type
            Get
                Return _ComponentType
            End Get
        End Property
    End Class

#Region "Property Descriptors"
    'DO NOT DELETE BEGIN_CUSTOM_AREA
'BEGIN_CUSTOM_AREA feea79ec-26c3-4034-8cfa-fde54577fbe6
    'END_CUSTOM_AREA feea79ec-26c3-4034-8cfa-fde54577fbe6
    'DO NOT DELETE END_CUSTOM_AREA

    Private Shared _AreCustomDescriptorsEvaluated As Boolean = False
    ''' <summary>
    ''' Read-once flag shared across all instances. The first read anywhere returns False and flips
    ''' the flag, so every later read returns True. Only the first caller in the process sees the
    ''' unevaluated state.
    ''' </summary>
    Protected Overrides ReadOnly Property AreCustomDescriptorsEvaluated() As Boolean
        Get
            Dim result As Boolean = _AreCustomDescriptorsEvaluated
            _AreCustomDescriptorsEvaluated = True
            Return result
        End Get
    End Property

    ''' <summary>
    ''' Shared dictionary filled in the shared constructor. Keys must match the column names
    ''' exactly, since they are the names the descriptors are looked up by.
    ''' </summary>
    Private Shared _PropertyDescriptors As New MicroFour.StrataFrame.Business.PropertyDescriptorDictionary(10)
    Protected Overrides ReadOnly Property PropertyDescriptors() As MicroFour.StrataFrame.Business.PropertyDescriptorDictionary
        Get
            Return _PropertyDescriptors
        End Get
    End Property

    ''' <summary>
    ''' Runs once per application domain before the first use of OrdersBO. The Add calls throw on
    ''' duplicate keys, so each field name can appear only once per collection.
    ''' </summary>
    Shared Sub New()
        _PropertyDescriptors.Add("or_pk", New FieldDescriptor(OrdersBOFieldNames.or_pk, GetType(System.Int32)))
        _PropertyDescriptors.Add("or_cust_pk", New FieldDescriptor(OrdersBOFieldNames.or_cust_pk, GetType(System.Int32)))
        _PropertyDescriptors.Add("or_ponumber", New FieldDescriptor(OrdersBOFieldNames.or_ponumber, GetType(System.String)))
        _PropertyDescriptors.Add("or_Created", New FieldDescriptor(OrdersBOFieldNames.or_Created, GetType(System.DateTime)))
        _PropertyDescriptors.Add("or_Version", New FieldDescriptor(OrdersBOFieldNames.or_Version, GetType(System.Int32)))

        _AllFieldsList = New System.Collections.Generic.List(Of String)(5)
        _AllFieldsList.Add("or_pk")
        _AllFieldsList.Add("or_cust_pk")
        _AllFieldsList.Add("or_ponumber")
        _AllFieldsList.Add("or_Created")
        _AllFieldsList.Add("or_Version")

        _FieldDbTypes = New System.Collections.Generic.Dictionary(Of String, System.Data.DbType)(5)
        _FieldDbTypes.Add("or_pk", System.Data.DbType.Int32)
        _FieldDbTypes.Add("or_cust_pk", System.Data.DbType.Int32)
        _FieldDbTypes.Add("or_ponumber", System.Data.DbType.String)
        _FieldDbTypes.Add("or_Created", System.Data.DbType.DateTime)
        _FieldDbTypes.Add("or_Version", System.Data.DbType.Int32)

        ' Holds six entries, one more than the other collections, because CUSTOM_FIELD is also
        ' mapped by name.
        _FieldEnums = New MicroFour.StrataFrame.Business.BusinessLayerFieldEnumDictionary(6)
        _FieldEnums.Add("or_pk", OrdersBOFieldNames.or_pk)
        _FieldEnums.Add("or_cust_pk", OrdersBOFieldNames.or_cust_pk)
        _FieldEnums.Add("or_ponumber", OrdersBOFieldNames.or_ponumber)
        _FieldEnums.Add("or_Created", OrdersBOFieldNames.or_Created)
        _FieldEnums.Add("or_Version", OrdersBOFieldNames.or_Version)
        _FieldEnums.Add("CUSTOM_FIELD", OrdersBOFieldNames.CUSTOM_FIELD)

        ' Only or_ponumber has a real length (25). The numeric and date columns use 0.
        _FieldLengths = New System.Collections.Generic.Dictionary(Of String, Integer)(5)
        _FieldLengths.Add("or_pk", 0)
        _FieldLengths.Add("or_cust_pk", 0)
        _FieldLengths.Add("or_ponumber", 25)
        _FieldLengths.Add("or_Created", 0)
        _FieldLengths.Add("or_Version", 0)

        _FieldNativeDbTypes = New System.Collections.Generic.Dictionary(Of String, Integer)(5)
        ' SqlDbType values are stored as their Integer form, because the dictionary holds Integer.
        ' They describe SQL Server native types, while _FieldDbTypes holds the provider-neutral
        ' DbType equivalents.
        _FieldNativeDbTypes.Add("or_pk", System.Data.SqlDbType.Int)
        _FieldNativeDbTypes.Add("or_cust_pk", System.Data.SqlDbType.Int)
        _FieldNativeDbTypes.Add("or_ponumber", System.Data.SqlDbType.NVarChar)
        _FieldNativeDbTypes.Add("or_Created", System.Data.SqlDbType.DateTime)
        _FieldNativeDbTypes.Add("or_Version", System.Data.SqlDbType.Int)

        _FieldPermissionKeys = New System.Collections.Generic.Dictionary(Of String, String)(5)
    End Sub
#End Region

#End Region

#Region " Event Handlers "

    Private Sub AddHandlers()
        ' Called from every constructor, so each instance subscribes its own handlers to its own
        ' rule-check and default-value events.
        AddHandler Me.CheckRulesOnCurrentRow, AddressOf OrdersBO_CheckRulesOnCurrentRow
        AddHandler Me.SetDefaultValues, AddressOf OrdersBO_SetDefaultValues
    End Sub

    ''' <summary>
    ''' Loads every row and column of the orders table. The command carries only its text here; no
    ''' connection or parameters are set on it before it is passed to FillDataTable.
    ''' </summary>
    Public Sub Fillall()
        Dim cmd As New System.Data.SqlClient.SqlCommand()
        cmd.CommandText = "select * from orders"
        FillDataTable(cmd)
    End Sub

    Private Sub OrdersBO_CheckRulesOnCurrentRow(ByVal e As MicroFour.StrataFrame.Business.CheckRulesEventArgs)
    End Sub

    Private Sub OrdersBO_SetDefaultValues()
    End Sub

#End Region

End Class

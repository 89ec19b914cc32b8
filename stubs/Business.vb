' Stand-in for the framework's business and data layers, which no registry serves: only the members
' that the program calls or overrides. A business object keeps its rows in a DataTable and reads and
' writes them in the SQLite file named by its Database connection string, through Mono.Data.Sqlite,
' in place of SQL Server.
Imports System.ComponentModel
Imports System.Configuration
Imports System.Data
Imports System.Data.Common
Imports System.Runtime.Serialization
Imports System.Windows.Forms
Imports MicroFour.StrataFrame.Data
Imports MicroFour.StrataFrame.Security
Imports Mono.Data.Sqlite

Namespace MicroFour.StrataFrame.Data

    Public Enum SaveUndoResult
        Success
        Failed
    End Enum

End Namespace

Namespace MicroFour.StrataFrame.Security

    Public Class PermissionInfo
    End Class

End Namespace

Namespace MicroFour.StrataFrame.Business

    Public Enum BusinessUndoType
        AllRows
        CurrentRowOnly
    End Enum

    Public Class RequiredFieldsCollection
    End Class

    Public Interface IBusinessParentRelationship
    End Interface

    Public Class CheckRulesEventArgs
        Inherits EventArgs
    End Class

    Public Class CheckFieldSecurityEventArgsBase
        Inherits EventArgs
    End Class

    Public Class CheckFieldSecurityEventArgs(Of T)
        Inherits CheckFieldSecurityEventArgsBase

        ' Nothing in this program raises a field security check, so the arguments are not kept.
        Public Sub New(ByVal Field As [Enum], ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As PermissionInfo)
        End Sub
    End Class

    Public Class BusinessLayerException
        Inherits Exception

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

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

    Public MustInherit Class FieldPropertyDescriptor(Of T)
        Inherits PropertyDescriptor

        Private ReadOnly _fieldType As Type

        Public Sub New(ByVal field As T, ByVal fieldType As Type)
            MyBase.New(field.ToString(), Nothing)
            Me.Field = field
            _fieldType = fieldType
        End Sub

        Public ReadOnly Property Field As T

        Public Overrides ReadOnly Property PropertyType As Type
            Get
                Return _fieldType
            End Get
        End Property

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

    Public MustInherit Class BusinessLayer
        Inherits Component

        Public Event CheckRulesOnCurrentRow(ByVal e As CheckRulesEventArgs)
        Public Event SetDefaultValues()
        Public Event ParentFormLoading()
        ' Raised when the current row moves or its values should be shown again.
        Friend Event Navigated As EventHandler

        Private ReadOnly _table As DataTable
        Private ReadOnly _brokenRules As New List(Of String)
        Private _index As Integer = -1
        Private _parentContainer As ContainerControl

        Public Sub New()
            _table = New DataTable(TableName)
            _table.Columns.AddRange(CreateTableSchema())
            ' New rows come through Add, not from a grid's row for new entries.
            _table.DefaultView.AllowNew = False
        End Sub

        ' Nothing in this program serializes a business object; a deserialized one starts empty.
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            Me.New()
        End Sub

        Public MustOverride ReadOnly Property Database As String
        Public MustOverride ReadOnly Property TableName As String
        Public MustOverride ReadOnly Property PrimaryKeyFields As String()
        Protected MustOverride Function CreateTableSchema() As DataColumn()

        ' The generated business objects override these; the stand-in reads none of them.
        Public Overridable Property RequiredFields As RequiredFieldsCollection
        Public Overridable Property ParentRelationship As IBusinessParentRelationship
        Protected Overridable ReadOnly Property AllFieldNames As String
        Public Overridable ReadOnly Property TableSchema As String
        Public Overridable ReadOnly Property AllFieldsList As List(Of String)
        Public Overridable ReadOnly Property FieldDbTypes As Dictionary(Of String, DbType)
        Public Overridable ReadOnly Property FieldEnums As BusinessLayerFieldEnumDictionary
        Public Overridable ReadOnly Property FieldLengths As Dictionary(Of String, Integer)
        Public Overridable ReadOnly Property FieldNativeDbTypes As Dictionary(Of String, Integer)
        Public Overridable ReadOnly Property FieldPermissionKeys As Dictionary(Of String, String)
        Protected Overridable ReadOnly Property AreCustomDescriptorsEvaluated As Boolean
        Protected Overridable ReadOnly Property PropertyDescriptors As PropertyDescriptorDictionary

        Public Overridable Function GetFieldEnumType() As Type
            Return Nothing
        End Function

        Protected Overridable Function CreateNewFieldSecurityEventArgs(ByVal Field As [Enum], ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As PermissionInfo) As CheckFieldSecurityEventArgsBase
            Return New CheckFieldSecurityEventArgsBase()
        End Function

        Protected Overridable Sub OnCheckFieldSecurity(ByVal e As CheckFieldSecurityEventArgsBase)
        End Sub

        Public Property SynchronizingObject As ISynchronizeInvoke

        Public Property ParentContainer As ContainerControl
            Get
                Return _parentContainer
            End Get
            Set(ByVal value As ContainerControl)
                _parentContainer = value
                AddHandler DirectCast(value, Form).Load, Sub(sender, e) RaiseEvent ParentFormLoading()
            End Set
        End Property

        ' The rows as the bound controls see them; CurrentRowIndex is a position in this view.
        Friend ReadOnly Property CurrentView As DataView
            Get
                Return _table.DefaultView
            End Get
        End Property

        Friend Property CurrentRowIndex As Integer
            Get
                Return _index
            End Get
            Set(ByVal value As Integer)
                _index = value
                Refresh()
            End Set
        End Property

        Public ReadOnly Property CurrentRow As DataRow
            Get
                Return CurrentView(_index).Row
            End Get
        End Property

        Public ReadOnly Property IsDirty As Boolean
            Get
                Return _table.GetChanges() IsNot Nothing
            End Get
        End Property

        Protected Sub FillDataTable(ByVal Command As DbCommand)
            ' Only CommandText is used, run on a new SQLite connection; the given command's own
            ' connection, parameters and command type are ignored here, whereas the framework
            ' executes the command it is handed.
            Using connection As SqliteConnection = OpenConnection(), adapter As New SqliteDataAdapter(Command.CommandText, connection)
                _table.Clear()
                adapter.Fill(_table)
            End Using
            CurrentRowIndex = If(CurrentView.Count > 0, 0, -1)
        End Sub

        Public Sub Add()
            Dim row As DataRow = _table.NewRow()
            _table.Rows.Add(row)
            For i As Integer = 0 To CurrentView.Count - 1
                If CurrentView(i).Row Is row Then _index = i
            Next
            RaiseEvent SetDefaultValues()
            Refresh()
        End Sub

        ' Rows are always open to changes here, so there is no edit state to enter.
        Public Sub Edit()
        End Sub

        Public Sub Undo(Optional ByVal UndoType As BusinessUndoType = BusinessUndoType.AllRows)
            If UndoType = BusinessUndoType.CurrentRowOnly Then
                CurrentRow.RejectChanges()
            Else
                _table.RejectChanges()
            End If
            CurrentRowIndex = Math.Min(_index, CurrentView.Count - 1)
        End Sub

        Public Sub Refresh()
            RaiseEvent Navigated(Me, EventArgs.Empty)
        End Sub

        Public Function Save() As SaveUndoResult
            _brokenRules.Clear()
            RaiseEvent CheckRulesOnCurrentRow(New CheckRulesEventArgs())
            If _brokenRules.Count > 0 Then Return SaveUndoResult.Failed
            Try
                Using connection As SqliteConnection = OpenConnection(),
                      adapter As New SqliteDataAdapter("SELECT * FROM [" & TableName & "]", connection),
                      builder As New SqliteCommandBuilder(adapter)
                    ' A new row whose key is left empty gets the key that the database assigned.
                    AddHandler adapter.RowUpdated,
                        Sub(sender, e)
                            If e.Errors Is Nothing AndAlso e.StatementType = StatementType.Insert AndAlso PrimaryKeyFields.Length = 1 AndAlso e.Row.IsNull(PrimaryKeyFields(0)) Then
                                e.Row(PrimaryKeyFields(0)) = New SqliteCommand("SELECT last_insert_rowid()", connection).ExecuteScalar()
                            End If
                        End Sub
                    adapter.Update(_table)
                End Using
            Catch ex As DbException
                Return SaveUndoResult.Failed
            End Try
            Return SaveUndoResult.Success
        End Function

        Protected Sub AddBrokenRule(ByVal Field As [Enum], ByVal ErrorMessage As String)
            AddBrokenRule(Field.ToString(), ErrorMessage)
        End Sub

        Protected Sub AddBrokenRule(ByVal FieldName As String, ByVal ErrorMessage As String)
            _brokenRules.Add(FieldName & ": " & ErrorMessage)
        End Sub

        ' There are no localized messages here, so a message key stands as the message.
        Protected Sub AddBrokenRuleByKey(ByVal Field As [Enum], ByVal ErrorMessageKey As String)
            AddBrokenRule(Field.ToString(), ErrorMessageKey)
        End Sub

        Protected Sub AddBrokenRuleByKey(ByVal FieldName As String, ByVal ErrorMessageKey As String)
            AddBrokenRule(FieldName, ErrorMessageKey)
        End Sub

        Private Function OpenConnection() As SqliteConnection
            Dim connection As New SqliteConnection(ConfigurationManager.ConnectionStrings(Database).ConnectionString)
            connection.Open()
            Return connection
        End Function
    End Class

    ' The data source of the grids and bindings: the business object's rows, with its position and
    ' the business object's current row kept in step both ways.
    Public Class BusinessBindingSource
        Inherits BindingSource

        Private _businessObject As BusinessLayer

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Public Property ParentForm As Form

        Public Property BusinessObject As BusinessLayer
            Get
                Return _businessObject
            End Get
            Set(ByVal value As BusinessLayer)
                _businessObject = value
                DataSource = value.CurrentView
                AddHandler value.Navigated, AddressOf BusinessObject_Navigated
            End Set
        End Property

        Private Sub BusinessObject_Navigated(ByVal sender As Object, ByVal e As EventArgs)
            If _businessObject.CurrentRowIndex >= 0 Then Position = _businessObject.CurrentRowIndex
            ResetCurrentItem()
        End Sub

        Protected Overrides Sub OnPositionChanged(ByVal e As EventArgs)
            MyBase.OnPositionChanged(e)
            If _businessObject.CurrentRowIndex <> Position Then _businessObject.CurrentRowIndex = Position
        End Sub
    End Class

End Namespace

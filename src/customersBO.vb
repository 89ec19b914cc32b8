''' <summary>
''' Describes the Customers table to the business layer (its database name, the single key column
''' cust_pk and seven typed columns) and loads every customer row through FillDataTable. The columns
''' returned by CreateTableSchema must agree with the table's columns and with the key name in
''' PrimaryKeyFields.
''' </summary>
<Serializable()> _
Public Class customersBO
    Inherits MicroFour.StrataFrame.Business.BusinessLayer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyBase.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

#Region " Table Info "

    Public Overrides ReadOnly Property Database() As String
        Get
            Return "StrataFrameSample"
        End Get
    End Property

    ''' <summary>
    ''' Shared, so all instances hand out this one array; writing into it changes the key for every
    ''' customersBO.
    ''' </summary>
    Private Shared _PrimaryKeyFields As String() = {"cust_pk"}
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
            Return "Customers"
        End Get
    End Property

    Protected Overrides Function CreateTableSchema() As System.Data.DataColumn()
        ' An upper bound of 6 gives seven slots, 0 to 6. A new column needs a larger bound and its
        ' own slot filled, or the array holds Nothing there.
        Dim Schema(6) As System.Data.DataColumn
        Schema(0) = New System.Data.DataColumn("cust_pk", GetType(System.Int32))
        Schema(1) = New System.Data.DataColumn("cust_Company", GetType(System.String))
        Schema(2) = New System.Data.DataColumn("cust_FirstName", GetType(System.String))
        Schema(3) = New System.Data.DataColumn("cust_LastName", GetType(System.String))
        Schema(4) = New System.Data.DataColumn("cust_Address1", GetType(System.String))
        Schema(5) = New System.Data.DataColumn("cust_Address2", GetType(System.String))
        Schema(6) = New System.Data.DataColumn("cust_City", GetType(System.String))
        Return Schema
    End Function

#End Region

    ''' <summary>
    ''' Has no WHERE clause, so every customer is loaded.
    ''' </summary>
    Public Sub Fillall()
        Dim cmd As New System.Data.SqlClient.SqlCommand()
        cmd.CommandText = "select * from customers"
        FillDataTable(cmd)
    End Sub

End Class

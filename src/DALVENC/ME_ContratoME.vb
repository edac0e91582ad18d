' Provides a SubSonic record class and typed list for the ME_ContratoME table, which has an
' auto-numbered ID, a nullable integer code and a nullable description. The nullable code appears
' as a plain Integer that reads 0 when the column is null, plus a companion flag that reports
' nullness and can switch it. Each constructor and static accessor first ensures the table schema
' is built and registered once with the provider. Insert and Update build a new record, fill it
' and save it under the current user's name. Filter then trims an already loaded list in memory.
Imports System
Imports SubSonic
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
''' <summary>
''' Strongly-typed collection for the Me_ContratoME class.
''' </summary>
<Serializable()> _
Public Class Me_ContratoMECollection
    Inherits ActiveList(Of Me_ContratoME, Me_ContratoMECollection)
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Drops each item that fails any stored equality condition and hands back this same list.
    ''' Non-equality conditions never remove anything.
    ''' </summary>
    Public Function Filter() As Me_ContratoMECollection
        ' The loop runs backward so that removing an item does not move the unchecked items below
        ' it.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Me_ContratoME = Me(i)
            For Each where As Where In wheres
                Dim remove As Boolean = False
                ' The condition's column name must match a property of this class, case
                ' ignored.
                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                ' If the condition's column name matches no property, pi is Nothing and this
                ' access throws.
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case where.Comparison
                        Case Comparison.Equals
                            ' The comparison uses Object.Equals, so a null CodContratoME read
                            ' through its property becomes 0. It therefore matches a condition
                            ' value of Integer 0 but not Nothing.
                            If Not Object.Equals(val, where.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                ' The first failing condition removes the item, and the rest are skipped.
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function


End Class
''' <summary>
''' This is an ActiveRecord class which wraps the ME_ContratoME table.
''' </summary>
<Serializable()> _
Public Class Me_ContratoME
    Inherits ActiveRecord(Of Me_ContratoME)
#Region ".ctors and Default Settings"
    ''' <summary>
    ''' The schema comes first so the defaults and the later save have a table definition, and
    ''' MarkNew makes the first Save insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With True, database defaults are applied through ForceDefaults; with False, no defaults are
    ''' applied, since SetDefaults is skipped.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads by primary key and does not mark the record new, so saving it updates the loaded row.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region


#Region "Schema Accessor"
    ''' <summary>
    ''' Creates the schema on first use when BaseSchema is still Nothing.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' This check makes schema construction and provider registration happen only once for this
        ' table.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("ME_ContratoME", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            colvarId.AutoIncrement = true
            colvarId.IsNullable = false
            colvarId.IsPrimaryKey = true
            colvarId.IsForeignKey = false
            colvarId.IsReadOnly = false

            schema.Columns.Add(colvarId)

            Dim colvarCodContratoME As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCodContratoME.ColumnName = "CodContratoME"
            colvarCodContratoME.DataType = DbType.Int32
            colvarCodContratoME.MaxLength = 0
            colvarCodContratoME.AutoIncrement = false
            ' This integer column allows nulls, which is why the CodContratoME property below
            ' needs special handling.
            colvarCodContratoME.IsNullable = true
            colvarCodContratoME.IsPrimaryKey = false
            colvarCodContratoME.IsForeignKey = false
            colvarCodContratoME.IsReadOnly = false

            schema.Columns.Add(colvarCodContratoME)

            Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDescricao.ColumnName = "Descricao"
            colvarDescricao.DataType = DbType.AnsiString
            colvarDescricao.MaxLength = 50
            colvarDescricao.AutoIncrement = false
            colvarDescricao.IsNullable = true
            colvarDescricao.IsPrimaryKey = false
            colvarDescricao.IsForeignKey = false
            colvarDescricao.IsReadOnly = false

            schema.Columns.Add(colvarDescricao)

            BaseSchema = schema
            ' Add this schema to the provider.
            ' So we can query it later.
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("ME_ContratoME", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region


#Region "Properties"

    <XmlAttribute("Id")> _
    Public Property Id() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id, value)
        End Set
    End Property

    <XmlAttribute("CodContratoME")> _
    Public Property CodContratoME() As Integer
        Get
            ' Reading as a nullable Integer avoids a failure on a null column. A null value is
            ' returned as 0, so a caller cannot tell null from 0 here and must use
            ' CodContratoMEHasValue.
            Dim tmpValue As Integer? = GetColumnValue(Of Integer?)(Columns.CodContratoME)
            If Not tmpValue.HasValue Then
                Return 0
            Else
                Return tmpValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.CodContratoME, value)
        End Set
    End Property

    ''' <summary>
    ''' Kept out of XML serialization. It reports whether CodContratoME holds a value and can set or
    ''' clear that value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CodContratoMEHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.CodContratoME).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read first so that setting True can keep an existing number.
            Dim tmpValue As Integer? = GetColumnValue(Of Integer?)(Columns.CodContratoME)
            ' Setting False stores Nothing, which makes the column null.
            If Not value Then
                SetColumnValue(Columns.CodContratoME, Nothing)
            Else
                ' Setting True writes 0 only when the column is null. For example, null becomes 0,
                ' but an existing 7 stays 7.
                If value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.CodContratoME, CInt(0))
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Descricao")> _
    Public Property Descricao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Descricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Descricao, value)
        End Set
    End Property


#End Region

#Region "Inserts and Updates"
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varCodContratoME As Integer, ByVal varDescricao As String)
        Dim item As New Me_ContratoME()

        ' The parameter is a non-nullable Integer, so Insert always stores a number and never
        ' leaves the column null.
        item.CodContratoME = varCodContratoME

        item.Descricao = varDescricao

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varId As Integer, ByVal varCodContratoME As Integer, ByVal varDescricao As String)
        Dim item As New Me_ContratoME()

        item.Id = varId

        item.CodContratoME = varCodContratoME

        item.Descricao = varDescricao

        ' Clearing IsNew turns the Save below into an update of the row whose ID was set above.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Columns Struct"
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Index 1 assumes CodContratoME was the second column added in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property CodContratoMEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Structure Columns
        ''' <summary>
        ''' This placeholder instance field is required because a Visual Basic structure cannot
        ''' consist only of shared members.
        ''' </summary>
        Dim x As Integer
        Public Shared Id As String = "ID"
        Public Shared CodContratoME As String = "CodContratoME"
        Public Shared Descricao As String = "Descricao"
    End Structure

#End Region

End Class
End Namespace

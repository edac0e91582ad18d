' Maps the S_ContaCorrenteOutraBonificacao table in the dbo schema to an ActiveRecord class with
' one typed property per column, and supplies a list class that can narrow loaded records in
' memory. The table schema is built once, either on the first constructor call or on the first
' read of Schema, and is then registered with the data provider so queries can find it. The
' properties read and write through GetColumnValue and SetColumnValue using the names in the
' Columns structure. Nullable columns have HasValue companions that expose or set database nulls.
' The shared Insert and Update methods build a record from their arguments and save it under the
' current user's name.
Imports System
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALSASE
'''<summary>
''' A collection of S_ContaCorrenteOutraBonificacao records
'''</summary>
<Serializable()> _
Public Class ContaCorrenteOutraBonificacaoCollection
    Inherits ActiveList(Of ContaCorrenteOutraBonificacao, ContaCorrenteOutraBonificacaoCollection)

    ''' <summary>
    ''' Removes, in place, every loaded record that fails any of the collection's where clauses,
    ''' then returns the same list. Only Equals comparisons are checked, so a where with any other
    ''' comparison never removes a record.
    ''' </summary>
    Public Function Filter() As ContaCorrenteOutraBonificacaoCollection
        ' Walks from the end so that removing item i does not shift the indexes still to be
        ' visited. With three items where item 1 is removed, the loop carries on at index 0
        ' unaffected.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim o As ContaCorrenteOutraBonificacao = Me(i)
            ' A record is dropped at the first where it fails, so all the wheres together act as
            ' an AND.
            For Each w As SubSonic.Where In Me.wheres
                Dim remove As Boolean = False
                ' The where's column name is looked up as a property name, ignoring case. It
                ' has to be spelled like the property apart from case, for example
                ' Pk_ContaCorrenteOutraBonificacao or the database spelling
                ' PK_ContaCorrenteOutraBonificacao.
                Dim pi As System.Reflection.PropertyInfo = o.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    ' The value comes through the property getter, so a null Valor or
                    ' Fk_Candidatura is compared as 0, and a null date as 1 January 1900.
                    Dim val As Object = pi.GetValue(o, Nothing)
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares the boxed values, so the types must match as
                            ' well as the numbers. An Integer 5 property checked against a Long 5
                            ' parameter is not equal, so the record is removed.
                            If Not Object.Equals(val, w.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(o)
                    ' Leaves the where loop because the record is already gone; the outer loop
                    ' then moves on to the previous index.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class

'''<summary>
''' This class is another record type that represents the S_ContaCorrenteOutraBonificacao table in the Database.
'''</summary>
<Serializable()> _
Public Class ContaCorrenteOutraBonificacao
    Inherits ActiveRecord(Of ContaCorrenteOutraBonificacao)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates a new record with the values from SetDefaults and marks it new, so Save inserts it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

	''' <summary>
	''' With useDatabaseDefaults True, ForceDefaults supplies the starting values instead of
	''' SetDefaults. With False, no defaults are applied at all before MarkNew.
	''' </summary>
	Public Sub New (useDatabaseDefaults as boolean)
		MyBase.New()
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
    ''' Loads the row whose primary key equals keyID. Defaults are set first and are then
    ''' overwritten by the loaded values.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        MyBase.New()
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by any column, with the column named as in the Columns structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        MyBase.New()
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, so the shared schema exists before any column value is
    ''' read or written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema on demand when it is read before any instance has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' The column setup runs only once per type, guarded by IsSchemaInitialized; later calls do
    ''' nothing.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("S_ContaCorrenteOutraBonificacao", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPkContaCorrenteOutraBonificacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPkContaCorrenteOutraBonificacao.ColumnName = "PK_ContaCorrenteOutraBonificacao"
            colvarPkContaCorrenteOutraBonificacao.DataType = DbType.Int32
            colvarPkContaCorrenteOutraBonificacao.MaxLength = 0
            ' This is an identity column, so the database assigns the key on insert, and Insert
            ' takes no key argument.
            colvarPkContaCorrenteOutraBonificacao.AutoIncrement = True
            colvarPkContaCorrenteOutraBonificacao.IsNullable = False
            colvarPkContaCorrenteOutraBonificacao.IsPrimaryKey = True
            colvarPkContaCorrenteOutraBonificacao.IsForeignKey = False
            colvarPkContaCorrenteOutraBonificacao.IsReadOnly = False
			
            schemaTable.Columns.Add(colvarPkContaCorrenteOutraBonificacao)
			
            Dim colvarValor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarValor.ColumnName = "Valor"
            colvarValor.DataType = DbType.Double
            colvarValor.MaxLength = 0
            colvarValor.AutoIncrement = False
            colvarValor.IsNullable = True
            colvarValor.IsPrimaryKey = False
            colvarValor.IsForeignKey = False
            colvarValor.IsReadOnly = False
			
            schemaTable.Columns.Add(colvarValor)
			
            Dim colvarFkCandidatura As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkCandidatura.ColumnName = "FK_Candidatura"
            colvarFkCandidatura.DataType = DbType.Int32
            colvarFkCandidatura.MaxLength = 0
            colvarFkCandidatura.AutoIncrement = False
            colvarFkCandidatura.IsNullable = True
            colvarFkCandidatura.IsPrimaryKey = False
            ' FK_Candidatura is declared nullable and is not flagged as a foreign key in this
            ' schema.
            colvarFkCandidatura.IsForeignKey = False
            colvarFkCandidatura.IsReadOnly = False
			
            schemaTable.Columns.Add(colvarFkCandidatura)
			
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
			
            schemaTable.Columns.Add(colvarCreatedOn)
			
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' AnsiString with MaxLength 50 limits CreatedBy, and likewise ModifiedBy, to 50
            ' single-byte characters.
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
			
            schemaTable.Columns.Add(colvarCreatedBy)
			
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
			
            schemaTable.Columns.Add(colvarModifiedOn)
			
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
			
            schemaTable.Columns.Add(colvarModifiedBy)
			
            ' Setting BaseSchema here is what later Schema reads return.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("S_ContaCorrenteOutraBonificacao", schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Returns a query bound to this table, building the schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' The primary key is set directly only when targeting an existing row, as Update does.
    ''' </summary>
    <XmlAttribute("Pk_ContaCorrenteOutraBonificacao")> _
    Public Property Pk_ContaCorrenteOutraBonificacao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ContaCorrenteOutraBonificacao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ContaCorrenteOutraBonificacao, value)
        End Set
    End Property

    <XmlAttribute("Valor")> _
    Public Property Valor() As Double
        Get
            ' A database null reads as 0, so use ValorHasValue to tell a null apart from a stored
            ' zero.
            Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
            If Not val.HasValue Then
                Return 0
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Valor, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False writes null. Setting True writes 0 only when the column is null and leaves an
    ''' existing value unchanged. For example, if Valor is null and this is set to True, Valor
    ''' becomes 0 and this getter then returns True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [ValorHasValue]() As Boolean
        Get
            If (Not GetColumnValue(Of Nullable(Of Double))(Columns.Valor) Is Nothing) Then
                Return True
            Else
                Return False
            End If
        End Get
		Set(value As Boolean)
            Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
            If Not value Then
                SetColumnValue(Columns.Valor, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Candidatura")> _
    Public Property Fk_Candidatura() As Integer
        Get
            ' A null reads as 0; check Fk_CandidaturaHasValue to tell a null apart from 0.
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Candidatura)
            If Not val.HasValue Then
                Return 0
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Candidatura, value)
        End Set
    End Property
    ''' <summary>
    ''' Follows the same rules as ValorHasValue: False clears the column to null, and True fills a
    ''' null with 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [Fk_CandidaturaHasValue]() As Boolean
        Get
            If (Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Candidatura) Is Nothing) Then
                Return True
            Else
                Return False
            End If
        End Get
		Set(value As Boolean)
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Candidatura)
            If Not value Then
                SetColumnValue(Columns.Fk_Candidatura, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.Fk_Candidatura, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null date reads as 1 January 1900, not DateTime.MinValue.
            Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not val.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on a null column stores 1 January 1900. That is the same value the getter
    ''' already returned for null, so CreatedOn looks unchanged while this flag flips to True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [CreatedOnHasValue]() As Boolean
        Get
            If (Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing) Then
                Return True
            Else
                Return False
            End If
        End Get
		Set(value As Boolean)
            Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' The string is returned as stored; a null column returns Nothing, and there is no
            ' HasValue companion.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' A null date reads as 1 January 1900, as with CreatedOn.
            Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not val.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return val.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' False clears the column to null, and True fills a null with 1 January 1900.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [ModifiedOnHasValue]() As Boolean
        Get
            If (Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing) Then
                Return True
            Else
                Return False
            End If
        End Get
		Set(value As Boolean)
            Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And val Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

#End Region

#Region "Column Names"

    ''' <summary>
    ''' Holds the column name strings the properties use. Each must equal a ColumnName in
    ''' GetTableSchema, including the PK_ and FK_ capitals, even where the property name is spelled
    ''' Pk_ or Fk_.
    ''' </summary>
    Public Structure Columns

        Dim x As Integer
        Public Shared Pk_ContaCorrenteOutraBonificacao As String = "PK_ContaCorrenteOutraBonificacao"
        Public Shared Valor As String = "Valor"
        Public Shared Fk_Candidatura As String = "FK_Candidatura"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

#End Region

#Region "Table Methods"
		''' <summary>
		''' Builds a new record from the arguments and inserts it. Every value goes through the
		''' typed setters, so a Valor of 0 is stored as 0, never as null.
		''' </summary>
		Public Shared Sub Insert(ByVal varValor As Double, ByVal varFk_Candidatura As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New ContaCorrenteOutraBonificacao()

            item.Valor = varValor
            item.Fk_Candidatura = varFk_Candidatura
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' Inside a web request, the request user's name is passed to Save; anywhere else, the
            ' thread principal's name is used.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
		
        ''' <summary>
        ''' Updates the row with the given key without loading it first. Every column, including the
        ''' Created fields, is overwritten with the arguments.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_ContaCorrenteOutraBonificacao As Integer, ByVal varValor As Double, ByVal varFk_Candidatura As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New ContaCorrenteOutraBonificacao()

            item.Pk_ContaCorrenteOutraBonificacao = varPk_ContaCorrenteOutraBonificacao
            item.Valor = varValor
            item.Fk_Candidatura = varFk_Candidatura
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' Marking the fresh instance as not new makes Save write to the existing row with the
            ' supplied key instead of inserting.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
		
#End Region

#Region "Shared Column Schema"

        ''' <summary>
        ''' These lookups are by position and depend on the add order in GetTableSchema; adding a
        ''' column earlier there shifts every index after it.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ContaCorrenteOutraBonificacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        Public Shared ReadOnly Property Fk_CandidaturaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
#End Region

End Class
End Namespace

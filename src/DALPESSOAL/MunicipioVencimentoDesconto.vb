' Maps the dbo.MunicipioVencimentoDesconto table through SubSonic. The record class builds its
' column schema once, registers it with the SubSonicProviderInovarPessoal provider, and exposes
' each column as a typed property backed by GetColumnValue and SetColumnValue. Every constructor
' first calls SetSQLProps, so the shared schema exists before any column is read or any row is
' loaded. The shared Insert and Update fill a fresh record from their arguments and save it under
' the current web or thread user name. The collection class adds an in-memory Filter that prunes
' already loaded items against the list's where conditions.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the MunicipioVencimentoDesconto class.
''' </summary>
<Serializable()>
Partial Public Class MunicipioVencimentoDescontoCollection
    Inherits ActiveList(Of MunicipioVencimentoDesconto, MunicipioVencimentoDescontoCollection)
	''' <summary>
	''' Prunes the loaded items in place against the where conditions held by the list, and returns
	''' the same list rather than a copy. Only Equals comparisons can remove an item: an item goes
	''' when its property value differs from the parameter of any Equals condition, and conditions
	''' with any other comparison leave it in. For example, with the single condition FK_Desconto =
	''' 3, items whose Fk_Desconto reads 3 stay and all others are removed.
	''' </summary>
	Public Function Filter() As MunicipioVencimentoDescontoCollection
		' Walks from the last index down, so removing the current item does not shift the
		' positions of items still to be visited.
		For i As Integer = Me.Count - 1 To 0 Step -1
			Dim item As MunicipioVencimentoDesconto = Me(i)
			For Each wh As SubSonic.Where In Me.wheres
				' Reset for each condition, and set only when an Equals test fails.
				Dim bRemove As Boolean = False
				' GetProperty ignores case here, so each where's column name must match a property
				' name of this class apart from case.
				Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
				If pi.CanRead Then
					Dim val As Object = pi.GetValue(item, Nothing)
					Select Case wh.Comparison
					Case SubSonic.Comparison.Equals
						' Object.Equals compares boxed values by type as well as value, so an
						' Integer property never equals a Long parameter holding the same number.
						' A null FK column is read through its property as 0, so it matches a
						' parameter of 0.
						If Not Object.Equals(val, wh.ParameterValue) Then
							bRemove = True
						End If
					End Select
				End If
				If bRemove Then
					Me.Remove(item)
					' Once the item is removed, its remaining conditions are skipped, because
					' testing them could only try to remove it again.
					Exit For
				End If
			Next
		Next
		Return Me
    End Function
End Class

''' <summary>
''' ActiveRecord class which wraps the MunicipioVencimentoDesconto table.
''' </summary>
<Serializable()>
Partial Public Class MunicipioVencimentoDesconto
    Inherits ActiveRecord(Of MunicipioVencimentoDesconto)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved record, applies the class defaults through SetDefaults, and marks the
    ''' record new so that Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew
    End Sub

    ''' <summary>
    ''' Works like the parameterless constructor, except that the default step runs only when
    ''' useDatabaseDefaults is True, and then through ForceDefaults instead of SetDefaults. With
    ''' False, no default step runs at all.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults
        End If
        MarkNew
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key equals keyID. InitSetDefaults runs before the load, and
    ''' MarkNew is not called.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching columnName against columnValue, after the same schema and default steps as
    ''' the key constructor.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub


    ''' <summary>
    ''' Called at the start of every constructor and by Schema, so the table layout exists before
    ''' any column is accessed.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
          GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
	''' <summary>
	''' Builds the schema lazily on the first read while BaseSchema is still Nothing. The Column
	''' properties and CreateQuery all reach the schema through here.
	''' </summary>
	Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()        
        ' The IsSchemaInitialized guard makes sure the columns are built and registered with the
        ' provider only once.
        If Not IsSchemaInitialized Then        
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("MunicipioVencimentoDesconto", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkMunicipioVencimentoDesconto As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
            ' The order in which columns are added here fixes the indexes used by the Column
            ' properties further down. This column is 0, FK_MunicipioVencimento is 1, and so on
            ' through DeletedBy at 13. Inserting or reordering a column shifts every later index.
            colvarPkMunicipioVencimentoDesconto.ColumnName = "PK_MunicipioVencimentoDesconto"
            colvarPkMunicipioVencimentoDesconto.DataType = DbType.Int32
            colvarPkMunicipioVencimentoDesconto.MaxLength = 0
            ' This is the identity key: auto-increment, not nullable, and the only column marked
            ' as primary key.
            colvarPkMunicipioVencimentoDesconto.AutoIncrement = True
            colvarPkMunicipioVencimentoDesconto.IsNullable = false
            colvarPkMunicipioVencimentoDesconto.IsPrimaryKey = True
            colvarPkMunicipioVencimentoDesconto.IsForeignKey = False
            colvarPkMunicipioVencimentoDesconto.IsReadOnly = False

            schema.Columns.Add(colvarPkMunicipioVencimentoDesconto)

            Dim colvarFkMunicipioVencimento As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
            ' Both FK columns are nullable Int32 and are not flagged as foreign keys in this
            ' schema. Their properties read a null as 0.
            colvarFkMunicipioVencimento.ColumnName = "FK_MunicipioVencimento"
            colvarFkMunicipioVencimento.DataType = DbType.Int32
            colvarFkMunicipioVencimento.MaxLength = 0
            colvarFkMunicipioVencimento.AutoIncrement = False
            colvarFkMunicipioVencimento.IsNullable = True
            colvarFkMunicipioVencimento.IsPrimaryKey = False
            colvarFkMunicipioVencimento.IsForeignKey = False
            colvarFkMunicipioVencimento.IsReadOnly = False

            schema.Columns.Add(colvarFkMunicipioVencimento)

            Dim colvarFkDesconto As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
            colvarFkDesconto.ColumnName = "FK_Desconto"
            colvarFkDesconto.DataType = DbType.Int32
            colvarFkDesconto.MaxLength = 0
            colvarFkDesconto.AutoIncrement = False
            colvarFkDesconto.IsNullable = True
            colvarFkDesconto.IsPrimaryKey = False
            colvarFkDesconto.IsForeignKey = False
            colvarFkDesconto.IsReadOnly = False

            schema.Columns.Add(colvarFkDesconto)

            Dim colvarSiglaDesconto As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
            colvarSiglaDesconto.ColumnName = "SiglaDesconto"
            colvarSiglaDesconto.DataType = DbType.AnsiString
            colvarSiglaDesconto.MaxLength = 50
            colvarSiglaDesconto.AutoIncrement = False
            colvarSiglaDesconto.IsNullable = True
            colvarSiglaDesconto.IsPrimaryKey = False
            colvarSiglaDesconto.IsForeignKey = False
            colvarSiglaDesconto.IsReadOnly = False

            schema.Columns.Add(colvarSiglaDesconto)

            Dim colvarDescricaoDesconto As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
            colvarDescricaoDesconto.ColumnName = "DescricaoDesconto"
            colvarDescricaoDesconto.DataType = DbType.AnsiString
            colvarDescricaoDesconto.MaxLength = 255
            colvarDescricaoDesconto.AutoIncrement = False
            colvarDescricaoDesconto.IsNullable = True
            colvarDescricaoDesconto.IsPrimaryKey = False
            colvarDescricaoDesconto.IsForeignKey = False
            colvarDescricaoDesconto.IsReadOnly = False

            schema.Columns.Add(colvarDescricaoDesconto)

            Dim colvarNumBeneficiario As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
            colvarNumBeneficiario.ColumnName = "NumBeneficiario"
            colvarNumBeneficiario.DataType = DbType.AnsiString
            colvarNumBeneficiario.MaxLength = 100
            colvarNumBeneficiario.AutoIncrement = False
            colvarNumBeneficiario.IsNullable = True
            colvarNumBeneficiario.IsPrimaryKey = False
            colvarNumBeneficiario.IsForeignKey = False
            colvarNumBeneficiario.IsReadOnly = False

            schema.Columns.Add(colvarNumBeneficiario)

            Dim colvarPercentagemValor As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
            colvarPercentagemValor.ColumnName = "PercentagemValor"
            ' PercentagemValor is stored as text of at most 10 characters rather than as a number,
            ' unlike ValorAplicar below, which is a nullable Double.
            colvarPercentagemValor.DataType = DbType.AnsiString
            colvarPercentagemValor.MaxLength = 10
            colvarPercentagemValor.AutoIncrement = False
            colvarPercentagemValor.IsNullable = True
            colvarPercentagemValor.IsPrimaryKey = False
            colvarPercentagemValor.IsForeignKey = False
            colvarPercentagemValor.IsReadOnly = False

            schema.Columns.Add(colvarPercentagemValor)

            Dim colvarValorAplicar As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
            colvarValorAplicar.ColumnName = "ValorAplicar"
            colvarValorAplicar.DataType = DbType.Double
            colvarValorAplicar.MaxLength = 0
            colvarValorAplicar.AutoIncrement = False
            colvarValorAplicar.IsNullable = True
            colvarValorAplicar.IsPrimaryKey = False
            colvarValorAplicar.IsForeignKey = False
            colvarValorAplicar.IsReadOnly = False

            schema.Columns.Add(colvarValorAplicar)

            Dim colvarCreatedOn As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' All the audit columns are nullable: CreatedOn, ModifiedOn and DeletedOn are
            ' DateTime, and the matching By columns are text of up to 250 characters.
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False

            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False

            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False

            schema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False

            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False

            schema.Columns.Add(colvarDeletedBy)

            ' BaseSchema is set before the provider registration, so Schema returns this table
            ' from here on without rebuilding it.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("MunicipioVencimentoDesconto",schema)
        End If
    End Sub
	
	''' <summary>
	''' Returns a new SubSonic Query over the shared schema, which the Schema property builds first
	''' if needed.
	''' </summary>
	Public Shared Function CreateQuery() As Query
        Dim qry As Query = New Query(Schema)
        Return qry
	End Function
	
	#End Region
		
	#Region "Props"
	
	''' <summary>
	''' The XML attribute names follow the property spelling, Pk_ and Fk_, not the database column
	''' names PK_ and FK_.
	''' </summary>
	<XmlAttribute("Pk_MunicipioVencimentoDesconto")>
	Public Property Pk_MunicipioVencimentoDesconto As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_MunicipioVencimentoDesconto)
		End Get
  		Set
			SetColumnValue(Columns.Pk_MunicipioVencimentoDesconto, Value)
		End Set
  	End Property
	
	<XmlAttribute("Fk_MunicipioVencimento")>
	Public Property Fk_MunicipioVencimento As Integer
		Get
		    ' A null column reads as 0, so a stored 0 cannot be told apart from null here; use
		    ' Fk_MunicipioVencimentoHasValue for that. Because that flag is XmlIgnore, the XML
		    ' form carries only this defaulted value, so null and 0 look the same there.
		    Dim fkValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MunicipioVencimento)
			If fkValue.HasValue
			    Return fkValue.Value
			Else
			    Return 0
			End If
		End Get
  		Set
			' Always stores a non-null Integer, so this setter cannot clear the column. Clearing
			' goes through the HasValue property.
			SetColumnValue(Columns.Fk_MunicipioVencimento, Value)
		End Set
  	End Property 
  	
  	<XmlIgnore()>
	Public Property Fk_MunicipioVencimentoHasValue As Boolean
		Get
		    Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MunicipioVencimento).HasValue
		End Get
		Set(Value As Boolean)
			' The current state is read before any change, so setting True can leave an existing
			' value alone.
			Dim hasValueNow As Boolean = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MunicipioVencimento).HasValue
			' Setting False stores Nothing. Setting True stores 0 only when the column is null, so
			' an existing value such as 42 stays 42, while a null becomes 0.
			If Value = False Then
				SetColumnValue(Columns.Fk_MunicipioVencimento, Nothing)
			ElseIf Value = True
				If hasValueNow = False Then
					SetColumnValue(Columns.Fk_MunicipioVencimento, 0)
				End If
			End If
		End Set
  	End Property
	
	<XmlAttribute("Fk_Desconto")>
	Public Property Fk_Desconto As Integer
		Get
		    ' Uses the same null-to-0 mapping as Fk_MunicipioVencimento, and is paired with
		    ' Fk_DescontoHasValue.
		    Dim fkValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Desconto)
			If fkValue.HasValue
			    Return fkValue.Value
			Else
			    Return 0
			End If
		End Get
  		Set
			SetColumnValue(Columns.Fk_Desconto, Value)
		End Set
  	End Property 
  	
  	<XmlIgnore()>
	Public Property Fk_DescontoHasValue As Boolean
		Get
		    Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Desconto).HasValue
		End Get
		Set(Value As Boolean)
			' Follows the same rules as Fk_MunicipioVencimentoHasValue, applied to FK_Desconto.
			Dim hasValueNow As Boolean = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Desconto).HasValue
			If Value = False Then
				SetColumnValue(Columns.Fk_Desconto, Nothing)
			ElseIf Value = True
				If hasValueNow = False Then
					SetColumnValue(Columns.Fk_Desconto, 0)
				End If
			End If
		End Set
  	End Property
	
	<XmlAttribute("SiglaDesconto")>
	Public Property SiglaDesconto As String
		Get
			Return GetColumnValue(Of String)(Columns.SiglaDesconto)
		End Get
  		Set
			SetColumnValue(Columns.SiglaDesconto, Value)
		End Set
  	End Property
	
	<XmlAttribute("DescricaoDesconto")>
	Public Property DescricaoDesconto As String
		Get
			Return GetColumnValue(Of String)(Columns.DescricaoDesconto)
		End Get
  		Set
			SetColumnValue(Columns.DescricaoDesconto, Value)
		End Set
  	End Property
	
	<XmlAttribute("NumBeneficiario")>
	Public Property NumBeneficiario As String
		Get
			Return GetColumnValue(Of String)(Columns.NumBeneficiario)
		End Get
  		Set
			SetColumnValue(Columns.NumBeneficiario, Value)
		End Set
  	End Property
	
	<XmlAttribute("PercentagemValor")>
	Public Property PercentagemValor As String
		Get
			' The value is held as text, so any numeric reading of it is left to the caller.
			Return GetColumnValue(Of String)(Columns.PercentagemValor)
		End Get
  		Set
			SetColumnValue(Columns.PercentagemValor, Value)
		End Set
  	End Property
	
	<XmlAttribute("ValorAplicar")>
	Public Property ValorAplicar As Double
		Get
		    ' A null reads as 0.0. ValorAplicarHasValue tells a stored 0 apart from a null.
		    Dim fkValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAplicar)
			If fkValue.HasValue
			    Return fkValue.Value
			Else
			    Return 0
			End If
		End Get
  		Set
			SetColumnValue(Columns.ValorAplicar, Value)
		End Set
  	End Property 
  	
  	<XmlIgnore()>
	Public Property ValorAplicarHasValue As Boolean
		Get
		    Return GetColumnValue(Of Nullable(Of Double))(Columns.ValorAplicar).HasValue
		End Get
		Set(Value As Boolean)
			' Setting True turns a null into 0.0 and leaves an existing amount as it is. Setting
			' False clears the column to null.
			Dim hasValueNow As Boolean = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAplicar).HasValue
			If Value = False Then
				SetColumnValue(Columns.ValorAplicar, Nothing)
			ElseIf Value = True
				If hasValueNow = False Then
					SetColumnValue(Columns.ValorAplicar, 0)
				End If
			End If
		End Set
  	End Property
	
	<XmlAttribute("CreatedOn")>
	Public Property CreatedOn As DateTime
		Get
		    ' A null date reads as 1 January 1900, which is also the date CreatedOnHasValue writes
		    ' when switched on. On reads, that date therefore stands in for "no value".
		    Dim fkValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			If fkValue.HasValue
			    Return fkValue.Value
			Else
			    Return new DateTime(1900, 1, 1)
			End If
		End Get
  		Set
			SetColumnValue(Columns.CreatedOn, Value)
		End Set
  	End Property 
  	
  	<XmlIgnore()>
	Public Property CreatedOnHasValue As Boolean
		Get
		    Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
		End Get
		Set(Value As Boolean)
			' Setting False stores null. Setting True writes 1 January 1900 only when the column
			' is null, and keeps any date already there.
			Dim hasValueNow As Boolean = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
			If Value = False Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			ElseIf Value = True
				If hasValueNow = False Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End If
		End Set
  	End Property
	
	<XmlAttribute("CreatedBy")>
	Public Property CreatedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
  		Set
			SetColumnValue(Columns.CreatedBy, Value)
		End Set
  	End Property
	
	<XmlAttribute("ModifiedOn")>
	Public Property ModifiedOn As DateTime
		Get
		    ' Uses the same 1900-01-01 substitute for null as CreatedOn. ModifiedOnHasValue below
		    ' follows the same rules as CreatedOnHasValue.
		    Dim fkValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			If fkValue.HasValue
			    Return fkValue.Value
			Else
			    Return new DateTime(1900, 1, 1)
			End If
		End Get
  		Set
			SetColumnValue(Columns.ModifiedOn, Value)
		End Set
  	End Property 
  	
  	<XmlIgnore()>
	Public Property ModifiedOnHasValue As Boolean
		Get
		    Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
		End Get
		Set(Value As Boolean)
			Dim hasValueNow As Boolean = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
			If Value = False Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			ElseIf Value = True
				If hasValueNow = False Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End If
		End Set
  	End Property
	
	<XmlAttribute("ModifiedBy")>
	Public Property ModifiedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
  		Set
			SetColumnValue(Columns.ModifiedBy, Value)
		End Set
  	End Property
	
	<XmlAttribute("DeletedOn")>
	Public Property DeletedOn As DateTime
		Get
		    ' DeletedOn uses the same null substitute and the same HasValue rules as the other two
		    ' dates.
		    Dim fkValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
			If fkValue.HasValue
			    Return fkValue.Value
			Else
			    Return new DateTime(1900, 1, 1)
			End If
		End Get
  		Set
			SetColumnValue(Columns.DeletedOn, Value)
		End Set
  	End Property 
  	
  	<XmlIgnore()>
	Public Property DeletedOnHasValue As Boolean
		Get
		    Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue
		End Get
		Set(Value As Boolean)
			Dim hasValueNow As Boolean = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue
			If Value = False Then
				SetColumnValue(Columns.DeletedOn, Nothing)
			ElseIf Value = True
				If hasValueNow = False Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End If
		End Set
  	End Property
	
	<XmlAttribute("DeletedBy")>
	Public Property DeletedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.DeletedBy)
		End Get
  		Set
			SetColumnValue(Columns.DeletedBy, Value)
		End Set
  	End Property
	
	#End Region
	
	
	#Region "Shared Finders"
	
	#End Region
	
	#Region "Shared Save"
	''' <summary>
	''' Builds a new record from the arguments and saves it as an insert, leaving the key to the
	''' identity column. Every column is written, and the typed parameters cannot be null. An FK
	''' passed as 0 is therefore stored as 0, and a date passed as 1900-01-01 is stored as that
	''' date, not as null.
	''' </summary>
	Public Shared Sub Insert(varFk_MunicipioVencimento As Integer,varFk_Desconto As Integer,varSiglaDesconto As String,varDescricaoDesconto As String,varNumBeneficiario As String,varPercentagemValor As String,varValorAplicar As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
	    Dim item As New MunicipioVencimentoDesconto()

        item.Fk_MunicipioVencimento = varFk_MunicipioVencimento
        item.Fk_Desconto = varFk_Desconto
		item.SiglaDesconto = varSiglaDesconto
		item.DescricaoDesconto = varDescricaoDesconto
		item.NumBeneficiario = varNumBeneficiario
		item.PercentagemValor = varPercentagemValor
        item.ValorAplicar = varValorAplicar
        item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
		item.DeletedBy = varDeletedBy
	
		' Save receives the web request's user name when a request context exists, and otherwise
		' the name of the current thread's principal.
		If System.Web.HttpContext.Current IsNot Nothing
		    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
		    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
    ''' <summary>
    ''' Writes every column of the row keyed by varPk_MunicipioVencimentoDesconto from the
    ''' arguments, without loading the row first. A column that is not meant to change must still be
    ''' passed with its current value.
    ''' </summary>
    Public Shared Sub Update(varPk_MunicipioVencimentoDesconto As Integer,varFk_MunicipioVencimento As Integer,varFk_Desconto As Integer,varSiglaDesconto As String,varDescricaoDesconto As String,varNumBeneficiario As String,varPercentagemValor As String,varValorAplicar As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
	    Dim item As New MunicipioVencimentoDesconto()
		
		item.Pk_MunicipioVencimentoDesconto = varPk_MunicipioVencimentoDesconto

        item.Fk_MunicipioVencimento = varFk_MunicipioVencimento
        item.Fk_Desconto = varFk_Desconto
		item.SiglaDesconto = varSiglaDesconto
		item.DescricaoDesconto = varDescricaoDesconto
		item.NumBeneficiario = varNumBeneficiario
		item.PercentagemValor = varPercentagemValor
        item.ValorAplicar = varValorAplicar
        item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
		item.DeletedBy = varDeletedBy
	
		' Clearing IsNew makes Save issue an update for the given key instead of an insert.
		' Without this line, the record would be inserted as a new row.
		item.IsNew = False
		
		If System.Web.HttpContext.Current IsNot Nothing
		    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
		    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
	#End Region
	
	#Region "Columns Struct"
	Public Shared ReadOnly Property Pk_MunicipioVencimentoDescontoColumn() As TableSchema.TableColumn
        Get
            ' Index 0 matches the order in which GetTableSchema adds the columns, and each Column
            ' property below relies on that same order.
            Return Schema.Columns(0)
        End Get
    End Property
	
	Public Shared ReadOnly Property Fk_MunicipioVencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
	
	Public Shared ReadOnly Property Fk_DescontoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
	
	Public Shared ReadOnly Property SiglaDescontoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
	
	Public Shared ReadOnly Property DescricaoDescontoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
	
	Public Shared ReadOnly Property NumBeneficiarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
	
	Public Shared ReadOnly Property PercentagemValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
	
	''' <summary>
	''' Index 7 is ValorAplicar because it is the eighth column added in GetTableSchema.
	''' </summary>
	Public Shared ReadOnly Property ValorAplicarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
	
	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
	
	Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
	
	Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
	
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
	
	Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
	
	Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
	
	#End Region	

	 #Region "Columns Nested Class"
    ''' <summary>
    ''' Holds the database column names that the properties pass to GetColumnValue and
    ''' SetColumnValue. In the key columns they differ from the property names only by case, for
    ''' example PK_ versus Pk_, which the case-insensitive lookup in Filter accepts.
    ''' </summary>
    Public Structure Columns
	 
		 Public Shared Pk_MunicipioVencimentoDesconto As String = "PK_MunicipioVencimentoDesconto" 
		 Public Shared Fk_MunicipioVencimento As String = "FK_MunicipioVencimento" 
		 Public Shared Fk_Desconto As String = "FK_Desconto" 
		 Public Shared SiglaDesconto As String = "SiglaDesconto" 
		 Public Shared DescricaoDesconto As String = "DescricaoDesconto" 
		 Public Shared NumBeneficiario As String = "NumBeneficiario" 
		 Public Shared PercentagemValor As String = "PercentagemValor" 
		 Public Shared ValorAplicar As String = "ValorAplicar" 
		 Public Shared CreatedOn As String = "CreatedOn" 
		 Public Shared CreatedBy As String = "CreatedBy" 
		 Public Shared ModifiedOn As String = "ModifiedOn" 
		 Public Shared ModifiedBy As String = "ModifiedBy" 
		 Public Shared DeletedOn As String = "DeletedOn" 
		 Public Shared DeletedBy As String = "DeletedBy" 

        Public x as Integer
	End Structure
	
	#End Region
	
End Class
End Namespace

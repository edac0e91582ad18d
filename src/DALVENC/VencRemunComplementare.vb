' Maps one row of the VencRemunComplementares table, reached through the
' "SubSonicProviderVencimentosP" provider, to a SubSonic ActiveRecord object with typed
' properties. Every constructor and the shared Schema property call SetSQLProps before anything
' else, so the column metadata is built once, kept in BaseSchema and registered with the provider
' before any load, query or column access. Each property reads and writes the row through
' GetColumnValue and SetColumnValue, keyed by the name strings in the Columns structure, and turns
' a database null into 0 or 1 January 1900. Each nullable non-string column also has a HasValue
' companion property that tells those defaults apart from a real null. The shared Insert and
' Update helpers fill a fresh instance and save it under the current web user's name or the thread
' principal's name. The typed column accessors pick columns by position, so they depend on the
' order in which GetTableSchema adds the columns.
Imports SubSonic
Imports SubSonic.DataService
Imports System.Xml.Serialization
Imports System.Web

Namespace LorroTix.DALVENC
	''' <summary>
	''' Table: VencRemunComplementares
	''' Primary Key: ID
	''' </summary>
	<Serializable()> _
	Public Class VencRemunComplementare
		Inherits ActiveRecord(Of VencRemunComplementare)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Parameterless constructor: the schema is ensured first, because SetDefaults and the
		''' column setters need the column list. MarkNew comes last so that a later Save inserts a
		''' row instead of updating one.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, this one never calls SetDefaults. It only runs
		''' ForceDefaults when useDatabaseDefaults is True, and it always marks the record new, so
		''' Save will insert it.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		
		''' <summary>
		''' Used by the parameterless, key and column/value constructors, but not by the
		''' useDatabaseDefaults constructor.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads an existing row by its primary key (the ID column). Defaults are applied before
		''' LoadByKey, so the values that LoadByKey writes are applied after them.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads the row where columnName equals columnValue. Pass a name from the Columns
		''' structure (for example Columns.IDFuncionario) so that it matches a ColumnName registered
		''' in GetTableSchema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Building the Query reads Schema, so calling this before any instance exists still
		''' triggers the schema setup.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		''' <summary>
		''' Lazy accessor: the first read finds BaseSchema empty and builds it through SetSQLProps.
		''' Later reads return the same shared table object.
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
		''' Protected shared entry point used by every constructor and by Schema. It only delegates,
		''' so each caller shares the IsSchemaInitialized guard in GetTableSchema.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		''' <summary>
		''' Builds the table description once per type. If IsSchemaInitialized is already true,
		''' nothing is rebuilt or registered again.
		''' </summary>
		Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("VencRemunComplementares", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                ' ID is an auto-increment Int32 primary key and the only column declared
                ' non-nullable. That is why the Id property below has no HasValue companion and no
                ' null-to-zero mapping.
                Dim colvarId As New TableSchema.TableColumn(schema)
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                colvarId.AutoIncrement = True
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False
                
                schema.Columns.Add(colvarId)
                            
                ' IDVencimento, IDFuncionario, AnoCivil and Mes are nullable Int32 columns. None
                ' of them is flagged as a foreign key, so the schema holds no relation metadata
                ' for them.
                Dim colvarIDVencimento As New TableSchema.TableColumn(schema)
                colvarIDVencimento.ColumnName = "IDVencimento"
                colvarIDVencimento.DataType = DbType.Int32
                colvarIDVencimento.MaxLength = 0
                colvarIDVencimento.AutoIncrement = False
                colvarIDVencimento.IsNullable = True
                colvarIDVencimento.IsPrimaryKey = False
                colvarIDVencimento.IsForeignKey = False
                colvarIDVencimento.IsReadOnly = False
                
                schema.Columns.Add(colvarIDVencimento)
                
                Dim colvarIDFuncionario As New TableSchema.TableColumn(schema)
                colvarIDFuncionario.ColumnName = "IDFuncionario"
                colvarIDFuncionario.DataType = DbType.Int32
                colvarIDFuncionario.MaxLength = 0
                colvarIDFuncionario.AutoIncrement = False
                colvarIDFuncionario.IsNullable = True
                colvarIDFuncionario.IsPrimaryKey = False
                colvarIDFuncionario.IsForeignKey = False
                colvarIDFuncionario.IsReadOnly = False
                
                schema.Columns.Add(colvarIDFuncionario)
                
                Dim colvarAnoCivil As New TableSchema.TableColumn(schema)
                colvarAnoCivil.ColumnName = "AnoCivil"
                colvarAnoCivil.DataType = DbType.Int32
                colvarAnoCivil.MaxLength = 0
                colvarAnoCivil.AutoIncrement = False
                colvarAnoCivil.IsNullable = True
                colvarAnoCivil.IsPrimaryKey = False
                colvarAnoCivil.IsForeignKey = False
                colvarAnoCivil.IsReadOnly = False
                
                schema.Columns.Add(colvarAnoCivil)
                
                Dim colvarMes As New TableSchema.TableColumn(schema)
                colvarMes.ColumnName = "Mes"
                colvarMes.DataType = DbType.Int32
                colvarMes.MaxLength = 0
                colvarMes.AutoIncrement = False
                colvarMes.IsNullable = True
                colvarMes.IsPrimaryKey = False
                colvarMes.IsForeignKey = False
                colvarMes.IsReadOnly = False
                
                schema.Columns.Add(colvarMes)
                
                ' NumHoras, ValorHora, Total and their R-suffixed counterparts are nullable Double
                ' columns. MaxLength 0 means no length limit is recorded for them.
                Dim colvarNumHoras As New TableSchema.TableColumn(schema)
                colvarNumHoras.ColumnName = "NumHoras"
                colvarNumHoras.DataType = DbType.Double
                colvarNumHoras.MaxLength = 0
                colvarNumHoras.AutoIncrement = False
                colvarNumHoras.IsNullable = True
                colvarNumHoras.IsPrimaryKey = False
                colvarNumHoras.IsForeignKey = False
                colvarNumHoras.IsReadOnly = False
                
                schema.Columns.Add(colvarNumHoras)
                
                Dim colvarValorHora As New TableSchema.TableColumn(schema)
                colvarValorHora.ColumnName = "ValorHora"
                colvarValorHora.DataType = DbType.Double
                colvarValorHora.MaxLength = 0
                colvarValorHora.AutoIncrement = False
                colvarValorHora.IsNullable = True
                colvarValorHora.IsPrimaryKey = False
                colvarValorHora.IsForeignKey = False
                colvarValorHora.IsReadOnly = False
                
                schema.Columns.Add(colvarValorHora)
                
                Dim colvarTotal As New TableSchema.TableColumn(schema)
                colvarTotal.ColumnName = "Total"
                colvarTotal.DataType = DbType.Double
                colvarTotal.MaxLength = 0
                colvarTotal.AutoIncrement = False
                colvarTotal.IsNullable = True
                colvarTotal.IsPrimaryKey = False
                colvarTotal.IsForeignKey = False
                colvarTotal.IsReadOnly = False
                
                schema.Columns.Add(colvarTotal)
                
                Dim colvarNumHorasR As New TableSchema.TableColumn(schema)
                colvarNumHorasR.ColumnName = "NumHorasR"
                colvarNumHorasR.DataType = DbType.Double
                colvarNumHorasR.MaxLength = 0
                colvarNumHorasR.AutoIncrement = False
                colvarNumHorasR.IsNullable = True
                colvarNumHorasR.IsPrimaryKey = False
                colvarNumHorasR.IsForeignKey = False
                colvarNumHorasR.IsReadOnly = False
                
                schema.Columns.Add(colvarNumHorasR)
                
                Dim colvarValorHoraR As New TableSchema.TableColumn(schema)
                colvarValorHoraR.ColumnName = "ValorHoraR"
                colvarValorHoraR.DataType = DbType.Double
                colvarValorHoraR.MaxLength = 0
                colvarValorHoraR.AutoIncrement = False
                colvarValorHoraR.IsNullable = True
                colvarValorHoraR.IsPrimaryKey = False
                colvarValorHoraR.IsForeignKey = False
                colvarValorHoraR.IsReadOnly = False
                
                schema.Columns.Add(colvarValorHoraR)
                
                Dim colvarTotalR As New TableSchema.TableColumn(schema)
                colvarTotalR.ColumnName = "TotalR"
                colvarTotalR.DataType = DbType.Double
                colvarTotalR.MaxLength = 0
                colvarTotalR.AutoIncrement = False
                colvarTotalR.IsNullable = True
                colvarTotalR.IsPrimaryKey = False
                colvarTotalR.IsForeignKey = False
                colvarTotalR.IsReadOnly = False
                
                schema.Columns.Add(colvarTotalR)
                
                ' The audit columns come in pairs: a nullable DateTime and a nullable AnsiString
                ' of length 100, for creation, modification and deletion.
                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                
                schema.Columns.Add(colvarCreatedOn)
                
                ' AnsiString with MaxLength 100 describes a non-Unicode text column limited to 100
                ' characters. The property setter below does not trim or check the length itself.
                Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 100
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                
                schema.Columns.Add(colvarCreatedBy)
                
                Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                
                schema.Columns.Add(colvarModifiedOn)
                
                Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 100
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                
                schema.Columns.Add(colvarModifiedBy)
                
                Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                
                schema.Columns.Add(colvarDeletedOn)
                
                Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 100
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                
                schema.Columns.Add(colvarDeletedBy)
                
                ' BaseSchema is assigned before the provider registration, so the Schema property
                ' already returns this table on its next read.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencRemunComplementares",schema)
            End If
        End Sub
		
		#End Region
		
		#Region "Props"
		  
		''' <summary>
		''' Id maps straight to the non-nullable key column. Insert never sets it, and Update sets
		''' it to choose which row to overwrite.
		''' </summary>
		<XmlAttribute("Id")> _
		Public Property Id As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Id)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Id, value)
			End Set
		End Property
		
		  
		''' <summary>
		''' A database null and a stored 0 both read as 0. For example, a row with IDVencimento NULL
		''' returns 0, and only IDVencimentoHasValue can tell it apart from a real 0.
		''' </summary>
		<XmlAttribute("IDVencimento")> _
		Public Property IDVencimento As Integer
			Get
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
				If Not current.HasValue Then
					Return 0
				Else
					Return current.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IDVencimento, value)
			End Set
		End Property
		
		''' <summary>
		''' The getter is true when the column is not null. The setter writes null for False, and
		''' for True writes 0 only when the column is currently null. For example: stored 7, set
		''' True, it stays 7; set False, it becomes null and IDVencimento reads 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property IDVencimentoHasValue As Boolean
			Get
				Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento) Is Nothing, False, True)
			End Get
			Set(ByVal Value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
				If Not Value Then
				    SetColumnValue(Columns.IDVencimento, Nothing)
				ElseIf Value And Not current.HasValue Then
				    SetColumnValue(Columns.IDVencimento, 0)
				End If
			End Set
		End Property
  
		''' <summary>
		''' Same null-to-0 mapping as IDVencimento. Writing any integer, including 0, stores a
		''' non-null value.
		''' </summary>
		<XmlAttribute("IDFuncionario")> _
		Public Property IDFuncionario As Integer
			Get
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario)
				If Not current.HasValue Then
					Return 0
				Else
					Return current.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.IDFuncionario, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting this to True on a null column stores 0 in IDFuncionario. Setting it to False
		''' clears whatever value was there.
		''' </summary>
		<XmlIgnore()> _
		Public Property IDFuncionarioHasValue As Boolean
			Get
				Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario) Is Nothing, False, True)
			End Get
			Set(ByVal Value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario)
				If Not Value Then
				    SetColumnValue(Columns.IDFuncionario, Nothing)
				ElseIf Value And Not current.HasValue Then
				    SetColumnValue(Columns.IDFuncionario, 0)
				End If
			End Set
		End Property
  
		''' <summary>
		''' Null reads as 0. The setter passes any Integer through unchecked, so no year range is
		''' enforced by this class.
		''' </summary>
		<XmlAttribute("AnoCivil")> _
		Public Property AnoCivil As Integer
			Get
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
				If Not current.HasValue Then
					Return 0
				Else
					Return current.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.AnoCivil, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AnoCivilHasValue As Boolean
			Get
				Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil) Is Nothing, False, True)
			End Get
			Set(ByVal Value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
				If Not Value Then
				    SetColumnValue(Columns.AnoCivil, Nothing)
				ElseIf Value And Not current.HasValue Then
				    SetColumnValue(Columns.AnoCivil, 0)
				End If
			End Set
		End Property
  
		''' <summary>
		''' Null reads as 0. No range such as 1 to 12 is enforced here, so whatever Integer is
		''' assigned is what gets written.
		''' </summary>
		<XmlAttribute("Mes")> _
		Public Property Mes As Integer
			Get
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
				If Not current.HasValue Then
					Return 0
				Else
					Return current.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Mes, value)
			End Set
		End Property
		
		''' <summary>
		''' Same pattern as the other HasValue properties: True writes 0 only over a null, and False
		''' writes null.
		''' </summary>
		<XmlIgnore()> _
		Public Property MesHasValue As Boolean
			Get
				Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Mes) Is Nothing, False, True)
			End Get
			Set(ByVal Value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
				If Not Value Then
				    SetColumnValue(Columns.Mes, Nothing)
				ElseIf Value And Not current.HasValue Then
				    SetColumnValue(Columns.Mes, 0)
				End If
			End Set
		End Property
  
		''' <summary>
		''' Null reads as 0.0. Assigning 0.0 stores a real value, and the column then reports
		''' NumHorasHasValue True.
		''' </summary>
		<XmlAttribute("NumHoras")> _
		Public Property NumHoras As Double
			Get
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumHoras)
				If Not current.HasValue Then
					Return 0
				Else
					Return current.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.NumHoras, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property NumHorasHasValue As Boolean
			Get
				Return If(GetColumnValue(Of Nullable(Of Double))(Columns.NumHoras) Is Nothing, False, True)
			End Get
			Set(ByVal Value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumHoras)
				If Not Value Then
				    SetColumnValue(Columns.NumHoras, Nothing)
				ElseIf Value And Not current.HasValue Then
				    SetColumnValue(Columns.NumHoras, 0)
				End If
			End Set
		End Property
  
		''' <summary>
		''' Null reads as 0.0, the same as the NumHoras pattern.
		''' </summary>
		<XmlAttribute("ValorHora")> _
		Public Property ValorHora As Double
			Get
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorHora)
				If Not current.HasValue Then
					Return 0
				Else
					Return current.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorHora, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorHoraHasValue As Boolean
			Get
				Return If(GetColumnValue(Of Nullable(Of Double))(Columns.ValorHora) Is Nothing, False, True)
			End Get
			Set(ByVal Value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorHora)
				If Not Value Then
				    SetColumnValue(Columns.ValorHora, Nothing)
				ElseIf Value And Not current.HasValue Then
				    SetColumnValue(Columns.ValorHora, 0)
				End If
			End Set
		End Property
  
		''' <summary>
		''' Total is a stored column in its own right. Nothing in this class computes it from
		''' NumHoras and ValorHora, so callers must keep the three values consistent. For example,
		''' 10 hours at 5.5 needs Total set to 55 explicitly.
		''' </summary>
		<XmlAttribute("Total")> _
		Public Property Total As Double
			Get
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Total)
				If Not current.HasValue Then
					Return 0
				Else
					Return current.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Total, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TotalHasValue As Boolean
			Get
				Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Total) Is Nothing, False, True)
			End Get
			Set(ByVal Value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Total)
				If Not Value Then
				    SetColumnValue(Columns.Total, Nothing)
				ElseIf Value And Not current.HasValue Then
				    SetColumnValue(Columns.Total, 0)
				End If
			End Set
		End Property
  
		''' <summary>
		''' This R-suffixed column is separate from NumHoras and follows the same null-to-0.0
		''' mapping. Nothing here links their values.
		''' </summary>
		<XmlAttribute("NumHorasR")> _
		Public Property NumHorasR As Double
			Get
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumHorasR)
				If Not current.HasValue Then
					Return 0
				Else
					Return current.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.NumHorasR, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property NumHorasRHasValue As Boolean
			Get
				Return If(GetColumnValue(Of Nullable(Of Double))(Columns.NumHorasR) Is Nothing, False, True)
			End Get
			Set(ByVal Value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumHorasR)
				If Not Value Then
				    SetColumnValue(Columns.NumHorasR, Nothing)
				ElseIf Value And Not current.HasValue Then
				    SetColumnValue(Columns.NumHorasR, 0)
				End If
			End Set
		End Property
  
		''' <summary>
		''' Independent of ValorHora, and null reads as 0.0.
		''' </summary>
		<XmlAttribute("ValorHoraR")> _
		Public Property ValorHoraR As Double
			Get
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorHoraR)
				If Not current.HasValue Then
					Return 0
				Else
					Return current.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorHoraR, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorHoraRHasValue As Boolean
			Get
				Return If(GetColumnValue(Of Nullable(Of Double))(Columns.ValorHoraR) Is Nothing, False, True)
			End Get
			Set(ByVal Value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorHoraR)
				If Not Value Then
				    SetColumnValue(Columns.ValorHoraR, Nothing)
				ElseIf Value And Not current.HasValue Then
				    SetColumnValue(Columns.ValorHoraR, 0)
				End If
			End Set
		End Property
  
		''' <summary>
		''' Like Total, TotalR is stored, not derived. This class never computes it from NumHorasR
		''' and ValorHoraR.
		''' </summary>
		<XmlAttribute("TotalR")> _
		Public Property TotalR As Double
			Get
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalR)
				If Not current.HasValue Then
					Return 0
				Else
					Return current.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.TotalR, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TotalRHasValue As Boolean
			Get
				Return If(GetColumnValue(Of Nullable(Of Double))(Columns.TotalR) Is Nothing, False, True)
			End Get
			Set(ByVal Value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalR)
				If Not Value Then
				    SetColumnValue(Columns.TotalR, Nothing)
				ElseIf Value And Not current.HasValue Then
				    SetColumnValue(Columns.TotalR, 0)
				End If
			End Set
		End Property
  
		''' <summary>
		''' A null CreatedOn reads as 1 January 1900, not DateTime.MinValue. Code that tests for
		''' "not set" should use CreatedOnHasValue, or compare against that exact date.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not current.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return current.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' When set to True on a null column, this writes 1 January 1900, the same date the getter
		''' returns for null. The getter then reports True even though the date is only the
		''' placeholder.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing, False, True)
			End Get
			Set(ByVal Value As Boolean)
				Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not Value Then
				    SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf Value And Not current.HasValue Then
				    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
  
		''' <summary>
		''' String columns have no HasValue companion. The getter returns whatever GetColumnValue(Of
		''' String) gives for the column, so a null is not replaced with an empty string here.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
  
		''' <summary>
		''' Same 1 January 1900 mapping for null as CreatedOn.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not current.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return current.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' True writes 1 January 1900 only over a null, and False clears the date.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing, False, True)
			End Get
			Set(ByVal Value As Boolean)
				Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not Value Then
				    SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf Value And Not current.HasValue Then
				    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
  
		''' <summary>
		''' Plain pass-through, like CreatedBy. The 100-character limit exists only in the schema.
		''' </summary>
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
  
		''' <summary>
		''' Same 1 January 1900 mapping for null. This class only stores DeletedOn; nothing here
		''' filters rows on it.
		''' </summary>
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn As DateTime
			Get
				Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If Not current.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return current.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting True on a null DeletedOn stores 1 January 1900. A row that looks deleted by this
		''' flag may therefore only carry the placeholder date.
		''' </summary>
		<XmlIgnore()> _
		Public Property DeletedOnHasValue As Boolean
			Get
				Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing, False, True)
			End Get
			Set(ByVal Value As Boolean)
				Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If Not Value Then
				    SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf Value And Not current.HasValue Then
				    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
  
		''' <summary>
		''' Pass-through string column, with nothing here tying it to DeletedOn.
		''' </summary>
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property
		
		#End Region
	
	
		#Region "Helpers"
		''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
		Public Shared Sub Insert( varIDVencimento As Integer,varIDFuncionario As Integer,varAnoCivil As Integer,varMes As Integer,varNumHoras As Double,varValorHora As Double,varTotal As Double,varNumHorasR As Double,varValorHoraR As Double,varTotalR As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
			' The new item comes from the parameterless constructor, so defaults are applied and
			' it is marked new before the fields are assigned. Every parameter is a non-nullable
			' value or a string, so every value and date column is saved with a concrete value and
			' never null. Id is left for the database to generate.
			Dim item As New VencRemunComplementare()
			
			item.IDVencimento = varIDVencimento
			
			item.IDFuncionario = varIDFuncionario
			
			item.AnoCivil = varAnoCivil
			
			item.Mes = varMes
			
			item.NumHoras = varNumHoras
			
			item.ValorHora = varValorHora
			
			item.Total = varTotal
			
			item.NumHorasR = varNumHorasR
			
			item.ValorHoraR = varValorHoraR
			
			item.TotalR = varTotalR
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy
			
		    ' Chooses the name passed to Save. Inside an ASP.NET request it uses the request's
		    ' user identity; outside one, such as in a batch or test, it uses the current thread
		    ' principal.
		    If Not (HttpContext.Current Is Nothing) Then
			    item.Save(HttpContext.Current.User.Identity.Name)
			Else
			    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
		Public Shared Sub Update( varId As Integer,varIDVencimento As Integer,varIDFuncionario As Integer,varAnoCivil As Integer,varMes As Integer,varNumHoras As Double,varValorHora As Double,varTotal As Double,varNumHorasR As Double,varValorHoraR As Double,varTotalR As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
			' Builds a fresh, unloaded instance and copies every argument into it, Id included.
			' The row whose ID equals varId is therefore overwritten in full, and any column not
			' supplied by the caller is replaced, not preserved. For example, passing 0 for Total
			' writes 0, not the previous total.
			Dim item As New VencRemunComplementare()
			
				item.Id = varId
			
				item.IDVencimento = varIDVencimento
			
				item.IDFuncionario = varIDFuncionario
			
				item.AnoCivil = varAnoCivil
			
				item.Mes = varMes
			
				item.NumHoras = varNumHoras
			
				item.ValorHora = varValorHora
			
				item.Total = varTotal
			
				item.NumHorasR = varNumHorasR
			
				item.ValorHoraR = varValorHoraR
			
				item.TotalR = varTotalR
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
				item.DeletedOn = varDeletedOn
			
				item.DeletedBy = varDeletedBy
			
		    ' Must come after the constructor, which marks the item new, and before Save. Without
		    ' it, Save would treat the object as new and insert instead of updating the row
		    ' identified by Id.
		    item.IsNew = False
		    ' Same choice of user name as Insert: the web request's identity when there is an
		    ' HttpContext, otherwise the thread principal's name.
		    If System.Web.HttpContext.Current IsNot Nothing Then
			    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
			    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
	
		#End Region
		
		#Region "Typed Columns"
		
		''' <summary>
		''' Each typed column is picked by its position in Schema.Columns, which follows the order
		''' of the Add calls in GetTableSchema: ID is 0, IDVencimento 1, and so on up to DeletedBy
		''' at 16. Inserting or reordering an Add there shifts every index after it.
		''' </summary>
		Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		''' <summary>
		''' Index 1 is the second column added, IDVencimento.
		''' </summary>
		Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		''' <summary>
		''' Index 5 is NumHoras, the first of the Double columns.
		''' </summary>
		Public Shared ReadOnly Property NumHorasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorHoraColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		''' <summary>
		''' Index 8 is NumHorasR, the sixth column added after ID (five value columns plus NumHoras,
		''' ValorHora and Total before it, counting from index 0).
		''' </summary>
		Public Shared ReadOnly Property NumHorasRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorHoraRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		''' <summary>
		''' Index 10 is TotalR, the last of the six Double columns (indexes 5 through 10).
		''' </summary>
		Public Shared ReadOnly Property TotalRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		''' <summary>
		''' Index 11 is CreatedOn, the start of the audit columns, which run from 11 to 16 in
		''' DateTime/AnsiString pairs.
		''' </summary>
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		''' <summary>
		''' Index 16 is the last column added, DeletedBy. A new column appended at the end of
		''' GetTableSchema would take index 17.
		''' </summary>
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the column names as shared strings, used as keys by every property getter and
		''' setter above. Each value must match the ColumnName given in GetTableSchema exactly, or
		''' reads and writes would address a column that the schema does not describe.
		''' </summary>
		Public Structure Columns
			
			Public x As Integer
			
			''' <summary>
			''' The key column's name is "ID" in upper case, matching the schema, even though the
			''' property that uses it is named Id.
			''' </summary>
			Public Shared Id As String = "ID"
			Public Shared IDVencimento As String = "IDVencimento"
			Public Shared IDFuncionario As String = "IDFuncionario"
			Public Shared AnoCivil As String = "AnoCivil"
			Public Shared Mes As String = "Mes"
			Public Shared NumHoras As String = "NumHoras"
			Public Shared ValorHora As String = "ValorHora"
			Public Shared Total As String = "Total"
			Public Shared NumHorasR As String = "NumHorasR"
			Public Shared ValorHoraR As String = "ValorHoraR"
			Public Shared TotalR As String = "TotalR"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			Public Shared DeletedBy As String = "DeletedBy"
		End Structure
		
		#End Region
	End Class
End Namespace

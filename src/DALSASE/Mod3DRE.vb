' Maps one row of the R_Mod3DRE table (dbo schema, provider "SubSonicProviderGallerex") onto a
' SubSonic ActiveRecord with typed properties. Every constructor first makes sure the shared table
' definition exists, then applies defaults and either marks the object new or loads a row into it.
' Getters turn database nulls into 0 or 1900-01-01, and a matching HasValue flag reports or
' changes the real null state. The shared Insert and Update helpers fill a fresh instance from
' their arguments and save it under the current web user or thread principal.
Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
	''' <summary>
	''' ActiveRecord class for the R_Mod3DRE table.
	''' </summary>
        <Serializable()> _
		Public Class Mod3DRE
		Inherits ActiveRecord(Of Mod3DRE)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds a new, unsaved record. The schema has to be set up before SetDefaults can apply
		''' column defaults, and MarkNew comes last so a later Save takes the insert path.
		''' </summary>
		Public Sub New()
			
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
			
		End Sub
		
		''' <summary>
		''' Skips InitSetDefaults. Column defaults are applied only when useDatabaseDefaults is
		''' True, through ForceDefaults; with False the columns start empty. The record is marked
		''' new either way.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			
			SetSQLProps()
			
			If useDatabaseDefaults Then 
				ForceDefaults()
			End If
			
			MarkNew()
			
		End Sub
		
		''' <summary>
		''' Wrapper around the inherited SetDefaults, shared by the parameterless, key and
		''' column/value constructors so they all start from the same defaults.
		''' </summary>
		Private Sub InitSetDefaults()
    SetDefaults()
End Sub
		
		''' <summary>
		''' Loads an existing row by primary key. Defaults are applied before LoadByKey, so loaded
		''' values overwrite them.
		''' </summary>
		Public Sub New(keyID As Object)
			
			SetSQLProps()
            InitSetDefaults()
			LoadByKey(keyID)
			
		End Sub
		
		''' <summary>
		''' Loads by an arbitrary column and value. columnName is expected to be one of the database
		''' names held in the Columns structure, such as "AnoLetivo".
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			
			SetSQLProps()
            InitSetDefaults()
			LoadByParam(columnName,columnValue)
			
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Reads Schema rather than BaseSchema directly, so the table definition is built before
		''' the Query is created, even when no instance exists yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		''' <summary>
		''' Builds the schema lazily on first access from any shared member. Afterwards it returns
		''' the cached BaseSchema without rebuilding.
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
		''' Single entry point used by every constructor and by Schema to make sure the table
		''' definition is in place.
		''' </summary>
		Protected Shared Sub SetSQLProps()
		  GetTableSchema()	
		End Sub
		
		''' <summary>
		''' The IsSchemaInitialized guard means the column list is built and registered with the
		''' provider only once; later calls do nothing. The order in which columns are added fixes
		''' their positions 0 to 15, which the typed column accessors below read by index. Inserting
		''' or reordering a column here therefore shifts every one of those accessors.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				' The provider name here must match the one used when the schema is registered at
				' the end of this method. Otherwise reads and saves would look up the table under
				' a different provider.
				Dim tblSchema As New TableSchema.Table("R_Mod3DRE", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
				tblSchema.Columns = New TableSchema.TableColumnCollection()
				tblSchema.SchemaName = "dbo"
				
				' The key is auto-increment and not nullable, so the database assigns it on
				' insert. Insert never sets it, while Update sets it to pick the row to overwrite.
				Dim colvarPk_Mod3DRE As New TableSchema.TableColumn(tblSchema)
				colvarPk_Mod3DRE.ColumnName = "PK_Mod3DRE"
				colvarPk_Mod3DRE.DataType = DbType.Int32
				colvarPk_Mod3DRE.MaxLength = 0
				colvarPk_Mod3DRE.AutoIncrement = True
				colvarPk_Mod3DRE.IsNullable = False
				colvarPk_Mod3DRE.IsPrimaryKey = True
				colvarPk_Mod3DRE.IsForeignKey = False
				colvarPk_Mod3DRE.IsReadOnly = False
				tblSchema.Columns.Add(colvarPk_Mod3DRE)
				
				' This column and every column after it are nullable. The matching property
				' getters turn a null into 0 or 1900-01-01, and the HasValue properties expose the
				' real null state.
				Dim colvarFk_EscolaAgrupamento As New TableSchema.TableColumn(tblSchema)
				colvarFk_EscolaAgrupamento.ColumnName = "FK_EscolaAgrupamento"
				colvarFk_EscolaAgrupamento.DataType = DbType.Int32
				colvarFk_EscolaAgrupamento.MaxLength = 0
				colvarFk_EscolaAgrupamento.AutoIncrement = False
				colvarFk_EscolaAgrupamento.IsNullable = True
				colvarFk_EscolaAgrupamento.IsPrimaryKey = False
				colvarFk_EscolaAgrupamento.IsForeignKey = False
				colvarFk_EscolaAgrupamento.IsReadOnly = False
				tblSchema.Columns.Add(colvarFk_EscolaAgrupamento)
				
				Dim colvarAnoLetivo As New TableSchema.TableColumn(tblSchema)
				colvarAnoLetivo.ColumnName = "AnoLetivo"
				colvarAnoLetivo.DataType = DbType.Int32
				colvarAnoLetivo.MaxLength = 0
				colvarAnoLetivo.AutoIncrement = False
				colvarAnoLetivo.IsNullable = True
				colvarAnoLetivo.IsPrimaryKey = False
				colvarAnoLetivo.IsForeignKey = False
				colvarAnoLetivo.IsReadOnly = False
				tblSchema.Columns.Add(colvarAnoLetivo)
				
				Dim colvarMes As New TableSchema.TableColumn(tblSchema)
				colvarMes.ColumnName = "Mes"
				colvarMes.DataType = DbType.Int32
				colvarMes.MaxLength = 0
				colvarMes.AutoIncrement = False
				colvarMes.IsNullable = True
				colvarMes.IsPrimaryKey = False
				colvarMes.IsForeignKey = False
				colvarMes.IsReadOnly = False
				tblSchema.Columns.Add(colvarMes)
				
				Dim colvarNumeroTaxas As New TableSchema.TableColumn(tblSchema)
				colvarNumeroTaxas.ColumnName = "NumeroTaxas"
				colvarNumeroTaxas.DataType = DbType.Int32
				colvarNumeroTaxas.MaxLength = 0
				colvarNumeroTaxas.AutoIncrement = False
				colvarNumeroTaxas.IsNullable = True
				colvarNumeroTaxas.IsPrimaryKey = False
				colvarNumeroTaxas.IsForeignKey = False
				colvarNumeroTaxas.IsReadOnly = False
				tblSchema.Columns.Add(colvarNumeroTaxas)
				
				' Money-like and average values in this table are stored as DbType.Double. Their
				' properties expose Double, and a null reads as 0.0.
				Dim colvarTotalTaxas As New TableSchema.TableColumn(tblSchema)
				colvarTotalTaxas.ColumnName = "TotalTaxas"
				colvarTotalTaxas.DataType = DbType.Double
				colvarTotalTaxas.MaxLength = 0
				colvarTotalTaxas.AutoIncrement = False
				colvarTotalTaxas.IsNullable = True
				colvarTotalTaxas.IsPrimaryKey = False
				colvarTotalTaxas.IsForeignKey = False
				colvarTotalTaxas.IsReadOnly = False
				tblSchema.Columns.Add(colvarTotalTaxas)
				
				Dim colvarCustoMedioRefeicao As New TableSchema.TableColumn(tblSchema)
				colvarCustoMedioRefeicao.ColumnName = "CustoMedioRefeicao"
				colvarCustoMedioRefeicao.DataType = DbType.Double
				colvarCustoMedioRefeicao.MaxLength = 0
				colvarCustoMedioRefeicao.AutoIncrement = False
				colvarCustoMedioRefeicao.IsNullable = True
				colvarCustoMedioRefeicao.IsPrimaryKey = False
				colvarCustoMedioRefeicao.IsForeignKey = False
				colvarCustoMedioRefeicao.IsReadOnly = False
				tblSchema.Columns.Add(colvarCustoMedioRefeicao)
				
				Dim colvarDiasFuncionamentoRefeitorio As New TableSchema.TableColumn(tblSchema)
				colvarDiasFuncionamentoRefeitorio.ColumnName = "DiasFuncionamentoRefeitorio"
				colvarDiasFuncionamentoRefeitorio.DataType = DbType.Int32
				colvarDiasFuncionamentoRefeitorio.MaxLength = 0
				colvarDiasFuncionamentoRefeitorio.AutoIncrement = False
				colvarDiasFuncionamentoRefeitorio.IsNullable = True
				colvarDiasFuncionamentoRefeitorio.IsPrimaryKey = False
				colvarDiasFuncionamentoRefeitorio.IsForeignKey = False
				colvarDiasFuncionamentoRefeitorio.IsReadOnly = False
				tblSchema.Columns.Add(colvarDiasFuncionamentoRefeitorio)
				
				Dim colvarReceitaRefeitorio As New TableSchema.TableColumn(tblSchema)
				colvarReceitaRefeitorio.ColumnName = "ReceitaRefeitorio"
				colvarReceitaRefeitorio.DataType = DbType.Double
				colvarReceitaRefeitorio.MaxLength = 0
				colvarReceitaRefeitorio.AutoIncrement = False
				colvarReceitaRefeitorio.IsNullable = True
				colvarReceitaRefeitorio.IsPrimaryKey = False
				colvarReceitaRefeitorio.IsForeignKey = False
				colvarReceitaRefeitorio.IsReadOnly = False
				tblSchema.Columns.Add(colvarReceitaRefeitorio)
				
				Dim colvarDiasFuncionamentoBufete As New TableSchema.TableColumn(tblSchema)
				colvarDiasFuncionamentoBufete.ColumnName = "DiasFuncionamentoBufete"
				colvarDiasFuncionamentoBufete.DataType = DbType.Int32
				colvarDiasFuncionamentoBufete.MaxLength = 0
				colvarDiasFuncionamentoBufete.AutoIncrement = False
				colvarDiasFuncionamentoBufete.IsNullable = True
				colvarDiasFuncionamentoBufete.IsPrimaryKey = False
				colvarDiasFuncionamentoBufete.IsForeignKey = False
				colvarDiasFuncionamentoBufete.IsReadOnly = False
				tblSchema.Columns.Add(colvarDiasFuncionamentoBufete)
				
				Dim colvarCustoMedioBufete As New TableSchema.TableColumn(tblSchema)
				colvarCustoMedioBufete.ColumnName = "CustoMedioBufete"
				colvarCustoMedioBufete.DataType = DbType.Double
				colvarCustoMedioBufete.MaxLength = 0
				colvarCustoMedioBufete.AutoIncrement = False
				colvarCustoMedioBufete.IsNullable = True
				colvarCustoMedioBufete.IsPrimaryKey = False
				colvarCustoMedioBufete.IsForeignKey = False
				colvarCustoMedioBufete.IsReadOnly = False
				tblSchema.Columns.Add(colvarCustoMedioBufete)
				
				Dim colvarReceitaBufete As New TableSchema.TableColumn(tblSchema)
				colvarReceitaBufete.ColumnName = "ReceitaBufete"
				colvarReceitaBufete.DataType = DbType.Double
				colvarReceitaBufete.MaxLength = 0
				colvarReceitaBufete.AutoIncrement = False
				colvarReceitaBufete.IsNullable = True
				colvarReceitaBufete.IsPrimaryKey = False
				colvarReceitaBufete.IsForeignKey = False
				colvarReceitaBufete.IsReadOnly = False
				tblSchema.Columns.Add(colvarReceitaBufete)
				
				' The four audit columns that close the table are all nullable. The two date
				' columns share the 1900-01-01 sentinel in their getters.
				Dim colvarCreatedOn As New TableSchema.TableColumn(tblSchema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				tblSchema.Columns.Add(colvarCreatedOn)
				
				' CreatedBy and ModifiedBy are the only text columns. The schema records them as
				' AnsiString with a maximum length of 50.
				Dim colvarCreatedBy As New TableSchema.TableColumn(tblSchema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				tblSchema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As New TableSchema.TableColumn(tblSchema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				tblSchema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As New TableSchema.TableColumn(tblSchema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				tblSchema.Columns.Add(colvarModifiedBy)
				
				' Assigning BaseSchema is what lets the Schema property return this definition
				' from now on. The registration then makes the same table object known to the
				' provider under "R_Mod3DRE".
				BaseSchema = tblSchema
				DataService.Providers("SubSonicProviderGallerex").AddSchema("R_Mod3DRE", tblSchema)
			End If
		End Sub
		
		#End Region
		
		
	
		#Region "Props"
		  
		''' <summary>
		''' The only numeric property read as a plain Integer rather than through a Nullable. It has
		''' no null-to-0 mapping and no HasValue companion, because the key column cannot be null.
		''' </summary>
		<XmlAttribute("Pk_Mod3DRE")> 
		Public Property Pk_Mod3DRE As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_Mod3DRE)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Pk_Mod3DRE, value)
			End Set
		End Property
		  
		<XmlAttribute("Fk_EscolaAgrupamento")> 
		Public Property Fk_EscolaAgrupamento As Integer
			Get
				' Reading through Nullable(Of Integer) lets a database null come back as 0 instead
				' of failing the conversion. A stored 0 and a null therefore look the same here;
				' Fk_EscolaAgrupamentoHasValue tells them apart.
				Dim objColumn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EscolaAgrupamento)
				If Not objColumn.HasValue Then
					Return 0
				Else
					Return objColumn.Value
				End If
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_EscolaAgrupamento, value)
			End Set
        End Property
        ''' <summary>
        ''' Excluded from XML so only the value attribute is serialized. The getter is True only
        ''' when the column is non-null. Setting False writes Nothing, making the column null.
        ''' Setting True writes 0 only if the column is currently null, so an existing value
        ''' survives. For example, 42 stays 42, while null becomes 0 and then reports True.
        ''' </summary>
        <XmlIgnore> _
        Public Property Fk_EscolaAgrupamentoHasValue() As Boolean
            Get
                Dim objColumn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EscolaAgrupamento)
                If Not objColumn.HasValue Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim objColumn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EscolaAgrupamento)
                If Not value Then
                    SetColumnValue(Columns.Fk_EscolaAgrupamento, Nothing)
                Else
                    ' Reached only when value is True. The extra HasValue test keeps a stored
                    ' number from being reset to 0.
                    If value And (Not objColumn.HasValue) Then
                        SetColumnValue(Columns.Fk_EscolaAgrupamento, 0)
                    End If
                End If
            End Set
        End Property
		  
		''' <summary>
		''' Same null-to-0 mapping as the other nullable Integer columns. A null AnoLetivo reads as
		''' 0, and only AnoLetivoHasValue shows that it was null.
		''' </summary>
		<XmlAttribute("AnoLetivo")> 
		Public Property AnoLetivo As Integer
			Get
				Dim objColumn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLetivo)
				If Not objColumn.HasValue Then
					Return 0
				Else
					Return objColumn.Value
				End If
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.AnoLetivo, value)
			End Set
        End Property
        ''' <summary>
        ''' Setting this to False is the way to store a null AnoLetivo, because the Integer setter
        ''' above always writes a number.
        ''' </summary>
        <XmlIgnore> _
        Public Property AnoLetivoHasValue() As Boolean
            Get
                Dim objColumn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLetivo)
                If Not objColumn.HasValue Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim objColumn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLetivo)
                If Not value Then
                    SetColumnValue(Columns.AnoLetivo, Nothing)
                Else
                    If value And (Not objColumn.HasValue) Then
                        SetColumnValue(Columns.AnoLetivo, 0)
                    End If
                End If
            End Set
        End Property
		  
		''' <summary>
		''' A null Mes reads as 0. A caller that treats 0 as "no month" should check MesHasValue
		''' instead, since 0 can also be stored.
		''' </summary>
		<XmlAttribute("Mes")> 
		Public Property Mes As Integer
			Get
				Dim objColumn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
				If Not objColumn.HasValue Then
					Return 0
				Else
					Return objColumn.Value
				End If
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Mes, value)
			End Set
        End Property
        ''' <summary>
        ''' True-when-null writes 0, and False writes Nothing. Neither branch changes a non-null Mes
        ''' when the flag is set to True.
        ''' </summary>
        <XmlIgnore> _
        Public Property MesHasValue() As Boolean
            Get
                Dim objColumn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
                If Not objColumn.HasValue Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim objColumn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
                If Not value Then
                    SetColumnValue(Columns.Mes, Nothing)
                Else
                    If value And (Not objColumn.HasValue) Then
                        SetColumnValue(Columns.Mes, 0)
                    End If
                End If
            End Set
        End Property
		  
		''' <summary>
		''' A null count reads as 0. Assigning through this setter always makes the column non-null.
		''' </summary>
		<XmlAttribute("NumeroTaxas")> 
		Public Property NumeroTaxas As Integer
			Get
				Dim objColumn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroTaxas)
				If Not objColumn.HasValue Then
					Return 0
				Else
					Return objColumn.Value
				End If
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.NumeroTaxas, value)
			End Set
        End Property
        ''' <summary>
        ''' Getter and setter follow the same rules as the other HasValue flags. This is the only
        ''' way through this class to clear NumeroTaxas back to null.
        ''' </summary>
        <XmlIgnore> _
        Public Property NumeroTaxasHasValue() As Boolean
            Get
                Dim objColumn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroTaxas)
                If Not objColumn.HasValue Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim objColumn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroTaxas)
                If Not value Then
                    SetColumnValue(Columns.NumeroTaxas, Nothing)
                Else
                    If value And (Not objColumn.HasValue) Then
                        SetColumnValue(Columns.NumeroTaxas, 0)
                    End If
                End If
            End Set
        End Property
		  
		''' <summary>
		''' Double version of the same pattern. A stored 12.5 reads as 12.5, and a null reads as
		''' 0.0.
		''' </summary>
		<XmlAttribute("TotalTaxas")> 
		Public Property TotalTaxas As Double
			Get
				Dim objColumn As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalTaxas)
				If Not objColumn.HasValue Then
					Return 0
				Else
					Return objColumn.Value
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.TotalTaxas, value)
			End Set
        End Property
        ''' <summary>
        ''' Marking this True on a null column stores 0.0. Marking it False on 12.5 clears it to
        ''' null, after which TotalTaxas reads 0.0.
        ''' </summary>
        <XmlIgnore> _
        Public Property TotalTaxasHasValue() As Boolean
            Get
                Dim objColumn As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalTaxas)
                If Not objColumn.HasValue Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim objColumn As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalTaxas)
                If Not value Then
                    SetColumnValue(Columns.TotalTaxas, Nothing)
                Else
                    If value And (Not objColumn.HasValue) Then
                        SetColumnValue(Columns.TotalTaxas, 0)
                    End If
                End If
            End Set
        End Property
		  
		''' <summary>
		''' Null reads as 0.0, so an average computed from this value cannot tell a missing figure
		''' from a zero one without CustoMedioRefeicaoHasValue.
		''' </summary>
		<XmlAttribute("CustoMedioRefeicao")> 
		Public Property CustoMedioRefeicao As Double
			Get
				Dim objColumn As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CustoMedioRefeicao)
				If Not objColumn.HasValue Then
					Return 0
				Else
					Return objColumn.Value
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.CustoMedioRefeicao, value)
			End Set
        End Property
        ''' <summary>
        ''' Same null-flag logic. Setting True leaves an existing average untouched.
        ''' </summary>
        <XmlIgnore> _
        Public Property CustoMedioRefeicaoHasValue() As Boolean
            Get
                Dim objColumn As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CustoMedioRefeicao)
                If Not objColumn.HasValue Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim objColumn As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CustoMedioRefeicao)
                If Not value Then
                    SetColumnValue(Columns.CustoMedioRefeicao, Nothing)
                Else
                    If value And (Not objColumn.HasValue) Then
                        SetColumnValue(Columns.CustoMedioRefeicao, 0)
                    End If
                End If
            End Set
        End Property
		  
		''' <summary>
		''' Nullable Integer day count. A null reads as 0.
		''' </summary>
		<XmlAttribute("DiasFuncionamentoRefeitorio")> 
		Public Property DiasFuncionamentoRefeitorio As Integer
			Get
				Dim objColumn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasFuncionamentoRefeitorio)
				If Not objColumn.HasValue Then
					Return 0
				Else
					Return objColumn.Value
				End If
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.DiasFuncionamentoRefeitorio, value)
			End Set
        End Property
        ''' <summary>
        ''' Writing False stores null, and writing True on a null stores 0.
        ''' </summary>
        <XmlIgnore> _
        Public Property DiasFuncionamentoRefeitorioHasValue() As Boolean
            Get
                Dim objColumn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasFuncionamentoRefeitorio)
                If Not objColumn.HasValue Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim objColumn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasFuncionamentoRefeitorio)
                If Not value Then
                    SetColumnValue(Columns.DiasFuncionamentoRefeitorio, Nothing)
                Else
                    If value And (Not objColumn.HasValue) Then
                        SetColumnValue(Columns.DiasFuncionamentoRefeitorio, 0)
                    End If
                End If
            End Set
        End Property
		  
		''' <summary>
		''' Nullable Double. A null reads as 0.0.
		''' </summary>
		<XmlAttribute("ReceitaRefeitorio")> 
		Public Property ReceitaRefeitorio As Double
			Get
				Dim objColumn As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ReceitaRefeitorio)
				If Not objColumn.HasValue Then
					Return 0
				Else
					Return objColumn.Value
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.ReceitaRefeitorio, value)
			End Set
        End Property
        ''' <summary>
        ''' Same flag behaviour as the other Double columns.
        ''' </summary>
        <XmlIgnore> _
        Public Property ReceitaRefeitorioHasValue() As Boolean
            Get
                Dim objColumn As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ReceitaRefeitorio)
                If Not objColumn.HasValue Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim objColumn As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ReceitaRefeitorio)
                If Not value Then
                    SetColumnValue(Columns.ReceitaRefeitorio, Nothing)
                Else
                    If value And (Not objColumn.HasValue) Then
                        SetColumnValue(Columns.ReceitaRefeitorio, 0)
                    End If
                End If
            End Set
        End Property
		  
		''' <summary>
		''' Nullable Integer day count. A null reads as 0.
		''' </summary>
		<XmlAttribute("DiasFuncionamentoBufete")> 
		Public Property DiasFuncionamentoBufete As Integer
			Get
				Dim objColumn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasFuncionamentoBufete)
				If Not objColumn.HasValue Then
					Return 0
				Else
					Return objColumn.Value
				End If
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.DiasFuncionamentoBufete, value)
			End Set
        End Property
        ''' <summary>
        ''' True on a null column stores 0. True on an existing value does nothing.
        ''' </summary>
        <XmlIgnore> _
        Public Property DiasFuncionamentoBufeteHasValue() As Boolean
            Get
                Dim objColumn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasFuncionamentoBufete)
                If Not objColumn.HasValue Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim objColumn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasFuncionamentoBufete)
                If Not value Then
                    SetColumnValue(Columns.DiasFuncionamentoBufete, Nothing)
                Else
                    If value And (Not objColumn.HasValue) Then
                        SetColumnValue(Columns.DiasFuncionamentoBufete, 0)
                    End If
                End If
            End Set
        End Property
		  
		''' <summary>
		''' Nullable Double. A null reads as 0.0.
		''' </summary>
		<XmlAttribute("CustoMedioBufete")> 
		Public Property CustoMedioBufete As Double
			Get
				Dim objColumn As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CustoMedioBufete)
				If Not objColumn.HasValue Then
					Return 0
				Else
					Return objColumn.Value
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.CustoMedioBufete, value)
			End Set
        End Property
        ''' <summary>
        ''' Setting False is the only way here to clear CustoMedioBufete to null.
        ''' </summary>
        <XmlIgnore> _
        Public Property CustoMedioBufeteHasValue() As Boolean
            Get
                Dim objColumn As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CustoMedioBufete)
                If Not objColumn.HasValue Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim objColumn As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CustoMedioBufete)
                If Not value Then
                    SetColumnValue(Columns.CustoMedioBufete, Nothing)
                Else
                    If value And (Not objColumn.HasValue) Then
                        SetColumnValue(Columns.CustoMedioBufete, 0)
                    End If
                End If
            End Set
        End Property
		  
		''' <summary>
		''' Nullable Double. A null reads as 0.0.
		''' </summary>
		<XmlAttribute("ReceitaBufete")> 
		Public Property ReceitaBufete As Double
			Get
				Dim objColumn As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ReceitaBufete)
				If Not objColumn.HasValue Then
					Return 0
				Else
					Return objColumn.Value
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.ReceitaBufete, value)
			End Set
        End Property
        ''' <summary>
        ''' Same flag rules as the other nullable columns of this class.
        ''' </summary>
        <XmlIgnore> _
        Public Property ReceitaBufeteHasValue() As Boolean
            Get
                Dim objColumn As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ReceitaBufete)
                If Not objColumn.HasValue Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim objColumn As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ReceitaBufete)
                If Not value Then
                    SetColumnValue(Columns.ReceitaBufete, Nothing)
                Else
                    If value And (Not objColumn.HasValue) Then
                        SetColumnValue(Columns.ReceitaBufete, 0)
                    End If
                End If
            End Set
        End Property
		  
		''' <summary>
		''' A null date reads as 1900-01-01 rather than DateTime.MinValue. A stored 1900-01-01 looks
		''' the same, so CreatedOnHasValue is the reliable null test.
		''' </summary>
		<XmlAttribute("CreatedOn")> 
		Public Property CreatedOn As DateTime
			Get
				Dim objColumn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not objColumn.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return objColumn.Value
				End If			
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
        End Property
        ''' <summary>
        ''' The getter tests for null, not for the 1900-01-01 sentinel.
        ''' </summary>
        <XmlIgnore> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Dim objColumn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not objColumn.HasValue Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim objColumn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                Else
                    If value And (Not objColumn.HasValue) Then
                        ' Turning the flag on for a null date stores the same 1900-01-01 sentinel
                        ' that the getter would return, so reads before and after agree.
                        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property
		  
		''' <summary>
		''' Read and written as a String directly, with no sentinel mapping and no HasValue
		''' companion.
		''' </summary>
		<XmlAttribute("CreatedBy")> 
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
		''' <summary>
		''' Same 1900-01-01 null mapping as CreatedOn.
		''' </summary>
		<XmlAttribute("ModifiedOn")> 
		Public Property ModifiedOn As DateTime
			Get
				Dim objColumn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not objColumn.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return objColumn.Value
				End If			
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
        End Property
        ''' <summary>
        ''' Setting False writes Nothing. Setting True on a null stores 1900-01-01 and leaves any
        ''' existing date alone.
        ''' </summary>
        <XmlIgnore> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Dim objColumn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not objColumn.HasValue Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim objColumn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                Else
                    If value And (Not objColumn.HasValue) Then
                        SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property
		  
		''' <summary>
		''' Plain String access like CreatedBy.
		''' </summary>
		<XmlAttribute("ModifiedBy")> 
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		#End Region
		
	
		
		#Region "Typed Columns"
		
		
        ''' <summary>
        ''' Each typed column accessor returns Schema.Columns at a fixed position that matches the
        ''' add order in GetTableSchema: 0 is PK_Mod3DRE, 1 is FK_EscolaAgrupamento, and so on up to
        ''' 15 for ModifiedBy. Going through Schema also builds the table definition on first use.
        ''' </summary>
        Public Shared ReadOnly Property Pk_Mod3DREColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_EscolaAgrupamentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property AnoLetivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        Public Shared ReadOnly Property NumeroTaxasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        Public Shared ReadOnly Property TotalTaxasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        Public Shared ReadOnly Property CustoMedioRefeicaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
        Public Shared ReadOnly Property DiasFuncionamentoRefeitorioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
        Public Shared ReadOnly Property ReceitaRefeitorioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        
        Public Shared ReadOnly Property DiasFuncionamentoBufeteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        
        Public Shared ReadOnly Property CustoMedioBufeteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
        
        Public Shared ReadOnly Property ReceitaBufeteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property
        
		
		#End Region	
    
        #Region "Columns Struct"
        ''' <summary>
        ''' Holds the exact database column names used as keys by GetColumnValue and SetColumnValue.
        ''' The same strings can be passed to the column/value constructor.
        ''' </summary>
        Public Structure Columns
		
			''' <summary>
			''' A Visual Basic Structure must declare at least one instance member variable, and
			''' this field meets that rule. None of the code here reads it.
			''' </summary>
			Dim x As Integer
			
			
			 ''' <summary>
			 ''' Database spelling "PK_Mod3DRE" differs in case from the property name Pk_Mod3DRE.
			 ''' This string is the one used for column access.
			 ''' </summary>
			 Public Shared Pk_Mod3DRE As String = "PK_Mod3DRE"
  	
			 Public Shared Fk_EscolaAgrupamento As String = "FK_EscolaAgrupamento"
  	
			 Public Shared AnoLetivo As String = "AnoLetivo"
  	
			 Public Shared Mes As String = "Mes"
  	
			 Public Shared NumeroTaxas As String = "NumeroTaxas"
  	
			 Public Shared TotalTaxas As String = "TotalTaxas"
  	
			 Public Shared CustoMedioRefeicao As String = "CustoMedioRefeicao"
  	
			 Public Shared DiasFuncionamentoRefeitorio As String = "DiasFuncionamentoRefeitorio"
  	
			 Public Shared ReceitaRefeitorio As String = "ReceitaRefeitorio"
  	
			 Public Shared DiasFuncionamentoBufete As String = "DiasFuncionamentoBufete"
  	
			 Public Shared CustoMedioBufete As String = "CustoMedioBufete"
  	
			 Public Shared ReceitaBufete As String = "ReceitaBufete"
  	
			 Public Shared CreatedOn As String = "CreatedOn"
  	
			 Public Shared CreatedBy As String = "CreatedBy"
  	
			 Public Shared ModifiedOn As String = "ModifiedOn"
  	
			 Public Shared ModifiedBy As String = "ModifiedBy"
  	
		End Structure
		#End Region
		
				
        #Region "Shared Insert "
		           
		''' <summary>
		''' Inserts a record
		''' </summary>
		Public Shared Sub Insert( varFk_EscolaAgrupamento As Integer,  varAnoLetivo As Integer,  varMes As Integer,  varNumeroTaxas As Integer,  varTotalTaxas As Double,  varCustoMedioRefeicao As Double,  varDiasFuncionamentoRefeitorio As Integer,  varReceitaRefeitorio As Double,  varDiasFuncionamentoBufete As Integer,  varCustoMedioBufete As Double,  varReceitaBufete As Double,  varCreatedOn As DateTime,  varCreatedBy As String,  varModifiedOn As DateTime,  varModifiedBy As String )
			' The constructor applies defaults and marks the item new, so Save inserts. Every
			' column except the key is copied from the arguments. The parameters are non-nullable,
			' so each of them is stored as a value, 0 or a date, never as null. To store nulls,
			' build an instance and use the HasValue setters.
			Dim item As New Mod3DRE()
			  
			item.Fk_EscolaAgrupamento = varFk_EscolaAgrupamento
			
			item.AnoLetivo = varAnoLetivo
			
			item.Mes = varMes
			
			item.NumeroTaxas = varNumeroTaxas
			
			item.TotalTaxas = varTotalTaxas
			
			item.CustoMedioRefeicao = varCustoMedioRefeicao
			
			item.DiasFuncionamentoRefeitorio = varDiasFuncionamentoRefeitorio
			
			item.ReceitaRefeitorio = varReceitaRefeitorio
			
			item.DiasFuncionamentoBufete = varDiasFuncionamentoBufete
			
			item.CustoMedioBufete = varCustoMedioBufete
			
			item.ReceitaBufete = varReceitaBufete
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
	        ' Save is given the name of the user in the current web request when one exists,
	        ' otherwise the name from the thread's current principal.
	        If System.Web.HttpContext.Current IsNot Nothing
	        	item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	        Else
	       	 	item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	        End If
		End Sub
		
        #End Region

        #Region "Shared Update"
		
		''' <summary>
		''' Updates a record
		''' </summary>
		Public Shared Sub Update( varPk_Mod3DRE As Integer,  varFk_EscolaAgrupamento As Integer,  varAnoLetivo As Integer,  varMes As Integer,  varNumeroTaxas As Integer,  varTotalTaxas As Double,  varCustoMedioRefeicao As Double,  varDiasFuncionamentoRefeitorio As Integer,  varReceitaRefeitorio As Double,  varDiasFuncionamentoBufete As Integer,  varCustoMedioBufete As Double,  varReceitaBufete As Double,  varCreatedOn As DateTime,  varCreatedBy As String,  varModifiedOn As DateTime,  varModifiedBy As String)
			' Builds a fresh instance from the arguments without loading the row first. Every
			' column, including CreatedOn and CreatedBy, is overwritten with the supplied values,
			' and none can be set to null this way.
			Dim item As New Mod3DRE()
			
			' Selects which existing row is updated. A key with no matching row is not checked
			' here.
			item.Pk_Mod3DRE = varPk_Mod3DRE
				
			item.Fk_EscolaAgrupamento = varFk_EscolaAgrupamento
				
			item.AnoLetivo = varAnoLetivo
				
			item.Mes = varMes
				
			item.NumeroTaxas = varNumeroTaxas
				
			item.TotalTaxas = varTotalTaxas
				
			item.CustoMedioRefeicao = varCustoMedioRefeicao
				
			item.DiasFuncionamentoRefeitorio = varDiasFuncionamentoRefeitorio
				
			item.ReceitaRefeitorio = varReceitaRefeitorio
				
			item.DiasFuncionamentoBufete = varDiasFuncionamentoBufete
				
			item.CustoMedioBufete = varCustoMedioBufete
				
			item.ReceitaBufete = varReceitaBufete
				
			item.CreatedOn = varCreatedOn
				
			item.CreatedBy = varCreatedBy
				
			item.ModifiedOn = varModifiedOn
				
			item.ModifiedBy = varModifiedBy
	  
			' The constructor marked the item new. Clearing IsNew is what makes Save update the
			' row named by Pk_Mod3DRE; without it, Save would take the insert path and add a row
			' instead.
			item.IsNew = false
			
	        ' Same choice of user name as in Insert: the web request user if present, otherwise
	        ' the thread principal.
	        If System.Web.HttpContext.Current IsNot Nothing
	        	item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	        Else
	       	 	item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	        End If
		End Sub
		
        #End Region
	
		
	End Class
End Namespace

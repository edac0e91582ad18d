' Maps one row of the P_ProfessorSintesesAvaliacao table, in the dbo schema, onto a SubSonic
' ActiveRecord object with one property per column. GetTableSchema builds the column layout once,
' stores it in BaseSchema and registers it with the SubSonicProviderEnsinoBasico provider. Every
' constructor, the Schema property and the typed column accessors go through that step, so it runs
' before any row is read or written. Instance properties read and write values by the names held
' in the Columns structure, and they turn database nulls into 0, False or 1 January 1900 on read.
' The shared Insert and Update methods build a fresh instance from flat arguments and save it
' under the current web or thread user name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel

Namespace LorroTix.DALENSINOBASICO
    '''<summary>
    ''' ActiveRecord class which wraps the P_ProfessorSintesesAvaliacao table.
    '''</summary>
<Serializable()> _
Public Class ProfessorSintesesAvaliacao
        Inherits ActiveRecord(Of ProfessorSintesesAvaliacao)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds an unsaved row. The schema is ensured first so that SetDefaults and MarkNew have
        ''' columns to work on. The row is then flagged new, so a later Save inserts it.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub
		
        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls SetDefaults. When
        ''' useDatabaseDefaults is False, no defaults are applied at all. When it is True,
        ''' ForceDefaults is used instead.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Called by the parameterless, key and column-value constructors. The useDatabaseDefaults
        ''' constructor bypasses it.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row through LoadByKey once the schema and defaults are in place. The
        ''' key is matched against PK_ProfessorSinteseAvaliacao, the only column marked
        ''' IsPrimaryKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads through LoadByParam with a column name and value, for example Columns.Periodo and
        ''' 2. The name should be one of the strings in the Columns structure so that it matches a
        ''' ColumnName in the schema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName,columnValue)
        End Sub

        ''' <summary>
        ''' Only ensures that the shared schema exists. It is Shared so that the Schema getter can
        ''' call it without an instance.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"
	    ''' <summary>
	    ''' Lazy accessor used by CreateQuery and by every typed column property. If BaseSchema has
	    ''' not been set yet, the schema is built on first use and then returned.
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
            ' The guard means the table definition and its provider registration happen once.
            ' Later calls, including one from every new instance, return without rebuilding.
            If Not IsSchemaInitialized Then            
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("P_ProfessorSintesesAvaliacao", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                ' The column collection starts empty and is filled in the order below. That order
                ' fixes the indexes 0 to 15 read by the typed column properties, so inserting or
                ' reordering a column here shifts every later index.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns
                
                Dim colvarPkProfessorSinteseAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Primary key at index 0. AutoIncrement True means the database supplies the
                ' value, which is why Insert never sets it.
                colvarPkProfessorSinteseAvaliacao.ColumnName = "PK_ProfessorSinteseAvaliacao"
                colvarPkProfessorSinteseAvaliacao.DataType = DbType.Int32
                colvarPkProfessorSinteseAvaliacao.MaxLength = 0
                colvarPkProfessorSinteseAvaliacao.AutoIncrement = True
                colvarPkProfessorSinteseAvaliacao.IsNullable = False
                colvarPkProfessorSinteseAvaliacao.IsPrimaryKey = True
                colvarPkProfessorSinteseAvaliacao.IsForeignKey = False
                colvarPkProfessorSinteseAvaliacao.IsReadOnly = False
                
                schema.Columns.Add(colvarPkProfessorSinteseAvaliacao)
                
                ' Index 1. This column and the other FK_ columns are nullable Int32 with
                ' IsForeignKey False, so the schema records no relation to other tables for any of
                ' them.
                Dim colvarFkProfessorSintesePreEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkProfessorSintesePreEscolar.ColumnName = "FK_ProfessorSintesePreEscolar"
                colvarFkProfessorSintesePreEscolar.DataType = DbType.Int32
                colvarFkProfessorSintesePreEscolar.MaxLength = 0
                colvarFkProfessorSintesePreEscolar.AutoIncrement = False
                colvarFkProfessorSintesePreEscolar.IsNullable = True
                colvarFkProfessorSintesePreEscolar.IsPrimaryKey = False
                colvarFkProfessorSintesePreEscolar.IsForeignKey = False
                colvarFkProfessorSintesePreEscolar.IsReadOnly = False
                
                schema.Columns.Add(colvarFkProfessorSintesePreEscolar)
                
                Dim colvarFkParametroCurriculoDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkParametroCurriculoDisciplina.ColumnName = "FK_ParametroCurriculoDisciplina"
                colvarFkParametroCurriculoDisciplina.DataType = DbType.Int32
                colvarFkParametroCurriculoDisciplina.MaxLength = 0
                colvarFkParametroCurriculoDisciplina.AutoIncrement = False
                colvarFkParametroCurriculoDisciplina.IsNullable = True
                colvarFkParametroCurriculoDisciplina.IsPrimaryKey = False
                colvarFkParametroCurriculoDisciplina.IsForeignKey = False
                colvarFkParametroCurriculoDisciplina.IsReadOnly = False
                
                schema.Columns.Add(colvarFkParametroCurriculoDisciplina)
                
                Dim colvarFkAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkAvaliacao.ColumnName = "FK_Avaliacao"
                colvarFkAvaliacao.DataType = DbType.Int32
                colvarFkAvaliacao.MaxLength = 0
                colvarFkAvaliacao.AutoIncrement = False
                colvarFkAvaliacao.IsNullable = True
                colvarFkAvaliacao.IsPrimaryKey = False
                colvarFkAvaliacao.IsForeignKey = False
                colvarFkAvaliacao.IsReadOnly = False
                
                schema.Columns.Add(colvarFkAvaliacao)
                
                Dim colvarFkAlinea As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkAlinea.ColumnName = "FK_Alinea"
                colvarFkAlinea.DataType = DbType.Int32
                colvarFkAlinea.MaxLength = 0
                colvarFkAlinea.AutoIncrement = False
                colvarFkAlinea.IsNullable = True
                colvarFkAlinea.IsPrimaryKey = False
                colvarFkAlinea.IsForeignKey = False
                colvarFkAlinea.IsReadOnly = False
                
                schema.Columns.Add(colvarFkAlinea)
                
                ' Indexes 5 to 8 hold the audit columns: two nullable DateTime values and two
                ' AnsiString names capped at 50 characters. The DateTime getters below substitute
                ' 1 January 1900 when these are null.
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                
                schema.Columns.Add(colvarCreatedOn)
                
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                ' DbType.AnsiString denotes non-Unicode character data. MaxLength is the character
                ' limit recorded for the text columns, while the numeric, date and Boolean columns
                ' use 0.
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                
                schema.Columns.Add(colvarCreatedBy)
                
                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                
                schema.Columns.Add(colvarModifiedOn)
                
                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                
                schema.Columns.Add(colvarModifiedBy)
                
                ' Index 9. It is added after the audit columns, so its typed accessor reads
                ' Columns(9) rather than sitting next to the other FK_ columns.
                Dim colvarFkLinhaMatriculaNota As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkLinhaMatriculaNota.ColumnName = "FK_LinhaMatriculaNota"
                colvarFkLinhaMatriculaNota.DataType = DbType.Int32
                colvarFkLinhaMatriculaNota.MaxLength = 0
                colvarFkLinhaMatriculaNota.AutoIncrement = False
                colvarFkLinhaMatriculaNota.IsNullable = True
                colvarFkLinhaMatriculaNota.IsPrimaryKey = False
                colvarFkLinhaMatriculaNota.IsForeignKey = False
                colvarFkLinhaMatriculaNota.IsReadOnly = False
                
                schema.Columns.Add(colvarFkLinhaMatriculaNota)
                
                ' Index 10, nullable Int32. Its property returns 0 for null, so a stored null and
                ' a stored 0 read the same unless PeriodoHasValue is checked.
                Dim colvarPeriodo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPeriodo.ColumnName = "Periodo"
                colvarPeriodo.DataType = DbType.Int32
                colvarPeriodo.MaxLength = 0
                colvarPeriodo.AutoIncrement = False
                colvarPeriodo.IsNullable = True
                colvarPeriodo.IsPrimaryKey = False
                colvarPeriodo.IsForeignKey = False
                colvarPeriodo.IsReadOnly = False
                
                schema.Columns.Add(colvarPeriodo)
                
                ' Index 11, text up to 50 characters; NotaDescricao follows at index 12 and allows
                ' 250. Both are plain String properties, so a null column reads back as Nothing
                ' rather than a substitute value.
                Dim colvarNota As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNota.ColumnName = "Nota"
                colvarNota.DataType = DbType.AnsiString
                colvarNota.MaxLength = 50
                colvarNota.AutoIncrement = False
                colvarNota.IsNullable = True
                colvarNota.IsPrimaryKey = False
                colvarNota.IsForeignKey = False
                colvarNota.IsReadOnly = False
                
                schema.Columns.Add(colvarNota)
                
                Dim colvarNotaDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNotaDescricao.ColumnName = "NotaDescricao"
                colvarNotaDescricao.DataType = DbType.AnsiString
                colvarNotaDescricao.MaxLength = 250
                colvarNotaDescricao.AutoIncrement = False
                colvarNotaDescricao.IsNullable = True
                colvarNotaDescricao.IsPrimaryKey = False
                colvarNotaDescricao.IsForeignKey = False
                colvarNotaDescricao.IsReadOnly = False
                
                schema.Columns.Add(colvarNotaDescricao)
                
                ' Index 13, the only Boolean column. A null here reads as False through
                ' NotaPositiva.
                Dim colvarNotaPositiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNotaPositiva.ColumnName = "NotaPositiva"
                colvarNotaPositiva.DataType = DbType.Boolean
                colvarNotaPositiva.MaxLength = 0
                colvarNotaPositiva.AutoIncrement = False
                colvarNotaPositiva.IsNullable = True
                colvarNotaPositiva.IsPrimaryKey = False
                colvarNotaPositiva.IsForeignKey = False
                colvarNotaPositiva.IsReadOnly = False
                
                schema.Columns.Add(colvarNotaPositiva)
                
                Dim colvarAppItem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAppItem.ColumnName = "AppItem"
                colvarAppItem.DataType = DbType.Int32
                colvarAppItem.MaxLength = 0
                colvarAppItem.AutoIncrement = False
                colvarAppItem.IsNullable = True
                colvarAppItem.IsPrimaryKey = False
                colvarAppItem.IsForeignKey = False
                colvarAppItem.IsReadOnly = False
                
                schema.Columns.Add(colvarAppItem)
                
                ' Index 15 and the last column, the longest text at 2000 characters. It has a
                ' property but is not a parameter of Insert or Update.
                Dim colvarSintese As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarSintese.ColumnName = "Sintese"
                colvarSintese.DataType = DbType.AnsiString
                colvarSintese.MaxLength = 2000
                colvarSintese.AutoIncrement = False
                colvarSintese.IsNullable = True
                colvarSintese.IsPrimaryKey = False
                colvarSintese.IsForeignKey = False
                colvarSintese.IsReadOnly = False
                
                schema.Columns.Add(colvarSintese)
                
                ' BaseSchema is set first, so Schema can return it as soon as this block ends. The
                ' same object is then registered with the provider under the table name, so
                ' queries can look it up by that name.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_ProfessorSintesesAvaliacao",schema)
            End If
        End Sub

        ''' <summary>
        ''' Starts a SubSonic Query over this table. Reading Schema builds the schema if needed, so
        ''' a query can be created without any instance.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"
          
        <XmlAttribute("Pk_ProfessorSinteseAvaliacao")> _
        Public Property Pk_ProfessorSinteseAvaliacao() As Integer
            Get
                ' Read as a plain Integer because the key column is non-nullable. Unlike the other
                ' numeric columns, it has no HasValue companion.
                Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorSinteseAvaliacao)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_ProfessorSinteseAvaliacao, value)
            End Set
        End Property
          
        <XmlAttribute("Fk_ProfessorSintesePreEscolar")> _
        Public Property Fk_ProfessorSintesePreEscolar() As Integer
            Get
                ' The column is read as Integer? so a database null does not break the conversion,
                ' and null is then mapped to 0. Example: a row with FK_ProfessorSintesePreEscolar
                ' null returns 0, and one holding 17 returns 17.
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ProfessorSintesePreEscolar)
                If Not temp.HasValue Then
                    Return 0
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' The setter takes a non-nullable Integer, so it always stores a number. Storing
                ' null in this column is only possible through
                ' Fk_ProfessorSintesePreEscolarHasValue.
                SetColumnValue(Columns.Fk_ProfessorSintesePreEscolar, value)
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this helper out of XML serialization; only the value property is written
        ''' as an attribute.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_ProfessorSintesePreEscolarHasValue() As Boolean
			Get
				' True whenever the column holds a value, including 0. This separates a stored 0
				' from a null, which the value property also reports as 0.
				Return GetColumnValue(Of Integer?)(Columns.Fk_ProfessorSintesePreEscolar).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Setting False clears the column to null. Setting True writes 0 only when the
				' column is currently null and otherwise leaves the existing value alone. Example:
				' with 5 stored, True keeps 5; with null stored, True stores 0.
				Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ProfessorSintesePreEscolar)
				If Not value Then
					SetColumnValue(Columns.Fk_ProfessorSintesePreEscolar, Nothing)
				ElseIf value And Not temp.HasValue Then
					SetColumnValue(Columns.Fk_ProfessorSintesePreEscolar, 0)
				End If
			End Set
		End Property
          
        <XmlAttribute("Fk_ParametroCurriculoDisciplina")> _
        Public Property Fk_ParametroCurriculoDisciplina() As Integer
            Get
                ' Same null-to-0 mapping as Fk_ProfessorSintesePreEscolar, with the same paired
                ' HasValue property below.
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ParametroCurriculoDisciplina)
                If Not temp.HasValue Then
                    Return 0
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_ParametroCurriculoDisciplina, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property Fk_ParametroCurriculoDisciplinaHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_ParametroCurriculoDisciplina).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ParametroCurriculoDisciplina)
				If Not value Then
					SetColumnValue(Columns.Fk_ParametroCurriculoDisciplina, Nothing)
				ElseIf value And Not temp.HasValue Then
					SetColumnValue(Columns.Fk_ParametroCurriculoDisciplina, 0)
				End If
			End Set
		End Property
          
        <XmlAttribute("Fk_Avaliacao")> _
        Public Property Fk_Avaliacao() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Avaliacao)
                If Not temp.HasValue Then
                    Return 0
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Avaliacao, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property Fk_AvaliacaoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_Avaliacao).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Avaliacao)
				If Not value Then
					SetColumnValue(Columns.Fk_Avaliacao, Nothing)
				ElseIf value And Not temp.HasValue Then
					SetColumnValue(Columns.Fk_Avaliacao, 0)
				End If
			End Set
		End Property
          
        <XmlAttribute("Fk_Alinea")> _
        Public Property Fk_Alinea() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Alinea)
                If Not temp.HasValue Then
                    Return 0
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Alinea, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property Fk_AlineaHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_Alinea).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Alinea)
				If Not value Then
					SetColumnValue(Columns.Fk_Alinea, Nothing)
				ElseIf value And Not temp.HasValue Then
					SetColumnValue(Columns.Fk_Alinea, 0)
				End If
			End Set
		End Property
          
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' The column is read as DateTime? so a null does not break the conversion, and
                ' null becomes 1 January 1900. CreatedOnHasValue writes that same date when set to
                ' True, so only the HasValue property tells the two states apart.
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not temp.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not temp.HasValue Then
					' Placeholder written when the flag is set on a null column. CreatedOn reads
					' the same date before and after, but the column is no longer null.
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
          
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Strings pass straight through: null stays Nothing, and the 50-character limit
                ' from the schema is not checked here.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property
          
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not temp.HasValue Then
                    ' Same 1 January 1900 substitute for null as CreatedOn, so an unset ModifiedOn
                    ' looks like that date unless ModifiedOnHasValue is checked.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not temp.HasValue Then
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
          
        <XmlAttribute("Fk_LinhaMatriculaNota")> _
        Public Property Fk_LinhaMatriculaNota() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_LinhaMatriculaNota)
                If Not temp.HasValue Then
                    Return 0
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_LinhaMatriculaNota, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property Fk_LinhaMatriculaNotaHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_LinhaMatriculaNota).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_LinhaMatriculaNota)
				If Not value Then
					SetColumnValue(Columns.Fk_LinhaMatriculaNota, Nothing)
				ElseIf value And Not temp.HasValue Then
					SetColumnValue(Columns.Fk_LinhaMatriculaNota, 0)
				End If
			End Set
		End Property
          
        <XmlAttribute("Periodo")> _
        Public Property Periodo() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Periodo)
                If Not temp.HasValue Then
                    Return 0
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Periodo, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property PeriodoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.Periodo).HasValue
			End Get
			Set(ByVal value As Boolean)
				' As with the other nullable integers, False stores null and True stores 0 only if
				' the column was null. Example: Periodo holding 3 keeps 3 when set to True.
				Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Periodo)
				If Not value Then
					SetColumnValue(Columns.Periodo, Nothing)
				ElseIf value And Not temp.HasValue Then
					SetColumnValue(Columns.Periodo, 0)
				End If
			End Set
		End Property
          
        <XmlAttribute("Nota")> _
        Public Property Nota() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nota)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nota, value)
            End Set
        End Property
          
        <XmlAttribute("NotaDescricao")> _
        Public Property NotaDescricao() As String
            Get
                Return GetColumnValue(Of String)(Columns.NotaDescricao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NotaDescricao, value)
            End Set
        End Property
          
        <XmlAttribute("NotaPositiva")> _
        Public Property NotaPositiva() As Boolean
            Get
                ' Read as Boolean?, with null mapped to False. NotaPositiva alone cannot tell a
                ' stored False from a null; NotaPositivaHasValue can.
                Dim temp As Boolean? = GetColumnValue(Of Boolean?)(Columns.NotaPositiva)
                If Not temp.HasValue Then
                    Return False
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.NotaPositiva, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property NotaPositivaHasValue() As Boolean
			Get
				Return GetColumnValue(Of Boolean?)(Columns.NotaPositiva).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim temp As Boolean? = GetColumnValue(Of Boolean?)(Columns.NotaPositiva)
				If Not value Then
					SetColumnValue(Columns.NotaPositiva, Nothing)
				ElseIf value And Not temp.HasValue Then
					' Setting the flag on a null column stores False, which matches what the
					' getter already reported for null.
					SetColumnValue(Columns.NotaPositiva, False)
				End If
			End Set
		End Property
          
        <XmlAttribute("AppItem")> _
        Public Property AppItem() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.AppItem)
                If Not temp.HasValue Then
                    Return 0
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AppItem, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property AppItemHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.AppItem).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Same rule as the other nullable integers: False writes null, and True writes 0
				' only over a null.
				Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.AppItem)
				If Not value Then
					SetColumnValue(Columns.AppItem, Nothing)
				ElseIf value And Not temp.HasValue Then
					SetColumnValue(Columns.AppItem, 0)
				End If
			End Set
		End Property
          
        <XmlAttribute("Sintese")> _
        Public Property Sintese() As String
            Get
                ' Plain String pass-through for the 2000-character column; null reads as Nothing.
                Return GetColumnValue(Of String)(Columns.Sintese)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Sintese, value)
            End Set
        End Property
        
#End Region

#Region "Methods"

#Region "ObjectDataSource support"

        ''' <summary>
        ''' Insert entry point for ObjectDataSource. It builds a new row from flat arguments, one
        ''' per column except the auto-increment key and Sintese, and saves it. Each numeric or
        ''' Boolean argument goes through a non-nullable setter, so 0 or False is stored as that
        ''' value and never as null.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_ProfessorSintesePreEscolar As Integer, ByVal varFk_ParametroCurriculoDisciplina As Integer, ByVal varFk_Avaliacao As Integer, ByVal varFk_Alinea As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_LinhaMatriculaNota As Integer, ByVal varPeriodo As Integer, ByVal varNota As String, ByVal varNotaDescricao As String, ByVal varNotaPositiva As Boolean, ByVal varAppItem As Integer)
            ' The parameterless constructor applies defaults and marks the row new, so the Save
            ' below inserts it.
            Dim item As ProfessorSintesesAvaliacao = New ProfessorSintesesAvaliacao()
            
            item.Fk_ProfessorSintesePreEscolar = varFk_ProfessorSintesePreEscolar
            
            item.Fk_ParametroCurriculoDisciplina = varFk_ParametroCurriculoDisciplina
            
            item.Fk_Avaliacao = varFk_Avaliacao
            
            item.Fk_Alinea = varFk_Alinea
            
            ' The audit dates and names come from the caller rather than being generated here. A
            ' DateTime argument cannot be Nothing, so these columns are always filled.
            item.CreatedOn = varCreatedOn
            
            item.CreatedBy = varCreatedBy
            
            item.ModifiedOn = varModifiedOn
            
            item.ModifiedBy = varModifiedBy
            
            item.Fk_LinhaMatriculaNota = varFk_LinhaMatriculaNota
            
            item.Periodo = varPeriodo
            
            item.Nota = varNota
            
            item.NotaDescricao = varNotaDescricao
            
            item.NotaPositiva = varNotaPositiva
            
            item.AppItem = varAppItem
            
        
            ' Save receives a user name: the request user's name inside a web request, and the
            ' thread principal's name otherwise. Both paths dereference the user object and its
            ' Identity, so the one taken must be set.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        
        ''' <summary>
        ''' Update entry point for ObjectDataSource. It writes the given values over the row whose
        ''' key is varPk_ProfessorSinteseAvaliacao without loading that row first. Sintese is not
        ''' among the arguments.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_ProfessorSinteseAvaliacao As Integer, ByVal varFk_ProfessorSintesePreEscolar As Integer, ByVal varFk_ParametroCurriculoDisciplina As Integer, ByVal varFk_Avaliacao As Integer, ByVal varFk_Alinea As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_LinhaMatriculaNota As Integer, ByVal varPeriodo As Integer, ByVal varNota As String, ByVal varNotaDescricao As String, ByVal varNotaPositiva As Boolean, ByVal varAppItem As Integer)
            ' Built through the parameterless constructor, which marks it new; IsNew is reset
            ' below before saving.
            Dim item As ProfessorSintesesAvaliacao = New ProfessorSintesesAvaliacao()
            
                ' The key chosen here is the row the save targets.
                item.Pk_ProfessorSinteseAvaliacao = varPk_ProfessorSinteseAvaliacao
            
                item.Fk_ProfessorSintesePreEscolar = varFk_ProfessorSintesePreEscolar
            
                item.Fk_ParametroCurriculoDisciplina = varFk_ParametroCurriculoDisciplina
            
                item.Fk_Avaliacao = varFk_Avaliacao
            
                item.Fk_Alinea = varFk_Alinea
            
                item.CreatedOn = varCreatedOn
            
                item.CreatedBy = varCreatedBy
            
                item.ModifiedOn = varModifiedOn
            
                item.ModifiedBy = varModifiedBy
            
                item.Fk_LinhaMatriculaNota = varFk_LinhaMatriculaNota
            
                item.Periodo = varPeriodo
            
                item.Nota = varNota
            
                item.NotaDescricao = varNotaDescricao
            
                item.NotaPositiva = varNotaPositiva
            
                item.AppItem = varAppItem
            
            ' Must follow the constructor's MarkNew. Without it, Save would treat the object as
            ' new and insert a row instead of updating the existing key.
            item.IsNew = False
        
            ' Same choice of user name as in Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        
#End Region
    
#End Region
	
#Region "Typed Columns"
    
        Public Shared ReadOnly Property Pk_ProfessorSinteseAvaliacaoColumn() As TableSchema.TableColumn
            Get
                ' Every typed column property reads the shared schema by position, so each index
                ' must match the order of the Add calls in GetTableSchema. Index 0 is the primary
                ' key.
                Return Schema.Columns(0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_ProfessorSintesePreEscolarColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_ParametroCurriculoDisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_AvaliacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_AlineaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_LinhaMatriculaNotaColumn() As TableSchema.TableColumn
            Get
                ' Index 9 is FK_LinhaMatriculaNota, which sits after the four audit columns rather
                ' than beside the other FK_ columns.
                Return Schema.Columns(9)
            End Get
        End Property
        
        Public Shared ReadOnly Property PeriodoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
        
        Public Shared ReadOnly Property NotaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        
        Public Shared ReadOnly Property NotaDescricaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
        
        Public Shared ReadOnly Property NotaPositivaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
        
        Public Shared ReadOnly Property AppItemColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property
        
        Public Shared ReadOnly Property SinteseColumn() As TableSchema.TableColumn
            Get
                ' The last index, 15. The schema holds 16 columns, so any higher position would be
                ' out of range.
                Return Schema.Columns(15)
            End Get
        End Property
        
#End Region
	
#Region "Columns Struct"
	''' <summary>
	''' Column-name strings that the properties pass to GetColumnValue and SetColumnValue, also
	''' usable with the column-value constructor. Each must match a ColumnName set in
	''' GetTableSchema, including the uppercase PK_ and FK_ prefixes that the member names do not
	''' copy.
	''' </summary>
	Public Structure Columns		
		 ''' <summary>
		 ''' A Visual Basic Structure must declare at least one instance member, and every other
		 ''' member here is Shared. This field lets the structure compile; no shown code reads it.
		 ''' </summary>
		 Dim x As Integer
		 Public Shared Pk_ProfessorSinteseAvaliacao As String= "PK_ProfessorSinteseAvaliacao"
		 Public Shared Fk_ProfessorSintesePreEscolar As String= "FK_ProfessorSintesePreEscolar"
		 Public Shared Fk_ParametroCurriculoDisciplina As String= "FK_ParametroCurriculoDisciplina"
		 Public Shared Fk_Avaliacao As String= "FK_Avaliacao"
		 Public Shared Fk_Alinea As String= "FK_Alinea"
		 Public Shared CreatedOn As String= "CreatedOn"
		 Public Shared CreatedBy As String= "CreatedBy"
		 Public Shared ModifiedOn As String= "ModifiedOn"
		 Public Shared ModifiedBy As String= "ModifiedBy"
		 Public Shared Fk_LinhaMatriculaNota As String= "FK_LinhaMatriculaNota"
		 Public Shared Periodo As String= "Periodo"
		 Public Shared Nota As String= "Nota"
		 Public Shared NotaDescricao As String= "NotaDescricao"
		 Public Shared NotaPositiva As String= "NotaPositiva"
		 Public Shared AppItem As String= "AppItem"
		 Public Shared Sintese As String= "Sintese"
	End Structure
#End Region
	
End Class
End Namespace

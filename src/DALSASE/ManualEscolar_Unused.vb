' Maps rows of the dbo.ME_ManualEscolar_Unused table to a SubSonic active record, and supplies a
' list type that can trim its loaded items in memory. The record builds a sixteen-column table
' schema once, registers it with the SubSonicProviderGallerex provider, and every constructor,
' query and column accessor goes through that shared schema. Typed properties read and write
' column values by the names held in the Columns structure, so those names, the schema column
' names and the column order must stay in step. Each nullable column pairs a value property, which
' returns a fixed default for null, with a HasValue property that reads or clears the null state.
' The shared Insert and Update methods fill a fresh record from their arguments and save it under
' the current user's name.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
	''' <summary>
	''' Strongly-typed collection for the ManualEscolar_Unused class.
	''' </summary>
    <Serializable()> _
	Public Class ManualEscolar_UnusedCollection
        Inherits ActiveList(Of ManualEscolar_Unused, ManualEscolar_UnusedCollection)
		''' <summary>
		''' Starts an empty list; Filter below works on whatever items and where conditions the
		''' ActiveList base holds when it is called.
		''' </summary>
		Public Sub New()
		End Sub
		
    
    	''' <summary>
    	''' Removes from this same list, in place, every item that fails any Equals condition in the
    	''' base's where list, then returns the list itself so calls can be chained. Conditions with
    	''' any other comparison are not checked here and never cause a removal.
    	''' </summary>
    	Public Function Filter() As ManualEscolar_UnusedCollection
            ' Walks backward so that removing item i does not shift the positions of items still
            ' to be visited; a forward loop would skip the item after each removal.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ManualEscolar_Unused = Me(i)
                For Each colvalue As Where In Me.wheres
                    Dim remove As Boolean = False
                    ' The property is found by the where's column name regardless of case, which
                    ' lets a database name such as PK_ManualEscolar or ISBN match the property
                    ' Pk_ManualEscolar or Isbn. The name has to match a public instance property
                    ' of the record.
                    Dim val As Reflection.PropertyInfo = item.GetType().GetProperty(colvalue.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    If val.CanRead Then
                        ' This is the property value, so null columns come back as the getter's
                        ' default. For example, a where of AnoEscolar = 0 keeps rows whose
                        ' AnoEscolar is null, because the getter turns null into 0.
                        Dim testVal As Object = val.GetValue(item, Nothing)
                        Select Case colvalue.Comparison
                            Case Comparison.Equals
                                ' Object.Equals on boxed values also compares types. A where value
                                ' of Long 5 therefore does not equal an Integer property holding
                                ' 5, and the item is removed.
                                If Not Object.Equals(testVal, colvalue.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    ' One failing condition is enough; Exit For leaves the where loop so the
                    ' removed item is not tested again.
                    If remove Then
                        Me.Remove(item)
                        Exit For
                    End If

                Next
            Next
            ' Returns the same instance, now trimmed, not a copy.
            Return Me
        End Function
    End Class

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the ME_ManualEscolar_Unused table.
    ''' </summary>
    <Serializable()> _
	Public Class ManualEscolar_Unused
        Inherits ActiveRecord(Of ManualEscolar_Unused)
		#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds a blank record. The schema is set up first so it exists before code defaults are
        ''' applied, and the record is then marked new so saving it inserts a row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Same as the parameterless constructor, except that defaults come from ForceDefaults
        ''' rather than SetDefaults and only when asked; with False, no defaults step runs at all.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

		
		''' <summary>
		''' Shared by the constructors that always apply code defaults.
		''' </summary>
		Private Sub InitSetDefaults()
		SetDefaults()
		End Sub
		
        ''' <summary>
        ''' Loads an existing row by primary key value after the schema and defaults are in place;
        ''' unlike the first two constructors, it does not mark the record new.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

		
        ''' <summary>
        ''' Loads a row where the named column equals the given value; the column name should be one
        ''' of the strings in the Columns structure.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

		
		''' <summary>
		''' Entry point for schema setup used by every constructor; it only delegates to
		''' GetTableSchema, which does nothing once the schema is initialized.
		''' </summary>
		Protected Shared Sub SetSQLProps()
		GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
	    ''' <summary>
	    ''' Builds the schema lazily on first access, so shared members such as CreateQuery and the
	    ''' column accessors work before any instance exists.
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
		''' Builds the table definition once per type; later calls see IsSchemaInitialized and
		''' return at once. The order of the Add calls sets each column's index, and the Column
		''' properties below read columns by that position.
		''' </summary>
		Private Shared Sub GetTableSchema() 
            If Not IsSchemaInitialized Then 
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("ME_ManualEscolar_Unused", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns
				
                Dim colvarPkManualEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPkManualEscolar.ColumnName = "PK_ManualEscolar"
				colvarPkManualEscolar.DataType = DbType.Int32
				colvarPkManualEscolar.MaxLength = 0
				' The database generates the key, so Insert never sets Pk_ManualEscolar, while
				' Update must supply it.
				colvarPkManualEscolar.AutoIncrement = True
				colvarPkManualEscolar.IsNullable = False
				colvarPkManualEscolar.IsPrimaryKey = True
				colvarPkManualEscolar.IsForeignKey = False
				colvarPkManualEscolar.IsReadOnly = False
				
                schema.Columns.Add(colvarPkManualEscolar)
				
                Dim colvarTitulo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTitulo.ColumnName = "Titulo"
				' AnsiString marks non-Unicode text; MaxLength gives the limit, 250 here.
				colvarTitulo.DataType = DbType.AnsiString
				colvarTitulo.MaxLength = 250
				colvarTitulo.AutoIncrement = False
				colvarTitulo.IsNullable = True
				colvarTitulo.IsPrimaryKey = False
				colvarTitulo.IsForeignKey = False
				colvarTitulo.IsReadOnly = False
				
                schema.Columns.Add(colvarTitulo)
				
                Dim colvarEditora As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarEditora.ColumnName = "Editora"
				colvarEditora.DataType = DbType.AnsiString
				colvarEditora.MaxLength = 250
				colvarEditora.AutoIncrement = False
				colvarEditora.IsNullable = True
				colvarEditora.IsPrimaryKey = False
				colvarEditora.IsForeignKey = False
				colvarEditora.IsReadOnly = False
				
                schema.Columns.Add(colvarEditora)
				
                Dim colvarIsbn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarIsbn.ColumnName = "ISBN"
				colvarIsbn.DataType = DbType.AnsiString
				colvarIsbn.MaxLength = 50
				colvarIsbn.AutoIncrement = False
				colvarIsbn.IsNullable = True
				colvarIsbn.IsPrimaryKey = False
				colvarIsbn.IsForeignKey = False
				colvarIsbn.IsReadOnly = False
				
                schema.Columns.Add(colvarIsbn)
				
                Dim colvarAutores As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAutores.ColumnName = "Autores"
				colvarAutores.DataType = DbType.AnsiString
				colvarAutores.MaxLength = 1000
				colvarAutores.AutoIncrement = False
				colvarAutores.IsNullable = True
				colvarAutores.IsPrimaryKey = False
				colvarAutores.IsForeignKey = False
				colvarAutores.IsReadOnly = False
				
                schema.Columns.Add(colvarAutores)
				
                Dim colvarCodigo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCodigo.ColumnName = "Codigo"
				colvarCodigo.DataType = DbType.AnsiString
				colvarCodigo.MaxLength = 200
				colvarCodigo.AutoIncrement = False
				colvarCodigo.IsNullable = True
				colvarCodigo.IsPrimaryKey = False
				colvarCodigo.IsForeignKey = False
				colvarCodigo.IsReadOnly = False
				
                schema.Columns.Add(colvarCodigo)
				
                Dim colvarPrecoReferencia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPrecoReferencia.ColumnName = "PrecoReferencia"
				' Stored as Double. A null here surfaces as 0 through PrecoReferencia, and only
				' PrecoReferenciaHasValue shows the difference.
				colvarPrecoReferencia.DataType = DbType.Double
				colvarPrecoReferencia.MaxLength = 0
				colvarPrecoReferencia.AutoIncrement = False
				colvarPrecoReferencia.IsNullable = True
				colvarPrecoReferencia.IsPrimaryKey = False
				colvarPrecoReferencia.IsForeignKey = False
				colvarPrecoReferencia.IsReadOnly = False
				
                schema.Columns.Add(colvarPrecoReferencia)
				
                Dim colvarDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDisciplina.ColumnName = "Disciplina"
				colvarDisciplina.DataType = DbType.AnsiString
				colvarDisciplina.MaxLength = 250
				colvarDisciplina.AutoIncrement = False
				colvarDisciplina.IsNullable = True
				colvarDisciplina.IsPrimaryKey = False
				colvarDisciplina.IsForeignKey = False
				colvarDisciplina.IsReadOnly = False
				
                schema.Columns.Add(colvarDisciplina)
				
                Dim colvarAnoEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAnoEscolar.ColumnName = "AnoEscolar"
				colvarAnoEscolar.DataType = DbType.Int32
				colvarAnoEscolar.MaxLength = 0
				colvarAnoEscolar.AutoIncrement = False
				colvarAnoEscolar.IsNullable = True
				colvarAnoEscolar.IsPrimaryKey = False
				colvarAnoEscolar.IsForeignKey = False
				colvarAnoEscolar.IsReadOnly = False
				
                schema.Columns.Add(colvarAnoEscolar)
				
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
				
                ' Marked as not a foreign key in the schema, and the class defines no
                ' related-record property for it; the ForeignKey region below is empty.
                Dim colvarFk_EscolaAgrupamento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_EscolaAgrupamento.ColumnName = "FK_EscolaAgrupamento"
				colvarFk_EscolaAgrupamento.DataType = DbType.Int32
				colvarFk_EscolaAgrupamento.MaxLength = 0
				colvarFk_EscolaAgrupamento.AutoIncrement = False
				colvarFk_EscolaAgrupamento.IsNullable = True
				colvarFk_EscolaAgrupamento.IsPrimaryKey = False
				colvarFk_EscolaAgrupamento.IsForeignKey = False
				colvarFk_EscolaAgrupamento.IsReadOnly = False
				
                schema.Columns.Add(colvarFk_EscolaAgrupamento)
				
                Dim colvarUnidadesIniciais As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarUnidadesIniciais.ColumnName = "UnidadesIniciais"
				colvarUnidadesIniciais.DataType = DbType.Int32
				colvarUnidadesIniciais.MaxLength = 0
				colvarUnidadesIniciais.AutoIncrement = False
				colvarUnidadesIniciais.IsNullable = True
				colvarUnidadesIniciais.IsPrimaryKey = False
				colvarUnidadesIniciais.IsForeignKey = False
				colvarUnidadesIniciais.IsReadOnly = False
				
                schema.Columns.Add(colvarUnidadesIniciais)
				
                Dim colvarAtivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAtivo.ColumnName = "Ativo"
				' A Boolean column that also accepts null; see the Ativo and AtivoHasValue pair.
				colvarAtivo.DataType = DbType.Boolean
				colvarAtivo.MaxLength = 0
				colvarAtivo.AutoIncrement = False
				colvarAtivo.IsNullable = True
				colvarAtivo.IsPrimaryKey = False
				colvarAtivo.IsForeignKey = False
				colvarAtivo.IsReadOnly = False
				
                schema.Columns.Add(colvarAtivo)
				
                ' BaseSchema is assigned before registration, so from now on Schema returns this
                ' object without rebuilding.
                BaseSchema = schema
                'add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("ME_ManualEscolar_Unused", schema)
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a new query over this table on each call, building the schema through Schema if
        ''' needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region
		
	#Region "Props"
		  
		''' <summary>
		''' Each column property serializes as an XML attribute and reads or writes the record's
		''' value under the matching key from the Columns structure.
		''' </summary>
		<XmlAttribute("Pk_ManualEscolar")> _ 
		Public Property Pk_ManualEscolar As Integer
			Get
				' A non-null integer column, so the value is read directly with no null default.
				Return GetColumnValue(Of Integer)(Columns.Pk_ManualEscolar)
			End Get
			Set
				SetColumnValue(Columns.Pk_ManualEscolar, Value)
			End Set
		End Property
		  
		<XmlAttribute("Titulo")> _ 
		Public Property Titulo As String
			Get
				Return GetColumnValue(Of String)(Columns.Titulo)
			End Get
			Set
				SetColumnValue(Columns.Titulo, Value)
			End Set
		End Property
		  
		<XmlAttribute("Editora")> _ 
		Public Property Editora As String
			Get
				Return GetColumnValue(Of String)(Columns.Editora)
			End Get
			Set
				SetColumnValue(Columns.Editora, Value)
			End Set
		End Property
		  
		<XmlAttribute("Isbn")> _ 
		Public Property Isbn As String
			Get
				Return GetColumnValue(Of String)(Columns.Isbn)
			End Get
			Set
				SetColumnValue(Columns.Isbn, Value)
			End Set
		End Property
		  
		<XmlAttribute("Autores")> _ 
		Public Property Autores As String
			Get
				Return GetColumnValue(Of String)(Columns.Autores)
			End Get
			Set
				SetColumnValue(Columns.Autores, Value)
			End Set
		End Property
		  
		<XmlAttribute("Codigo")> _ 
		Public Property Codigo As String
			Get
				Return GetColumnValue(Of String)(Columns.Codigo)
			End Get
			Set
				SetColumnValue(Columns.Codigo, Value)
			End Set
		End Property
		  
		<XmlAttribute("PrecoReferencia")> _ 
		Public Property PrecoReferencia As Double
			Get
					' Read as nullable first so that a database null maps to the 0 default here.
					Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.PrecoReferencia)
					Return If(temp Is Nothing, 0, temp)
			End Get
			Set
				' Writing always stores a non-null number; set PrecoReferenciaHasValue to False to
				' put the column back to null.
				SetColumnValue(Columns.PrecoReferencia, Value)
			End Set
		End Property
		
		''' <summary>
		''' Excluded from XML, so a serialized record shows a null price as 0.
		''' </summary>
		<XmlIgnore()> _ 
		Public Property PrecoReferenciaHasValue() As Boolean
		Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.PrecoReferencia) IsNot Nothing Then
					Return True
				Else 
					Return False
				End If
		End Get
		Set
				' Setting False clears the column to null; setting True fills in 0 only when the
				' column is null and keeps any existing value. Example: null then True gives 0;
				' 12.5 then True stays 12.5; either then False gives null.
				Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.PrecoReferencia)
				If Value = False Then
					SetColumnValue(Columns.PrecoReferencia, Nothing)
                ElseIf Value AndAlso temp Is Nothing Then
                    SetColumnValue(Columns.PrecoReferencia, 0)
				End If
		End Set
		End Property
		  
		<XmlAttribute("Disciplina")> _ 
		Public Property Disciplina As String
			Get
				Return GetColumnValue(Of String)(Columns.Disciplina)
			End Get
			Set
				SetColumnValue(Columns.Disciplina, Value)
			End Set
		End Property
		  
		<XmlAttribute("AnoEscolar")> _ 
		Public Property AnoEscolar As Integer
			Get
					Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEscolar)
					' A null school year reads as 0, the same as a stored 0.
					Return If(temp Is Nothing, 0, temp)
			End Get
			Set
				SetColumnValue(Columns.AnoEscolar, Value)
			End Set
		End Property
		
		''' <summary>
		''' Same pattern as PrecoReferenciaHasValue, with 0 as the fill value.
		''' </summary>
		<XmlIgnore()> _ 
		Public Property AnoEscolarHasValue() As Boolean
		Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEscolar) IsNot Nothing Then
					Return True
				Else 
					Return False
				End If
		End Get
		Set
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEscolar)
				If Value = False Then
					SetColumnValue(Columns.AnoEscolar, Nothing)
                ElseIf Value AndAlso temp Is Nothing Then
                    SetColumnValue(Columns.AnoEscolar, 0)
				End If
		End Set
		End Property
		  
		<XmlAttribute("CreatedOn")> _ 
		Public Property CreatedOn As Date
			Get
					Dim temp As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
					' A null creation date reads as the fixed date built on this line, so code
					' comparing dates should check CreatedOnHasValue first.
					Return If(temp Is Nothing, New Date(1900, 1, 1), temp)
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, Value)
			End Set
		End Property
		
		<XmlIgnore()> _ 
		Public Property CreatedOnHasValue() As Boolean
		Get
				If GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn) IsNot Nothing Then
					Return True
				Else 
					Return False
				End If
		End Get
		Set
				Dim temp As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
				If Value = False Then
					SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf Value AndAlso temp Is Nothing Then
                    ' Writing True on a null date stores the same fixed date the getter returns,
                    ' so the getter's output stays the same while the column stops being null.
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
				End If
		End Set
		End Property
		  
		<XmlAttribute("CreatedBy")> _ 
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, Value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")> _ 
		Public Property ModifiedOn As Date
			Get
					Dim temp As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
					' Same null rule as CreatedOn.
					Return If(temp Is Nothing, New Date(1900, 1, 1), temp)
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, Value)
			End Set
		End Property
		
		<XmlIgnore()> _ 
		Public Property ModifiedOnHasValue() As Boolean
		Get
				If GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn) IsNot Nothing Then
					Return True
				Else 
					Return False
				End If
		End Get
		Set
				Dim temp As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
				If Value = False Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf Value AndAlso temp Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
				End If
		End Set
		End Property
		  
		<XmlAttribute("ModifiedBy")> _ 
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, Value)
			End Set
		End Property
		  
		<XmlAttribute("Fk_EscolaAgrupamento")> _ 
		Public Property Fk_EscolaAgrupamento As Integer
			Get
					' A null group reference reads as 0.
					Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EscolaAgrupamento)
					Return If(temp Is Nothing, 0, temp)
			End Get
			Set
				SetColumnValue(Columns.Fk_EscolaAgrupamento, Value)
			End Set
		End Property
		
		<XmlIgnore()> _ 
		Public Property Fk_EscolaAgrupamentoHasValue() As Boolean
		Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EscolaAgrupamento) IsNot Nothing Then
					Return True
				Else 
					Return False
				End If
		End Get
		Set
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EscolaAgrupamento)
				If Value = False Then
					SetColumnValue(Columns.Fk_EscolaAgrupamento, Nothing)
                ElseIf Value AndAlso temp Is Nothing Then
                    SetColumnValue(Columns.Fk_EscolaAgrupamento, 0)
				End If
		End Set
		End Property
		  
		<XmlAttribute("UnidadesIniciais")> _ 
		Public Property UnidadesIniciais As Integer
			Get
					' Null initial units read as 0.
					Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.UnidadesIniciais)
					Return If(temp Is Nothing, 0, temp)
			End Get
			Set
				SetColumnValue(Columns.UnidadesIniciais, Value)
			End Set
		End Property
		
		<XmlIgnore()> _ 
		Public Property UnidadesIniciaisHasValue() As Boolean
		Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.UnidadesIniciais) IsNot Nothing Then
					Return True
				Else 
					Return False
				End If
		End Get
		Set
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.UnidadesIniciais)
				If Value = False Then
					SetColumnValue(Columns.UnidadesIniciais, Nothing)
                ElseIf Value AndAlso temp Is Nothing Then
                    SetColumnValue(Columns.UnidadesIniciais, 0)
				End If
		End Set
		End Property
		  
		<XmlAttribute("Ativo")> _ 
		Public Property Ativo As Boolean
			Get
					' A null flag reads as False, so Ativo alone cannot tell an inactive record
					' from an unset one.
					Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo)
					Return If(temp Is Nothing, False, temp)
			End Get
			Set
				SetColumnValue(Columns.Ativo, Value)
			End Set
		End Property
		
		<XmlIgnore()> _ 
		Public Property AtivoHasValue() As Boolean
		Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo) IsNot Nothing Then
					Return True
				Else 
					Return False
				End If
		End Get
		Set
				' Writing True while null stores False, so the flag stays off but is no longer
				' null. Example: null then True gives False with AtivoHasValue True.
				Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo)
				If Value = False Then
					SetColumnValue(Columns.Ativo, Nothing)
                ElseIf Value AndAlso temp Is Nothing Then
                    SetColumnValue(Columns.Ativo, False)
				End If
		End Set
		End Property
		
	#End Region
	
	
	#Region "ForeignKey Properties"
	
	#End Region
	
	
    #Region "Shared Query Methods"

    #End Region

	
	#Region "Shared Types Insert_Update/Delete"
	
	''' <summary>
	''' Inserts a record, can be used with the Object Query Builder
	''' </summary>
	Public Shared Overloads Sub Insert(ByVal varTitulo As String, ByVal varEditora As String, ByVal varIsbn As String, ByVal varAutores As String, ByVal varCodigo As String, ByVal varPrecoReferencia As Double, ByVal varDisciplina As String, ByVal varAnoEscolar As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varFk_EscolaAgrupamento As Integer, ByVal varUnidadesIniciais As Integer, ByVal varAtivo As Boolean)
	    ' Pk_ManualEscolar is left unset because the key is generated on insert.
	    Dim item As ManualEscolar_Unused = New ManualEscolar_Unused()
		
		item.Titulo = varTitulo
		
		item.Editora = varEditora
		
		item.Isbn = varIsbn
		
		item.Autores = varAutores
		
		item.Codigo = varCodigo
		
		item.PrecoReferencia = varPrecoReferencia
		
		item.Disciplina = varDisciplina
		
		' Each nullable column gets a concrete value here, so Insert cannot leave AnoEscolar,
		' PrecoReferencia or the other nullable numbers, dates or flag null; passing 0 stores 0.
		item.AnoEscolar = varAnoEscolar
		
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
		item.Fk_EscolaAgrupamento = varFk_EscolaAgrupamento
		
		item.UnidadesIniciais = varUnidadesIniciais
		
		item.Ativo = varAtivo
		
		
	    ' The saving user name comes from the web request's user while a request is in progress,
	    ' and otherwise from the current thread's principal.
	    If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else    
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)    
        End If
	End Sub
	
	''' <summary>
	''' Updates a record, can be used with the Object Query Builder
	''' </summary>
	Public Shared Overloads Sub Update(ByVal varPk_ManualEscolar As Integer, ByVal varTitulo As String, ByVal varEditora As String, ByVal varIsbn As String, ByVal varAutores As String, ByVal varCodigo As String, ByVal varPrecoReferencia As Double, ByVal varDisciplina As String, ByVal varAnoEscolar As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varFk_EscolaAgrupamento As Integer, ByVal varUnidadesIniciais As Integer, ByVal varAtivo As Boolean)
	    ' A blank record is used rather than one loaded by key, so every column is overwritten
	    ' with the given values, including CreatedOn and CreatedBy.
	    Dim item As ManualEscolar_Unused = New ManualEscolar_Unused()
		
		item.Pk_ManualEscolar = varPk_ManualEscolar
		
		item.Titulo = varTitulo
		
		item.Editora = varEditora
		
		item.Isbn = varIsbn
		
		item.Autores = varAutores
		
		item.Codigo = varCodigo
		
		item.PrecoReferencia = varPrecoReferencia
		
		item.Disciplina = varDisciplina
		
		item.AnoEscolar = varAnoEscolar
		
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
		item.Fk_EscolaAgrupamento = varFk_EscolaAgrupamento
		
		item.UnidadesIniciais = varUnidadesIniciais
		
		item.Ativo = varAtivo
		
		' Clearing IsNew makes Save write to the existing row with this key instead of inserting a
		' new one.
		item.IsNew = False
		
	    ' Same user-name choice as Insert.
	    If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else    
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)    
        End If
	End Sub
	
	#End Region
	
	
	#Region "Table Columns"
	
	''' <summary>
	''' Each column accessor reads by position, so index 0 here must stay the first column added in
	''' GetTableSchema; reordering the Add calls would make these return the wrong columns.
	''' </summary>
	Public Shared ReadOnly Property Pk_ManualEscolarColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get   
	End Property
	
	Public Shared ReadOnly Property TituloColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get   
	End Property
	
	Public Shared ReadOnly Property EditoraColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get   
	End Property
	
	Public Shared ReadOnly Property IsbnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get   
	End Property
	
	Public Shared ReadOnly Property AutoresColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get   
	End Property
	
	Public Shared ReadOnly Property CodigoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get   
	End Property
	
	Public Shared ReadOnly Property PrecoReferenciaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get   
	End Property
	
	Public Shared ReadOnly Property DisciplinaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(7)
		End Get   
	End Property
	
	Public Shared ReadOnly Property AnoEscolarColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(8)
		End Get   
	End Property
	
	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get   
	End Property
	
	Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(10)
		End Get   
	End Property
	
	Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(11)
		End Get   
	End Property
	
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(12)
		End Get   
	End Property
	
	Public Shared ReadOnly Property Fk_EscolaAgrupamentoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(13)
		End Get   
	End Property
	
	Public Shared ReadOnly Property UnidadesIniciaisColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(14)
		End Get   
	End Property
	
	Public Shared ReadOnly Property AtivoColumn() As TableSchema.TableColumn
		Get
			' Index 15 is the last of the sixteen columns added.
			Return Schema.Columns(15)
		End Get   
	End Property
	
	#End Region	

   #Region "Columns Struct"
    ''' <summary>
    ''' Holds the column name strings used as keys by the property getters and setters. Each must
    ''' equal the ColumnName set in GetTableSchema; for example, Isbn maps to ISBN.
    ''' </summary>
    Public Structure Columns
        
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, and this field meets
        ''' that rule; every name below is Shared.
        ''' </summary>
        Dim x As Integer
        
        ''' <summary>
        ''' These are Shared fields, not constants, so assigning to one changes the key that every
        ''' record uses.
        ''' </summary>
        Public Shared Pk_ManualEscolar As String = "PK_ManualEscolar"
		
		Public Shared Titulo As String = "Titulo"
		
		Public Shared Editora As String = "Editora"
		
		Public Shared Isbn As String = "ISBN"
		
		Public Shared Autores As String = "Autores"
		
		Public Shared Codigo As String = "Codigo"
		
		Public Shared PrecoReferencia As String = "PrecoReferencia"
		
		Public Shared Disciplina As String = "Disciplina"
		
		Public Shared AnoEscolar As String = "AnoEscolar"
		
		Public Shared CreatedOn As String = "CreatedOn"
		
		Public Shared CreatedBy As String = "CreatedBy"
		
		Public Shared ModifiedOn As String = "ModifiedOn"
		
		Public Shared ModifiedBy As String = "ModifiedBy"
		
		''' <summary>
		''' The database name uses upper-case FK, unlike the property name Fk_EscolaAgrupamento.
		''' </summary>
		Public Shared Fk_EscolaAgrupamento As String = "FK_EscolaAgrupamento"
		
		Public Shared UnidadesIniciais As String = "UnidadesIniciais"
		
		Public Shared Ativo As String = "Ativo"
		
    End Structure
    #End Region
    
End Class	
End Namespace

' Maps the dbo.M_MatriculaDecLei357 table to a SubSonic ActiveRecord class and a typed list class.
' The table schema is built once, when first needed, by GetTableSchema. Every constructor and the
' Schema property reach it through SetSQLProps, and it is kept in BaseSchema and registered with
' the SubSonicProviderEnsinoBasico provider so queries can resolve the table by name. Typed
' properties read and write column values through the names in the Columns structure, while the
' ...Column accessors return schema columns by position, so both must stay in step with the order
' in which columns are added. Insert and Update build a fresh instance, copy every argument into
' it and call Save under the current user's name, and the collection class adds an in-memory
' filter over rows already loaded.
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the MatriculaDecLei357Disciplina class.
	''' </summary>
    <Serializable()> _
	Public Class MatriculaDecLei357DisciplinaCollection
        Inherits ActiveList(Of MatriculaDecLei357Disciplina, MatriculaDecLei357DisciplinaCollection)
        Public Sub New()
        
        End Sub
        
		'''<summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		'''</summary>
		Function Filter() As MatriculaDecLei357DisciplinaCollection
		   ' Walks from the last index down to 0 so that removing the current row does not shift
		   ' the indexes still to be visited; a forward loop would skip the row that follows each
		   ' removal.
		   For i As Integer = Me.Count - 1 To 0 Step -1
			Dim o As MatriculaDecLei357Disciplina = Me(i)
			' Each criterion in wheres is checked in turn. The first one a row fails removes it,
			' and Exit For then moves on to the next row, so a row stays only if no handled
			' criterion rejects it.
			For Each col In Me.wheres
				' Here isMatch is True when the row should be dropped, not when it satisfies the
				' criterion.
				Dim isMatch As Boolean = False
				
				' The property is looked up by the criterion's column name using a binding
				' that ignores case.
				Dim pi As Reflection.PropertyInfo = o.GetType.GetProperty(col.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
			    ' Only readable properties are compared; for a write-only property isMatch stays
			    ' False, so that criterion keeps the row.
			    If pi.CanRead Then
			        Dim val As Object = pi.GetValue(o, Nothing)
					
					' Only Comparison.Equals is handled, so criteria with any other comparison
					' never remove a row. Example: with one criterion AnoLectivo Equals 2010, a
					' row holding 2009 fails Object.Equals, gets isMatch True and is removed,
					' while a row holding 2010 stays. Object.Equals on boxed values also compares
					' their types, so a Long 2010 parameter does not equal the Integer 2010
					' property, and that row is dropped as well.
					Select Case col.Comparison
						Case SubSonic.Comparison.Equals
							If Not Object.Equals(val, col.ParameterValue) Then
								isMatch = True
							End If
					End Select
				
			    End If
				If isMatch Then
                    ' Drops the row and stops checking further criteria for it, since one failed
                    ' criterion is enough.
                    Me.Remove(o)
                    Exit For
                End If
                
            Next
			
		   Next
		   ' Returns the same instance, now filtered in place, so calls can be chained; the
		   ' removed rows are not kept anywhere.
		   Return Me
		End Function
		 
	End Class

	''' <summary>
	''' This is an ActiveRecord class which wraps the M_MatriculaDecLei357 table.
	''' </summary>
    <Serializable()> _
	Public Class MatriculaDecLei357
        Inherits ActiveRecord(Of MatriculaDecLei357)

        #Region ".ctors and Default Settings"

        ''' <summary>
        ''' Constructor for a brand-new row. It builds the schema, applies SetDefaults and then
        ''' calls MarkNew, so a later Save inserts rather than updates.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is True, column defaults come from ForceDefaults instead of
        ''' SetDefaults. When it is False, no defaults are applied at all, unlike the parameterless
        ''' constructor. Either way the row is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Every constructor except the Boolean one applies defaults through this single call.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key value. The schema must be set up first because
        ''' the load needs the table definition; unlike the constructors for new rows, there is no
        ''' MarkNew call here.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row whose columnName equals columnValue; columnName is expected to be one of
        ''' the database names held in Columns.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared entry point used by every constructor and by Schema. GetTableSchema does nothing
        ''' once the schema is initialised, so repeated calls only build it once.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        #End Region

        #Region "Schema and Query Accessors"

        ''' <summary>
        ''' Builds the schema on demand while BaseSchema is still Nothing. This lets the shared
        ''' helpers, CreateQuery and the ...Column accessors, work before any instance has been
        ''' created.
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
        ''' Defines the columns only while IsSchemaInitialized is False. The order of the Add calls
        ''' fixes each column's index, and the positional ...Column accessors further down rely on
        ''' that index.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("M_MatriculaDecLei357", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                ' The column collection starts empty, and each column below is appended to it in
                ' turn.
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns

                Dim colvarPkMatriculaDecLei357 = New TableSchema.TableColumn(schemaTable)
                ' Index 0 is the identity primary key, generated by the database (AutoIncrement)
                ' and not nullable, which is why Insert never assigns it.
                colvarPkMatriculaDecLei357.ColumnName = "PK_MatriculaDecLei357"
                colvarPkMatriculaDecLei357.DataType = DbType.Int32
                colvarPkMatriculaDecLei357.MaxLength = 0
                colvarPkMatriculaDecLei357.AutoIncrement = True
                colvarPkMatriculaDecLei357.IsNullable = False
                colvarPkMatriculaDecLei357.IsPrimaryKey = True
                colvarPkMatriculaDecLei357.IsForeignKey = False
                colvarPkMatriculaDecLei357.IsReadOnly = False
                schemaTable.Columns.Add(colvarPkMatriculaDecLei357)

                ' Index 1. Every column after the key is nullable, which is why the non-string
                ' properties read values as Nullable and each has a matching ...HasValue flag.
                Dim colvarFkAluno = New TableSchema.TableColumn(schemaTable)
                colvarFkAluno.ColumnName = "FK_Aluno"
                colvarFkAluno.DataType = DbType.Int32
                colvarFkAluno.MaxLength = 0
                colvarFkAluno.AutoIncrement = False
                colvarFkAluno.IsNullable = True
                colvarFkAluno.IsPrimaryKey = False
                colvarFkAluno.IsForeignKey = False
                colvarFkAluno.IsReadOnly = False
                schemaTable.Columns.Add(colvarFkAluno)

                ' Index 2, an Int32 like index 1 and index 4.
                Dim colvarAnoLectivo = New TableSchema.TableColumn(schemaTable)
                colvarAnoLectivo.ColumnName = "AnoLectivo"
                colvarAnoLectivo.DataType = DbType.Int32
                colvarAnoLectivo.MaxLength = 0
                colvarAnoLectivo.AutoIncrement = False
                colvarAnoLectivo.IsNullable = True
                colvarAnoLectivo.IsPrimaryKey = False
                colvarAnoLectivo.IsForeignKey = False
                colvarAnoLectivo.IsReadOnly = False
                schemaTable.Columns.Add(colvarAnoLectivo)

                ' Index 3, a DateTime. MaxLength is 0 for every non-string column here; only the
                ' AnsiString columns set a length.
                Dim colvarDataMatricula = New TableSchema.TableColumn(schemaTable)
                colvarDataMatricula.ColumnName = "DataMatricula"
                colvarDataMatricula.DataType = DbType.DateTime
                colvarDataMatricula.MaxLength = 0
                colvarDataMatricula.AutoIncrement = False
                colvarDataMatricula.IsNullable = True
                colvarDataMatricula.IsPrimaryKey = False
                colvarDataMatricula.IsForeignKey = False
                colvarDataMatricula.IsReadOnly = False
                schemaTable.Columns.Add(colvarDataMatricula)

                ' Index 4.
                Dim colvarFkModalidade = New TableSchema.TableColumn(schemaTable)
                colvarFkModalidade.ColumnName = "FK_Modalidade"
                colvarFkModalidade.DataType = DbType.Int32
                colvarFkModalidade.MaxLength = 0
                colvarFkModalidade.AutoIncrement = False
                colvarFkModalidade.IsNullable = True
                colvarFkModalidade.IsPrimaryKey = False
                colvarFkModalidade.IsForeignKey = False
                colvarFkModalidade.IsReadOnly = False
                schemaTable.Columns.Add(colvarFkModalidade)

                ' Index 5, the first of two Boolean columns; the other, Aprovado, is index 6.
                Dim colvarExportarMISI = New TableSchema.TableColumn(schemaTable)
                colvarExportarMISI.ColumnName = "ExportarMISI"
                colvarExportarMISI.DataType = DbType.Boolean
                colvarExportarMISI.MaxLength = 0
                colvarExportarMISI.AutoIncrement = False
                colvarExportarMISI.IsNullable = True
                colvarExportarMISI.IsPrimaryKey = False
                colvarExportarMISI.IsForeignKey = False
                colvarExportarMISI.IsReadOnly = False
                schemaTable.Columns.Add(colvarExportarMISI)

                Dim colvarAprovado = New TableSchema.TableColumn(schemaTable)
                colvarAprovado.ColumnName = "Aprovado"
                colvarAprovado.DataType = DbType.Boolean
                colvarAprovado.MaxLength = 0
                colvarAprovado.AutoIncrement = False
                colvarAprovado.IsNullable = True
                colvarAprovado.IsPrimaryKey = False
                colvarAprovado.IsForeignKey = False
                colvarAprovado.IsReadOnly = False
                schemaTable.Columns.Add(colvarAprovado)

                ' Index 7.
                Dim colvarDataFinalCurso = New TableSchema.TableColumn(schemaTable)
                colvarDataFinalCurso.ColumnName = "DataFinalCurso"
                colvarDataFinalCurso.DataType = DbType.DateTime
                colvarDataFinalCurso.MaxLength = 0
                colvarDataFinalCurso.AutoIncrement = False
                colvarDataFinalCurso.IsNullable = True
                colvarDataFinalCurso.IsPrimaryKey = False
                colvarDataFinalCurso.IsForeignKey = False
                colvarDataFinalCurso.IsReadOnly = False
                schemaTable.Columns.Add(colvarDataFinalCurso)

                ' Index 8; CreatedOn and ModifiedOn are plain nullable DateTime columns like the
                ' others.
                Dim colvarCreatedOn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedOn)

                ' Index 9. AnsiString with MaxLength 50 means non-Unicode text of at most 50
                ' characters, and the same holds for ModifiedBy and CodigoEscola.
                Dim colvarCreatedBy = New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedBy)

                ' Index 10.
                Dim colvarModifiedOn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedOn)

                ' Index 11.
                Dim colvarModifiedBy = New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedBy)

                ' Index 12, the last column; a new column added after it would take index 13 and
                ' needs its own accessor and Columns entry.
                Dim colvarCodigoEscola = New TableSchema.TableColumn(schemaTable)
                colvarCodigoEscola.ColumnName = "CodigoEscola"
                colvarCodigoEscola.DataType = DbType.AnsiString
                colvarCodigoEscola.MaxLength = 50
                colvarCodigoEscola.AutoIncrement = False
                colvarCodigoEscola.IsNullable = True
                colvarCodigoEscola.IsPrimaryKey = False
                colvarCodigoEscola.IsForeignKey = False
                colvarCodigoEscola.IsReadOnly = False
                schemaTable.Columns.Add(colvarCodigoEscola)

                ' The Schema property tests BaseSchema for Nothing, so storing the table here
                ' keeps later Schema reads from building it again.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_MatriculaDecLei357", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Returns a query over this table, built from the on-demand Schema, so it can be called
        ''' without an instance.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

        #End Region

        #Region "Props"

          
        ''' <summary>
        ''' The primary key is read directly as Integer with no null handling, since the column is
        ''' declared not nullable.
        ''' </summary>
        <XmlAttribute("Pk_MatriculaDecLei357")> _
        Public Property Pk_MatriculaDecLei357 As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_MatriculaDecLei357)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_MatriculaDecLei357, value)
            End Set
        End Property
          
        ''' <summary>
        ''' This nullable column is exposed as a plain Integer, and null reads as 0, so 0 cannot be
        ''' told apart from null without Fk_AlunoHasValue. Writing back a value that was read turns
        ''' a null column into a stored 0.
        ''' </summary>
        <XmlAttribute("Fk_Aluno")> _
        Public Property Fk_Aluno As Integer
            Get
                Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
                If Not columnValue.HasValue Then
                    Return 0
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Aluno, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports whether the column holds a value. Setting False writes null. Setting True writes
        ''' 0 only when the column was null, so an existing value is kept. Example: column null, set
        ''' True, and 0 is stored; column 7, set True, and it stays 7.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_AlunoHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
                If Not value Then
                    SetColumnValue(Columns.Fk_Aluno, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.Fk_Aluno, 0)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' Uses the same null-to-0 mapping as Fk_Aluno; check AnoLectivoHasValue to tell a missing
        ''' year from 0.
        ''' </summary>
        <XmlAttribute("AnoLectivo")> _
        Public Property AnoLectivo As Integer
            Get
                Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
                If Not columnValue.HasValue Then
                    Return 0
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoLectivo, value)
            End Set
        End Property

        ''' <summary>
        ''' Same rules as Fk_AlunoHasValue: False clears the column, and True fills in 0 only when
        ''' the column is null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AnoLectivoHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
                If Not value Then
                    SetColumnValue(Columns.AnoLectivo, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.AnoLectivo, 0)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' A null date reads as the fixed fallback DateTime built in the getter. Assigning that
        ''' value back stores it as a real date, so a read-then-write round trip turns null into the
        ''' fallback unless DataMatriculaHasValue is then set to False.
        ''' </summary>
        <XmlAttribute("DataMatricula")> _
        Public Property DataMatricula As DateTime
            Get
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataMatricula)
                If Not columnValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataMatricula, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null column stores the same fallback date the getter returns. Reads
        ''' look unchanged, but the column is no longer null in the database.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataMatriculaHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataMatricula).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataMatricula)
                If Not value Then
                    SetColumnValue(Columns.DataMatricula, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.DataMatricula, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' Null reads as 0, as with the other nullable Integer columns; Fk_ModalidadeHasValue
        ''' separates a missing value from 0.
        ''' </summary>
        <XmlAttribute("Fk_Modalidade")> _
        Public Property Fk_Modalidade As Integer
            Get
                Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Modalidade)
                If Not columnValue.HasValue Then
                    Return 0
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Modalidade, value)
            End Set
        End Property

        ''' <summary>
        ''' False clears the column, and True writes 0 only if it was null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_ModalidadeHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Modalidade).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Modalidade)
                If Not value Then
                    SetColumnValue(Columns.Fk_Modalidade, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.Fk_Modalidade, 0)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' Null reads as False, so a null flag and an explicit False look the same here;
        ''' ExportarMISIHasValue tells them apart.
        ''' </summary>
        <XmlAttribute("ExportarMISI")> _
        Public Property ExportarMISI As Boolean
            Get
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ExportarMISI)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.ExportarMISI, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null column stores False, which gives the column a value without
        ''' changing what the getter returns.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ExportarMISIHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.ExportarMISI).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ExportarMISI)
                If Not value Then
                    SetColumnValue(Columns.ExportarMISI, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.ExportarMISI, False)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' Null reads as False, the same as ExportarMISI; use AprovadoHasValue to tell an undecided
        ''' value from an explicit False.
        ''' </summary>
        <XmlAttribute("Aprovado")> _
        Public Property Aprovado As Boolean
            Get
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Aprovado)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Aprovado, value)
            End Set
        End Property

        ''' <summary>
        ''' False clears the column, and True stores False only when the column was null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AprovadoHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.Aprovado).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Aprovado)
                If Not value Then
                    SetColumnValue(Columns.Aprovado, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.Aprovado, False)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' Null reads as the fixed fallback date, so the same round-trip rule as DataMatricula
        ''' applies.
        ''' </summary>
        <XmlAttribute("DataFinalCurso")> _
        Public Property DataFinalCurso As DateTime
            Get
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFinalCurso)
                If Not columnValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataFinalCurso, value)
            End Set
        End Property

        ''' <summary>
        ''' True on a null column stores the fallback date, and False clears it.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataFinalCursoHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFinalCurso).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFinalCurso)
                If Not value Then
                    SetColumnValue(Columns.DataFinalCurso, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.DataFinalCurso, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' Null reads as the fixed fallback date; CreatedOnHasValue tells whether a real value is
        ''' stored.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As DateTime
            Get
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not columnValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' True on a null column stores the fallback date, and False clears it.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' String columns get no fallback value and no HasValue companion; the getter returns
        ''' whatever GetColumnValue yields for the column.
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
        ''' Null reads as the fixed fallback date, following the same rules as CreatedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As DateTime
            Get
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not columnValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' True on a null column stores the fallback date, and False clears it.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' Plain string column handled like CreatedBy, with no fallback value.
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
        ''' Plain string column, limited to 50 non-Unicode characters by the schema.
        ''' </summary>
        <XmlAttribute("CodigoEscola")> _
        Public Property CodigoEscola As String
            Get
                Return GetColumnValue(Of String)(Columns.CodigoEscola)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CodigoEscola, value)
            End Set
        End Property


        #End Region

        #Region "ObjectDataSource support"


		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varFk_Aluno As Integer,varAnoLectivo As Integer,varDataMatricula As DateTime,varFk_Modalidade As Integer,varExportarMISI As Boolean,varAprovado As Boolean,varDataFinalCurso As DateTime,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varCodigoEscola As String)
			' The parameterless constructor marks the instance new, so the Save below inserts. The
			' primary key is left unset because the database generates it.
			Dim item As New MatriculaDecLei357()
			
			' Every argument goes through the typed setters, so after Insert no nullable column is
			' null. A 0, False or fallback date passed in is stored as that actual value.
			item.Fk_Aluno = varFk_Aluno
			
			item.AnoLectivo = varAnoLectivo
			
			item.DataMatricula = varDataMatricula
			
			item.Fk_Modalidade = varFk_Modalidade
			
			item.ExportarMISI = varExportarMISI
			
			item.Aprovado = varAprovado
			
			item.DataFinalCurso = varDataFinalCurso
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.CodigoEscola = varCodigoEscola
			
		
			' Inside a web request, the name passed to Save comes from the HttpContext user;
			' outside one, it comes from the current thread's principal.
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varPk_MatriculaDecLei357 As Integer,varFk_Aluno As Integer,varAnoLectivo As Integer,varDataMatricula As DateTime,varFk_Modalidade As Integer,varExportarMISI As Boolean,varAprovado As Boolean,varDataFinalCurso As DateTime,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varCodigoEscola As String)
			' The row is built as a new object rather than loaded, so every column is overwritten
			' by the arguments and nothing is kept from the stored row.
			Dim item As New MatriculaDecLei357()
			
				' The key value selects which stored row the Save below writes to.
				item.Pk_MatriculaDecLei357 = varPk_MatriculaDecLei357
			
				item.Fk_Aluno = varFk_Aluno
			
				item.AnoLectivo = varAnoLectivo
			
				item.DataMatricula = varDataMatricula
			
				item.Fk_Modalidade = varFk_Modalidade
			
				item.ExportarMISI = varExportarMISI
			
				item.Aprovado = varAprovado
			
				item.DataFinalCurso = varDataFinalCurso
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
				item.CodigoEscola = varCodigoEscola
			
			' The constructor called MarkNew, so IsNew is cleared here to make Save write to the
			' existing row with this key instead of inserting a new one.
			item.IsNew = False
			
			' The user name is chosen the same way as in Insert: the HttpContext user in a web
			' request, otherwise the thread principal.
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

        #End Region

        #Region "Columns Struct"

        ''' <summary>
        ''' Positional accessor: index 0 must match the first column added in GetTableSchema.
        ''' Reordering those Add calls shifts what every accessor here returns.
        ''' </summary>
        Public Shared ReadOnly Property Pk_MatriculaDecLei357Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        ''' <summary>
        ''' Index 1 is FK_Aluno in the Add order.
        ''' </summary>
        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DataMatriculaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        ''' <summary>
        ''' Index 4 is FK_Modalidade; its position, not its name, decides the result.
        ''' </summary>
        Public Shared ReadOnly Property Fk_ModalidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property ExportarMISIColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property AprovadoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property DataFinalCursoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        ''' <summary>
        ''' Index 8 is CreatedOn in the Add order.
        ''' </summary>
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

        Public Shared ReadOnly Property CodigoEscolaColumn() As TableSchema.TableColumn
            Get
                ' Index 12 is the last column added, CodigoEscola.
                Return Schema.Columns(12)
            End Get
        End Property

        ''' <summary>
        ''' Holds the database column names exactly as spelled in GetTableSchema, including the
        ''' upper-case PK_ and FK_ prefixes. Every property getter and setter uses these names, so
        ''' each must match a ColumnName set there.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Pk_MatriculaDecLei357 As String = "PK_MatriculaDecLei357"
            Public Shared Fk_Aluno As String = "FK_Aluno"
            Public Shared AnoLectivo As String = "AnoLectivo"
            Public Shared DataMatricula As String = "DataMatricula"
            Public Shared Fk_Modalidade As String = "FK_Modalidade"
            Public Shared ExportarMISI As String = "ExportarMISI"
            Public Shared Aprovado As String = "Aprovado"
            Public Shared DataFinalCurso As String = "DataFinalCurso"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared CodigoEscola As String = "CodigoEscola"

        End Structure

        #End Region
    End Class
End Namespace

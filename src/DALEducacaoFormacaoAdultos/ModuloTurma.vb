' Maps the M_ModuloTurma table, which pairs a Turma with a Modulo and a Turno value, to an
' ActiveRecord class and a matching list class. Every constructor, and the Schema property, first
' goes through SetSQLProps, which builds the four-column schema once and registers it with the
' SubSonicProviderEFA provider. Queries and the positional column accessors depend on that
' registration. The typed properties read and write values by the names in the Columns structure.
' The foreign-key helpers turn Fk_Turma, Fk_Modulo and Pk_ModuloTurma into lookups on related
' tables, and the shared Insert and Update methods save a record built from plain arguments under
' the current user's name.
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALEducacaoFormacaoAdultos

	''' <summary>
	''' Controller class for M_ModuloTurma
	''' </summary>
<Serializable()> _
Public Class ModuloTurmaCollection
	Inherits ActiveList(Of ModuloTurma, ModuloTurmaCollection)
	''' <summary>
	''' Narrows the already loaded list in memory to the items that satisfy every Equals clause in
	''' the collection's where clauses. Clauses with any other comparison never cause removal. The
	''' same list instance is returned.
	''' </summary>
	Public Function Filter() As ModuloTurmaCollection
        ' Walks from the last index down so that removing an item does not shift the positions of
        ' items still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As ModuloTurma = Me(i)
            For Each wc As Where In wheres
                Dim property1 As Boolean = False
                Dim _testedProperty As System.Reflection.PropertyInfo = item.GetType().GetProperty(wc.ColumnName)
                If _testedProperty.CanRead Then
                    Dim val As Object = _testedProperty.GetValue(item, Nothing)
                    Select Case wc.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares the boxed values. For example, an Integer 5
                            ' matches a clause value of Integer 5 but not a Long 5, so the clause
                            ' value's type must match the property's type.
                            If Not Object.Equals(val, wc.ParameterValue) Then
                                property1 = True
                            End If
                    End Select
                End If
                If property1 Then
                    Me.Remove(item)
                    ' One failed clause is enough to drop the item, so the remaining clauses are
                    ' skipped.
                    Exit For
                End If
            Next
        Next
		Return Me
	End Function


End Class

	''' <summary>
	''' This is an ActiveRecord class which wraps the M_ModuloTurma table.
	''' </summary>
    <Serializable()> _
    Public Class ModuloTurma
        Inherits ActiveRecord(Of ModuloTurma)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds a new record with the class defaults applied and marks it as new, so Save inserts
        ''' it.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is False, neither ForceDefaults nor SetDefaults runs. The
        ''' record starts without defaults but is still marked new.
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

        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            ' Runs after SetDefaults, so values loaded from the row replace the defaults.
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

#Region "Schema and Query Accessors"

        ''' <summary>
        ''' Builds the schema on first access if no constructor has run yet. Shared accessors such
        ''' as CreateQuery can therefore be used before any instance exists.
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
            ' The guard makes the build happen once per class, even though every constructor calls
            ' it.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("M_ModuloTurma", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
                schema.Columns = New TableSchema.TableColumnCollection
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkModuloTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPkModuloTurma.ColumnName = "Pk_ModuloTurma"
                colvarPkModuloTurma.DataType = DbType.Int32
                colvarPkModuloTurma.MaxLength = 0
                colvarPkModuloTurma.AutoIncrement = True
                colvarPkModuloTurma.IsNullable = False
                colvarPkModuloTurma.IsPrimaryKey = True
                colvarPkModuloTurma.IsForeignKey = False
                colvarPkModuloTurma.IsReadOnly = False

                schema.Columns.Add(colvarPkModuloTurma)

                Dim colvarFkTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkTurma.ColumnName = "Fk_Turma"
                colvarFkTurma.DataType = DbType.Int32
                colvarFkTurma.MaxLength = 0
                colvarFkTurma.AutoIncrement = False
                colvarFkTurma.IsNullable = False
                colvarFkTurma.IsPrimaryKey = False
                colvarFkTurma.IsForeignKey = True
                colvarFkTurma.IsReadOnly = False
                colvarFkTurma.ForeignKeyTableName = "M_Turma"
                schema.Columns.Add(colvarFkTurma)

                Dim colvarFkModulo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkModulo.ColumnName = "Fk_Modulo"
                colvarFkModulo.DataType = DbType.Int32
                colvarFkModulo.MaxLength = 0
                colvarFkModulo.AutoIncrement = False
                colvarFkModulo.IsNullable = False
                colvarFkModulo.IsPrimaryKey = False
                colvarFkModulo.IsForeignKey = True
                colvarFkModulo.IsReadOnly = False
                colvarFkModulo.ForeignKeyTableName = "C_Modulo"
                schema.Columns.Add(colvarFkModulo)

                Dim colvarTurno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTurno.ColumnName = "Turno"
                colvarTurno.DataType = DbType.Int32
                colvarTurno.MaxLength = 0
                colvarTurno.AutoIncrement = False
                colvarTurno.IsNullable = False
                colvarTurno.IsPrimaryKey = False
                colvarTurno.IsForeignKey = False
                colvarTurno.IsReadOnly = False

                schema.Columns.Add(colvarTurno)

                ' The schema is published only after all four columns are added. The positional
                ' accessors further down rely on this order: Pk_ModuloTurma is 0, Fk_Turma is 1,
                ' Fk_Modulo is 2 and Turno is 3.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEFA").AddSchema("M_ModuloTurma", schema)
            End If
        End Sub

        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

		''' <summary>
		''' Auto-incremented by the database, so for a new record the value is known only after
		''' Save.
		''' </summary>
		<XmlAttribute("Pk_ModuloTurma")> _
         Public Property Pk_ModuloTurma() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_ModuloTurma)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_ModuloTurma, value)
            End Set
        End Property

		<XmlAttribute("Fk_Turma")> _
         Public Property Fk_Turma() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Turma)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Turma, value)
            End Set
        End Property

		<XmlAttribute("Fk_Modulo")> _
          Public Property Fk_Modulo() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Modulo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Modulo, value)
            End Set
        End Property

		<XmlAttribute("Turno")> _
         Public Property Turno() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Turno)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Turno, value)
            End Set
        End Property

#End Region

#Region "ForeignKey Properties"

			''' <summary>
		''' Returns a LinhaMatriculaCollection as a List of LinhaMatricula
		''' </summary>
           Public Function LinhaMatriculaRecords() As LinhaMatriculaCollection
                ' Runs a new query on every call for the LinhaMatricula rows whose Fk_ModuloTurma
                ' equals this record's key. Nothing is cached.
                Return New LinhaMatriculaCollection().Where(LinhaMatricula.Columns.Fk_ModuloTurma, Pk_ModuloTurma).Load()
            End Function

			''' <summary>
		''' Returns a ProfessorModuloCollection as a List of ProfessorModulo
		''' </summary>
           Public Function ProfessorModuloRecords() As ProfessorModuloCollection
                Return New ProfessorModuloCollection().Where(ProfessorModulo.Columns.Fk_ModuloTurma, Pk_ModuloTurma).Load()
            End Function

		''' <summary>
		''' Returns a Modulo ActiveRecord object related to this ModuloTurma
		''' </summary>
		Public Property Modulo() As Modulo
			Get
				' Fetches the Modulo row by the current Fk_Modulo each time the property is read,
				' so it reflects unsaved changes to Fk_Modulo.
				Return ReadOnlyRecord(Of Modulo).FetchByID(Me.Fk_Modulo)
			End Get
			Set(ByVal value As Modulo)
				' Stores only the related key. The Modulo object itself is not kept or saved.
				SetColumnValue("Fk_Modulo", value.Pk_Modulo)
			End Set
		End Property

		''' <summary>
		''' Returns a Turma ActiveRecord object related to this ModuloTurma
		''' </summary>
		Public Property Turma() As Turma
			Get
				Return ReadOnlyRecord(Of Turma).FetchByID(Me.Fk_Turma)
			End Get
			Set(ByVal value As Turma)
				SetColumnValue("Fk_Turma", value.Pk_Turma)
			End Set
		End Property
#End Region

#Region "ObjectDataSource support"

		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varFk_Turma As Integer,varFk_Modulo As Integer,varTurno As Integer)
			' The parameterless constructor applies defaults and marks the item new.
			' Pk_ModuloTurma is left unset because the database assigns it.
			Dim item As New ModuloTurma()
			
			item.Fk_Turma = varFk_Turma
			
			item.Fk_Modulo = varFk_Modulo
			
			item.Turno = varTurno
			
		' HttpContext.Current is Nothing outside an ASP.NET request, so the thread principal
		' supplies the user name instead.
		If System.Web.HttpContext.Current Is Nothing Then
	      item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    Else
	      item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	    End If
		End Sub

		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varPk_ModuloTurma As Integer,varFk_Turma As Integer,varFk_Modulo As Integer,varTurno As Integer)
		    ' The row is not loaded first. Every column written comes from the arguments, and
		    ' varPk_ModuloTurma selects which row is changed.
		    Dim item As New ModuloTurma()
			
				item.Pk_ModuloTurma = varPk_ModuloTurma
				
				item.Fk_Turma = varFk_Turma
				
				item.Fk_Modulo = varFk_Modulo
				
				item.Turno = varTurno
				
			' Clearing IsNew makes Save issue an update instead of an insert.
			item.IsNew = False
			
		If System.Web.HttpContext.Current Is Nothing Then
	      item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    Else
	      item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	    End If
		End Sub
#End Region
	
#Region "Columns Struct"
	Public Shared ReadOnly Property Pk_ModuloTurmaColumn() As TableSchema.TableColumn
	    Get
	        ' Positional lookup that must stay in step with the order columns are added in
	        ' GetTableSchema.
	        Return Schema.Columns(0)
	    End Get
	End Property
	
	Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
	    Get
	        Return Schema.Columns(1)
	    End Get
	End Property
	
	Public Shared ReadOnly Property Fk_ModuloColumn() As TableSchema.TableColumn
	    Get
	        Return Schema.Columns(2)
	    End Get
	End Property
	
	Public Shared ReadOnly Property TurnoColumn() As TableSchema.TableColumn
	    Get
	        Return Schema.Columns(3)
	    End Get
	End Property
	


#End Region	

#Region "Columns Struct"
	Public Structure Columns
		 Dim x as integer
		 
		''' <summary>
		''' Each name must equal the ColumnName set in GetTableSchema, because the properties read
		''' and write values through these strings.
		''' </summary>
		Public Shared Pk_ModuloTurma As String = "Pk_ModuloTurma"
		Public Shared Fk_Turma As String = "Fk_Turma"
		Public Shared Fk_Modulo As String = "Fk_Modulo"
		Public Shared Turno As String = "Turno"		
	End Structure

#End Region

#Region "Update PK Collections"

        Public Sub SetPKValues()


        End Sub
#End Region

#Region "Deep Save"

        Public Sub DeepSave()
            ' Saves only this record. Related LinhaMatricula and ProfessorModulo rows are not
            ' saved.
            Save()
        End Sub
#End Region


    End Class
End Namespace

' Maps rows of the ME_CursosSuperiores table in schema dbo to objects through SubSonic's
' ActiveRecord base class, using the provider named SubSonicProviderInovarPessoal. Every
' constructor first builds or reuses the shared table schema. It then either marks a blank record
' as new or loads an existing row. Properties read and write values by the names in the Columns
' structure, while the typed column accessors index the schema by position, so both depend on the
' column list built in GetTableSchema. The shared Insert and Update helpers fill a record from
' their arguments and save it under the current user name.
Option Strict Off
Option Explicit On
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' This is an ActiveRecord class which wraps the ME_CursosSuperiores table.
	''' </summary>
    <Serializable()> _
	Public Class Me_CursosSuperiore
        Inherits ActiveRecord(Of Me_CursosSuperiore)

#Region " Constructors "

        ''' <summary>
        ''' Blank record for a new row. The schema is set up first so column values exist, then
        ''' defaults are applied, then MarkNew makes a later Save insert rather than update.
        ''' </summary>
        Public Sub New()
            ' Call Sub SetSQLProps() To Initialize the Class, or do it manually
            ' by editing/pasting the code from SetSQLProps below here.

            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls SetDefaults. With
        ''' useDatabaseDefaults False the record gets no defaults at all; with True, ForceDefaults
        ''' is applied instead.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)

            ' Call Sub SetSQLProps() To Initialize the Class, or do it manually
            ' by editing/pasting the code from SetSQLProps below here.

            SetSQLProps()

            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Wraps the base SetDefaults so the three constructors that want defaults share one call;
        ''' the Boolean constructor skips it.
        ''' </summary>
        Private Sub InitSetDefaults()

            SetDefaults()

        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key value. MarkNew is not called, so LoadByKey
        ''' decides the record's loaded state. Defaults are set before loading so that loaded values
        ''' replace them.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)

            ' Call Sub SetSQLProps() To Initialize the Class, or do it manually
            ' by editing/pasting the code from SetSQLProps below here.

            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by any column name and value, for example Columns.CodCurso with a course code. The
        ''' order of steps matches the key constructor.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)

            ' Call Sub SetSQLProps() To Initialize the Class, or do it manually
            ' by editing/pasting the code from SetSQLProps below here.

            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region " Schema and Query Accessor  "

		''' <summary>
		''' Shared entry point called by every constructor and by the Schema getter. It only
		''' forwards to GetTableSchema, which does nothing once the schema is initialized.
		''' </summary>
		Protected Shared Sub SetSQLProps()

			GetTableSchema()

		End Sub

		''' <summary>
		''' Builds the schema lazily when BaseSchema is still Nothing. This lets shared members such
		''' as CreateQuery and the typed column accessors work before any instance has been
		''' constructed.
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

			' Guard so the table definition is built and registered with the provider only once;
			' later calls reuse BaseSchema.
			If Not IsSchemaInitialized Then 

			' Binds the table to the provider by name. The AddSchema call below uses the same
			' name, so the table is registered on the provider it was built for.
			Dim schemaTable As TableSchema.Table = New TableSchema.Table("ME_CursosSuperiores", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            schemaTable.Columns = New TableSchema.TableColumnCollection
			schemaTable.SchemaName = "dbo" 

			'columns
            Dim Pk_CursoSuperior As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            Pk_CursoSuperior.ColumnName = "PK_CursoSuperior"
            Pk_CursoSuperior.DataType = DbType.Int32
            Pk_CursoSuperior.MaxLength = 0
            ' Identity column: Insert never assigns it and the database supplies the value, while
            ' Update must pass it to select the row.
            Pk_CursoSuperior.AutoIncrement = True
            Pk_CursoSuperior.IsNullable = False
            Pk_CursoSuperior.IsPrimaryKey = True
            Pk_CursoSuperior.IsForeignKey = False
            Pk_CursoSuperior.IsReadOnly = False
            schemaTable.Columns.Add(Pk_CursoSuperior)

            Dim CodUniv As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            CodUniv.ColumnName = "CodUniv"
            ' AnsiString with MaxLength 255 describes non-Unicode text of up to 255 characters.
            ' The other three text columns are declared the same way, and all four are nullable.
            CodUniv.DataType = DbType.AnsiString
            CodUniv.MaxLength = 255
            CodUniv.AutoIncrement = False
            CodUniv.IsNullable = True
            CodUniv.IsPrimaryKey = False
            CodUniv.IsForeignKey = False
            CodUniv.IsReadOnly = False
            schemaTable.Columns.Add(CodUniv)

            Dim CodCurso As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            CodCurso.ColumnName = "CodCurso"
            CodCurso.DataType = DbType.AnsiString
            CodCurso.MaxLength = 255
            CodCurso.AutoIncrement = False
            CodCurso.IsNullable = True
            CodCurso.IsPrimaryKey = False
            CodCurso.IsForeignKey = False
            CodCurso.IsReadOnly = False
            schemaTable.Columns.Add(CodCurso)

            Dim Curso As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            Curso.ColumnName = "Curso"
            Curso.DataType = DbType.AnsiString
            Curso.MaxLength = 255
            Curso.AutoIncrement = False
            Curso.IsNullable = True
            Curso.IsPrimaryKey = False
            Curso.IsForeignKey = False
            Curso.IsReadOnly = False
            schemaTable.Columns.Add(Curso)

            Dim GrauDiploma As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            GrauDiploma.ColumnName = "GrauDiploma"
            GrauDiploma.DataType = DbType.AnsiString
            GrauDiploma.MaxLength = 255
            GrauDiploma.AutoIncrement = False
            GrauDiploma.IsNullable = True
            GrauDiploma.IsPrimaryKey = False
            GrauDiploma.IsForeignKey = False
            GrauDiploma.IsReadOnly = False
            schemaTable.Columns.Add(GrauDiploma)

            ' Setting BaseSchema is what the Schema getter checks. AddSchema then registers the
            ' table with the provider under its table name.
            BaseSchema = schemaTable
			DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("ME_CursosSuperiores", schemaTable)
			End If
		End Sub

		Public Shared Function CreateQuery() As Query
			' Builds the query from Schema rather than BaseSchema, so calling this first still
			' triggers schema creation.
			Return New Query(Schema)
		End Function

#End Region

#Region " Props "

        ''' <summary>
        ''' XmlAttribute serializes the value as an attribute rather than an element. The Columns
        ''' entry holds the database spelling "PK_CursoSuperior", which differs in case from the
        ''' property name.
        ''' </summary>
        <XmlAttribute("Pk_CursoSuperior")> _
        Public Property [Pk_CursoSuperior]() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_CursoSuperior)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_CursoSuperior, value)
            End Set
        End Property

        <XmlAttribute("CodUniv")> _
        Public Property [CodUniv]() As String
            Get
                Return GetColumnValue(Of String)(Columns.CodUniv)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CodUniv, value)
            End Set
        End Property

        <XmlAttribute("CodCurso")> _
        Public Property [CodCurso]() As String
            Get
                Return GetColumnValue(Of String)(Columns.CodCurso)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CodCurso, value)
            End Set
        End Property

        <XmlAttribute("Curso")> _
        Public Property [Curso]() As String
            Get
                Return GetColumnValue(Of String)(Columns.Curso)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Curso, value)
            End Set
        End Property

        <XmlAttribute("GrauDiploma")> _
        Public Property [GrauDiploma]() As String
            Get
                Return GetColumnValue(Of String)(Columns.GrauDiploma)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.GrauDiploma, value)
            End Set
        End Property

#End Region

#Region " Shared Methods "

        ''' <summary>
        ''' Creates and saves a new row; the key is left unset because the column is an identity.
        ''' The user name passed to Save comes from the web request's user when an HttpContext
        ''' exists and from the thread's principal otherwise, so the method works in both web and
        ''' non-web hosts.
        ''' </summary>
        Public Shared Sub Insert(ByVal varCodUniv As String, ByVal varCodCurso As String, ByVal varCurso As String, ByVal varGrauDiploma As String)

            Dim item As New Me_CursosSuperiore()

            item.CodUniv = varCodUniv

            item.CodCurso = varCodCurso

            item.Curso = varCurso

            item.GrauDiploma = varGrauDiploma

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        ''' <summary>
        ''' Updates the row whose key is varPk_CursoSuperior without reading it first, so the record
        ''' holds only the values passed here.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_CursoSuperior As Integer, ByVal varCodUniv As String, ByVal varCodCurso As String, ByVal varCurso As String, ByVal varGrauDiploma As String)
            Dim item As New Me_CursosSuperiore()
            item.Pk_CursoSuperior = varPk_CursoSuperior
            item.CodUniv = varCodUniv
            item.CodCurso = varCodCurso
            item.Curso = varCurso
            item.GrauDiploma = varGrauDiploma
            ' The constructor marked the record as new. Clearing IsNew makes Save update the row
            ' by key instead of inserting a duplicate.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region " Typed Columns "

        ''' <summary>
        ''' Indexes 0 to 4 follow the order in which GetTableSchema adds columns, so reordering
        ''' those Add calls changes which column each accessor returns.
        ''' </summary>
        Public Shared ReadOnly Property [Pk_CursoSuperiorColumn]() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property [CodUnivColumn]() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property [CodCursoColumn]() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property [CursoColumn]() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property [GrauDiplomaColumn]() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

#End Region

#Region " Columns Struct "

        ''' <summary>
        ''' Column name constants used by the properties and usable with the name-and-value
        ''' constructor. The field x is there because a Visual Basic structure must declare at least
        ''' one instance member.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Pk_CursoSuperior As String = "PK_CursoSuperior"
            Public Shared CodUniv As String = "CodUniv"
            Public Shared CodCurso As String = "CodCurso"
            Public Shared Curso As String = "Curso"
            Public Shared GrauDiploma As String = "GrauDiploma"
        End Structure

#End Region

    End Class
End Namespace

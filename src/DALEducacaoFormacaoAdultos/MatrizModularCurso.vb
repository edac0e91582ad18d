' Maps the dbo.C_MatrizModularCurso table onto a SubSonic active record, with a list type for sets
' of these records. Each row pairs a required Fk_Curso, pointing at C_Curso, with a required
' Fk_Modulo, pointing at C_Modulo, under an auto-increment Pk_Matriz. The record builds its column
' schema once into the shared BaseSchema and registers it with the SubSonicProviderEFA provider.
' Every constructor and the Schema property go through that step first. Properties then read and
' write columns by the names in Columns, Insert and Update save under the caller's identity name,
' and the list's Filter prunes loaded items in memory.
Option Strict Off
Option Explicit On
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Namespace LorroTix.DALEducacaoFormacaoAdultos
    ''' <summary>
    ''' Controller class for C_MatrizModularCurso
    ''' </summary>
    <System.Serializable()> _
    Public Class MatrizModularCursoCollection
        Inherits ActiveList(Of MatrizModularCurso, MatrizModularCursoCollection)
        Public Sub New()
        End Sub


        ''' <summary>
        ''' Removes from this same list, not a copy, every loaded item that fails an Equals where
        ''' clause, then returns it; clauses with any other comparison are ignored. Each ColumnName
        ''' must name a readable public property, which the Columns names do, since values are
        ''' fetched by reflection. Example: items with Fk_Curso 7, 2, 7, 9 and a clause Fk_Curso = 7
        ''' leave the two 7s. Object.Equals compares boxed values, so a Long 7 clause against the
        ''' Integer property removes every item.
        ''' </summary>
        Public Function Filter() As MatrizModularCursoCollection
            ' Walks backwards so removing the current item does not shift the indexes still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As MatrizModularCurso = Me(i)
                For Each whereClause As Where In Me.wheres
                    ' Reset for each clause; once one clause fails the item is removed and Exit
                    ' For stops testing further clauses against an item already gone.
                    Dim removeItem As Boolean = False
                    Dim prop = item.GetType.GetProperty(whereClause.ColumnName)
                    If prop.CanRead Then
                        Dim val = prop.GetValue(item, Nothing)
                        Select Case whereClause.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, whereClause.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function


    End Class

    ''' <summary>
    ''' Active Record object for C_MatrizModularCurso
    ''' </summary>
    <System.Serializable()> _
    Public Class MatrizModularCurso
        Inherits ActiveRecord(Of MatrizModularCurso)
        #Region ".ctors and Default Settings"

        ''' <summary>
        ''' The schema is built before SetDefaults and MarkNew so the shared column list exists when
        ''' defaults are applied to the new, unsaved record.
        ''' </summary>
        Public Sub New()
            Me.SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Skips SetDefaults; ForceDefaults runs only when useDatabaseDefaults is True, and the
        ''' record is marked new either way.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
            Me.SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        Private Sub InitSetDefaults()
            Me.SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose Pk_Matriz equals keyID, after the schema is in place.
        ''' </summary>
        Public Sub New(keyID As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        Public Sub New(columnName As String, columnValue As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        #End Region

        #Region "Schema and Query Accessor"

        ''' <summary>
        ''' Builds the schema on first use if no constructor has yet, so shared members such as
        ''' CreateQuery and the column accessors work without an instance.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If (BaseSchema Is Nothing) Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property
        ''' <summary>
        ''' Builds the table description only while IsSchemaInitialized is False, then stores it in
        ''' BaseSchema. Columns are added as Pk_Matriz, Fk_Curso, Fk_Modulo, and the accessors near
        ''' the end read them by positions 0 to 2, so this Add order must be kept.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("C_MatrizModularCurso", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_Matriz As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_Matriz.ColumnName = "Pk_Matriz"
                colvarPk_Matriz.DataType = DbType.Int32
                colvarPk_Matriz.MaxLength = 0
                ' Filled by the database, which is why Insert never sets it.
                colvarPk_Matriz.AutoIncrement = True
                colvarPk_Matriz.IsNullable = False
                colvarPk_Matriz.IsPrimaryKey = True
                colvarPk_Matriz.IsForeignKey = False
                colvarPk_Matriz.IsReadOnly = False
                schema.Columns.Add(colvarPk_Matriz)

                Dim colvarFk_Curso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Curso.ColumnName = "Fk_Curso"
                colvarFk_Curso.DataType = DbType.Int32
                colvarFk_Curso.MaxLength = 0
                colvarFk_Curso.AutoIncrement = False
                colvarFk_Curso.IsNullable = False
                colvarFk_Curso.IsPrimaryKey = False
                colvarFk_Curso.IsForeignKey = True
                colvarFk_Curso.IsReadOnly = False
                colvarFk_Curso.ForeignKeyTableName = "C_Curso"
                schema.Columns.Add(colvarFk_Curso)

                Dim colvarFk_Modulo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Modulo.ColumnName = "Fk_Modulo"
                colvarFk_Modulo.DataType = DbType.Int32
                colvarFk_Modulo.MaxLength = 0
                colvarFk_Modulo.AutoIncrement = False
                colvarFk_Modulo.IsNullable = False
                colvarFk_Modulo.IsPrimaryKey = False
                colvarFk_Modulo.IsForeignKey = True
                colvarFk_Modulo.IsReadOnly = False
                colvarFk_Modulo.ForeignKeyTableName = "C_Modulo"
                schema.Columns.Add(colvarFk_Modulo)

                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderEFA").AddSchema("C_MatrizModularCurso", schema)
            End If
        End Sub

        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

        #End Region

        #Region "Props"

          
        ''' <summary>
        ''' Each property reads and writes the column named in Columns and serializes as an XML
        ''' attribute of the same name.
        ''' </summary>
        <XmlAttribute("Pk_Matriz")> _
        Public Property Pk_Matriz() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Matriz)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_Matriz, value)
            End Set
        End Property
          
        <XmlAttribute("Fk_Curso")> _
        Public Property Fk_Curso() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Curso)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Curso, value)
            End Set
        End Property
          
        <XmlAttribute("Fk_Modulo")> _
        Public Property Fk_Modulo() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Modulo)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Modulo, value)
            End Set
        End Property

        #End Region

        #Region "ForeignKey Properties"

        #End Region

        #Region "Curso ActiveRecord Property"

        ''' <summary>
        ''' Every read runs Curso.FetchByID on Fk_Curso, returning a freshly fetched object each
        ''' time. The setter only copies value.Pk_Curso into Fk_Curso, so value must not be Nothing,
        ''' and the Curso itself is not saved.
        ''' </summary>
        Public Property Curso() As Curso
            Get
                Return Curso.FetchByID(Me.Fk_Curso)
            End Get
            Set(value As Curso)
                SetColumnValue("Fk_Curso", value.Pk_Curso)
            End Set
        End Property

        #End Region

        #Region "Modulo ActiveRecord Property"

        ''' <summary>
        ''' Same pattern as Curso: each read fetches by Fk_Modulo, and the setter only copies
        ''' Pk_Modulo from a non-Nothing value.
        ''' </summary>
        Public Property Modulo() As Modulo
            Get
                Return Modulo.FetchByID(Me.Fk_Modulo)
            End Get
            Set(value As Modulo)
                SetColumnValue("Fk_Modulo", value.Pk_Modulo)
            End Set
        End Property

        #End Region


        #Region ".ctors and Default Settings"


        #End Region

        #Region "Insert an item"

        ''' <summary>
        ''' Saves a new row with the two keys, leaving Pk_Matriz to the database. The name given to
        ''' Save is the web request's user when an HttpContext exists, otherwise the current thread
        ''' principal's name.
        ''' </summary>
        Public Shared Sub Insert(varFk_Curso As Integer, varFk_Modulo As Integer)
            Dim item As New MatrizModularCurso()

            item.Fk_Curso = varFk_Curso

            item.Fk_Modulo = varFk_Modulo


            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        #End Region

        #Region "Update an item"

        ''' <summary>
        ''' Writes all columns of the row with key varPk_Matriz without loading it first. Callers
        ''' must pass current values for any column they do not mean to change.
        ''' </summary>
        Public Shared Sub Update(varPk_Matriz As Integer, varFk_Curso As Integer, varFk_Modulo As Integer)
            Dim item As New MatrizModularCurso()

            item.Pk_Matriz = varPk_Matriz

            item.Fk_Curso = varFk_Curso

            item.Fk_Modulo = varFk_Modulo

            ' Marking the record not new makes Save update the existing row instead of inserting
            ' one.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        #End Region

        #Region "Schema Accessor"

        ''' <summary>
        ''' These accessors depend on the Add order in GetTableSchema, since they index
        ''' Schema.Columns by position.
        ''' </summary>
        Public Shared ReadOnly Property Pk_MatrizColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        Public Shared ReadOnly Property Fk_CursoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        Public Shared ReadOnly Property Fk_ModuloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
#End Region

        #Region "Columns Struct"
        ''' <summary>
        ''' Each name equals both the schema ColumnName and the property name, which lets Where
        ''' clauses built from these names work with Filter's reflection lookup.
        ''' </summary>
        Public Structure Columns
        Public x As Integer
        Public Shared Pk_Matriz As String = "Pk_Matriz"
        Public Shared Fk_Curso As String = "Fk_Curso"
        Public Shared Fk_Modulo As String = "Fk_Modulo"
        End Structure

        #End Region


    End Class
End Namespace

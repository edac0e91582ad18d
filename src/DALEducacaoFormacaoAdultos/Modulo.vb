' Maps the dbo.C_Modulo table onto a SubSonic active record, with a list type for sets of these
' records. A row has required keys to C_Nivel and C_Disciplina, a required CodigoDesignativo of up
' to 50 ANSI characters, an Integer CargaHoraria and an optional Designacao of up to 500
' characters. The schema is built once into the shared BaseSchema and registered with the
' SubSonicProviderEFA provider before constructors, Schema or CreateQuery use it. Properties go
' through the Columns names, and Insert and Update save under the caller's identity name.
' MatrizModularCursoRecords loads the link rows that point at this module, and the list's Filter
' prunes loaded items in memory.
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
    ''' Controller class for C_Modulo
    ''' </summary>
    <System.Serializable()> _
    Public Class ModuloCollection
        Inherits ActiveList(Of Modulo, ModuloCollection)
        Public Sub New()
        End Sub


        ''' <summary>
        ''' Removes from this same list every loaded item that fails an Equals where clause and
        ''' returns it; other comparisons are ignored. ColumnName must be a readable public property
        ''' name, as the Columns names are. Example: items with Fk_Nivel 1, 3, 1 and a clause
        ''' Fk_Nivel = 1 keep two items. A clause value of another type, such as the string "1" for
        ''' an Integer column, fails Object.Equals and removes every item.
        ''' </summary>
        Public Function Filter() As ModuloCollection
            ' Iterates from the end so a removal does not skip the next item.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Modulo = Me(i)
                For Each whereClause As Where In Me.wheres
                    ' Tracks only the current clause; the first failing clause removes the item,
                    ' and Exit For keeps later clauses from testing it again.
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
    ''' Active Record object for C_Modulo
    ''' </summary>
    <System.Serializable()> _
    Public Class Modulo
        Inherits ActiveRecord(Of Modulo)
        #Region ".ctors and Default Settings"

        ''' <summary>
        ''' The schema is set up first so SetDefaults and MarkNew have the column list when
        ''' preparing this unsaved record.
        ''' </summary>
        Public Sub New()
            Me.SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Leaves out SetDefaults; database defaults are applied through ForceDefaults only when
        ''' requested, and the record is marked new in both cases.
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
        ''' Loads the row with this Pk_Modulo after the schema exists.
        ''' </summary>
        Public Sub New(keyID As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName is expected to be one of the Columns names.
        ''' </summary>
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
        ''' Lazily builds the schema so shared helpers can be called before any instance exists.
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
        ''' Runs the build only while IsSchemaInitialized is False and keeps the result in
        ''' BaseSchema. Columns are added in the order Pk_Modulo, Fk_Nivel, Fk_Disciplina,
        ''' CodigoDesignativo, CargaHoraria, Designacao. The accessors at the end read them by
        ''' positions 0 to 5, so reordering these Add calls would make them return the wrong column.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("C_Modulo", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_Modulo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_Modulo.ColumnName = "Pk_Modulo"
                colvarPk_Modulo.DataType = DbType.Int32
                colvarPk_Modulo.MaxLength = 0
                ' Assigned by the database, so Insert does not set it.
                colvarPk_Modulo.AutoIncrement = True
                colvarPk_Modulo.IsNullable = False
                colvarPk_Modulo.IsPrimaryKey = True
                colvarPk_Modulo.IsForeignKey = False
                colvarPk_Modulo.IsReadOnly = False
                schema.Columns.Add(colvarPk_Modulo)

                Dim colvarFk_Nivel As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Nivel.ColumnName = "Fk_Nivel"
                colvarFk_Nivel.DataType = DbType.Int32
                colvarFk_Nivel.MaxLength = 0
                colvarFk_Nivel.AutoIncrement = False
                colvarFk_Nivel.IsNullable = False
                colvarFk_Nivel.IsPrimaryKey = False
                colvarFk_Nivel.IsForeignKey = True
                colvarFk_Nivel.IsReadOnly = False
                colvarFk_Nivel.ForeignKeyTableName = "C_Nivel"
                schema.Columns.Add(colvarFk_Nivel)

                Dim colvarFk_Disciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Disciplina.ColumnName = "Fk_Disciplina"
                colvarFk_Disciplina.DataType = DbType.Int32
                colvarFk_Disciplina.MaxLength = 0
                colvarFk_Disciplina.AutoIncrement = False
                colvarFk_Disciplina.IsNullable = False
                colvarFk_Disciplina.IsPrimaryKey = False
                colvarFk_Disciplina.IsForeignKey = True
                colvarFk_Disciplina.IsReadOnly = False
                colvarFk_Disciplina.ForeignKeyTableName = "C_Disciplina"
                schema.Columns.Add(colvarFk_Disciplina)

                Dim colvarCodigoDesignativo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCodigoDesignativo.ColumnName = "CodigoDesignativo"
                ' AnsiString with MaxLength 50; Designacao below is also AnsiString, with 500 and
                ' nullable.
                colvarCodigoDesignativo.DataType = DbType.AnsiString
                colvarCodigoDesignativo.MaxLength = 50
                colvarCodigoDesignativo.AutoIncrement = False
                colvarCodigoDesignativo.IsNullable = False
                colvarCodigoDesignativo.IsPrimaryKey = False
                colvarCodigoDesignativo.IsForeignKey = False
                colvarCodigoDesignativo.IsReadOnly = False
                schema.Columns.Add(colvarCodigoDesignativo)

                Dim colvarCargaHoraria As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCargaHoraria.ColumnName = "CargaHoraria"
                colvarCargaHoraria.DataType = DbType.Int32
                colvarCargaHoraria.MaxLength = 0
                colvarCargaHoraria.AutoIncrement = False
                colvarCargaHoraria.IsNullable = False
                colvarCargaHoraria.IsPrimaryKey = False
                colvarCargaHoraria.IsForeignKey = False
                colvarCargaHoraria.IsReadOnly = False
                schema.Columns.Add(colvarCargaHoraria)

                Dim colvarDesignacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDesignacao.ColumnName = "Designacao"
                colvarDesignacao.DataType = DbType.AnsiString
                colvarDesignacao.MaxLength = 500
                colvarDesignacao.AutoIncrement = False
                ' Designacao is the only nullable column here, so its String property can come
                ' back as Nothing.
                colvarDesignacao.IsNullable = True
                colvarDesignacao.IsPrimaryKey = False
                colvarDesignacao.IsForeignKey = False
                colvarDesignacao.IsReadOnly = False
                schema.Columns.Add(colvarDesignacao)

                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderEFA").AddSchema("C_Modulo", schema)
            End If
        End Sub

        ''' <summary>
        ''' Creates a new query over this table on each call, reaching the schema through Schema so
        ''' it is built if needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

        #End Region

        #Region "Props"

          
        ''' <summary>
        ''' Each property reads and writes the column named in Columns and serializes as an XML
        ''' attribute of that name.
        ''' </summary>
        <XmlAttribute("Pk_Modulo")> _
        Public Property Pk_Modulo() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Modulo)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_Modulo, value)
            End Set
        End Property
          
        <XmlAttribute("Fk_Nivel")> _
        Public Property Fk_Nivel() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Nivel)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Nivel, value)
            End Set
        End Property
          
        <XmlAttribute("Fk_Disciplina")> _
        Public Property Fk_Disciplina() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Disciplina)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Disciplina, value)
            End Set
        End Property
          
        <XmlAttribute("CodigoDesignativo")> _
        Public Property CodigoDesignativo() As String
            Get
                Return GetColumnValue(Of String)(Columns.CodigoDesignativo)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CodigoDesignativo, value)
            End Set
        End Property
          
        <XmlAttribute("CargaHoraria")> _
        Public Property CargaHoraria() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.CargaHoraria)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.CargaHoraria, value)
            End Set
        End Property
          
        <XmlAttribute("Designacao")> _
        Public Property Designacao() As String
            Get
                Return GetColumnValue(Of String)(Columns.Designacao)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Designacao, value)
            End Set
        End Property

        #End Region

        #Region "ForeignKey Properties"

        ''' <summary>
        ''' Runs a new query on every call, loading each MatrizModularCurso row whose Fk_Modulo
        ''' equals this record's Pk_Modulo. On an unsaved record the key has not been assigned by
        ''' the database, so the result matches that unassigned value rather than real links.
        ''' </summary>
        Public Function MatrizModularCursoRecords() As MatrizModularCursoCollection
            Return New MatrizModularCursoCollection().Where(MatrizModularCurso.Columns.Fk_Modulo, Pk_Modulo).Load()
        End Function


        #End Region

        #Region "Nivel ActiveRecord Property"

        ''' <summary>
        ''' Every read calls Nivel.FetchByID with Fk_Nivel, so each access fetches again. The setter
        ''' copies only value.Pk_Nivel into Fk_Nivel, which requires a non-Nothing value and saves
        ''' nothing on the Nivel.
        ''' </summary>
        Public Property Nivel() As Nivel
            Get
                Return Nivel.FetchByID(Me.Fk_Nivel)
            End Get
            Set(value As Nivel)
                SetColumnValue("Fk_Nivel", value.Pk_Nivel)
            End Set
        End Property

        #End Region

        #Region "Disciplina ActiveRecord Property"

        ''' <summary>
        ''' Same as Nivel: each read fetches by Fk_Disciplina, and the setter needs a non-Nothing
        ''' value and copies only its Pk_Disciplina.
        ''' </summary>
        Public Property Disciplina() As Disciplina
            Get
                Return Disciplina.FetchByID(Me.Fk_Disciplina)
            End Get
            Set(value As Disciplina)
                SetColumnValue("Fk_Disciplina", value.Pk_Disciplina)
            End Set
        End Property

        #End Region


        #Region ".ctors and Default Settings"


        #End Region

        #Region "Insert an item"

        ''' <summary>
        ''' Creates and saves a new row from the five values, leaving Pk_Modulo to the database;
        ''' varDesignacao may be Nothing, since that column is nullable.
        ''' </summary>
        Public Shared Sub Insert(varFk_Nivel As Integer, varFk_Disciplina As Integer, varCodigoDesignativo As String, varCargaHoraria As Integer, varDesignacao As String)
            Dim item As New Modulo()

            item.Fk_Nivel = varFk_Nivel

            item.Fk_Disciplina = varFk_Disciplina

            item.CodigoDesignativo = varCodigoDesignativo

            item.CargaHoraria = varCargaHoraria

            item.Designacao = varDesignacao


            ' Uses the web request's user name when an HttpContext is present, otherwise the name
            ' of the current thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        #End Region

        #Region "Update an item"

        ''' <summary>
        ''' Replaces every column of the row keyed by varPk_Modulo without reading it first. Callers
        ''' must pass present values for columns they want kept.
        ''' </summary>
        Public Shared Sub Update(varPk_Modulo As Integer, varFk_Nivel As Integer, varFk_Disciplina As Integer, varCodigoDesignativo As String, varCargaHoraria As Integer, varDesignacao As String)
            Dim item As New Modulo()

            item.Pk_Modulo = varPk_Modulo

            item.Fk_Nivel = varFk_Nivel

            item.Fk_Disciplina = varFk_Disciplina

            item.CodigoDesignativo = varCodigoDesignativo

            item.CargaHoraria = varCargaHoraria

            item.Designacao = varDesignacao

            ' Marking the record not new makes Save update row varPk_Modulo instead of inserting.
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
        ''' These accessors index Schema.Columns by the Add order in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ModuloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        Public Shared ReadOnly Property Fk_NivelColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        Public Shared ReadOnly Property CodigoDesignativoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        Public Shared ReadOnly Property CargaHorariaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
#End Region

        #Region "Columns Struct"
        ''' <summary>
        ''' Each name matches both the schema ColumnName and the property name. That match lets
        ''' Where clauses from these names work in Filter, and lets MatrizModularCursoRecords use
        ''' MatrizModularCurso.Columns.Fk_Modulo.
        ''' </summary>
        Public Structure Columns
        Public x As Integer
        Public Shared Pk_Modulo As String = "Pk_Modulo"
        Public Shared Fk_Nivel As String = "Fk_Nivel"
        Public Shared Fk_Disciplina As String = "Fk_Disciplina"
        Public Shared CodigoDesignativo As String = "CodigoDesignativo"
        Public Shared CargaHoraria As String = "CargaHoraria"
        Public Shared Designacao As String = "Designacao"
        End Structure

        #End Region

        Public Sub SetPKValues()
        End Sub

        ''' <summary>
        ''' Calls the parameterless Save, so unlike Insert and Update no identity name is passed,
        ''' and related rows such as MatrizModularCursoRecords are not saved.
        ''' </summary>
        Public Sub DeepSave()
            Save()
        End Sub
    End Class
End Namespace

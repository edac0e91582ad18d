' Maps the CA_SintesesDominiosFinal table of the "SubSonicProviderEnsinoBasico" provider to a
' SubSonic ActiveRecord. Each property reads or writes one column, using the names kept in the
' Columns structure. The table schema is built once on first use and registered with the provider,
' so every constructor builds it before it sets defaults or loads a row. The shared Insert and
' Update helpers fill a fresh instance and save it under the current user's name. A separate list
' class holds records of another type and can prune itself in memory against its own where
' clauses.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports System.Data
Imports SubSonic
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations


Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the CA_SintesesDominiosFinal table.
    ''' </summary>
    <Serializable()>
    Public Class SintesesDominiosFinal
        Inherits ActiveRecord(Of SintesesDominiosFinal)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Starts a record for a new row: the schema must exist before SetDefaults can touch any
        ''' column, and MarkNew makes a later Save insert rather than update.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is False neither SetDefaults nor ForceDefaults runs, so the
        ''' columns start with no defaults at all; when True the database-side defaults are forced
        ''' instead of the generated ones.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Defaults are applied first and then replaced by the loaded row. MarkNew is not called,
        ''' so the loaded state decides whether Save updates.
        ''' </summary>
        Public Sub New(keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName is matched against the database column names, so the strings in Columns are
        ''' the safe values to pass.
        ''' </summary>
        Public Sub New(columnName As String, columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor and the Schema property pass through here, so no column access can
        ''' happen before the schema is registered.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Builds the schema lazily, which lets shared callers such as CreateQuery or the typed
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

        Private Shared Sub GetTableSchema()
            ' The IsSchemaInitialized guard makes the build run once per process; later calls
            ' reuse the registered schema.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("CA_SintesesDominiosFinal",
                    TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_StinteseDominiosFinal As New TableSchema.TableColumn(schema)
                ' The order in which columns are added is relied on by the typed column accessors
                ' below, which fetch them by position 0 through 9.
                colvarPk_StinteseDominiosFinal.ColumnName = "PK_StinteseDominiosFinal"
                colvarPk_StinteseDominiosFinal.DataType = DbType.Int32
                colvarPk_StinteseDominiosFinal.MaxLength = 0
                ' Auto-increment means the database assigns this key, which is why Insert never
                ' sets it.
                colvarPk_StinteseDominiosFinal.AutoIncrement = True
                colvarPk_StinteseDominiosFinal.IsNullable = False
                colvarPk_StinteseDominiosFinal.IsPrimaryKey = True
                colvarPk_StinteseDominiosFinal.IsForeignKey = False
                colvarPk_StinteseDominiosFinal.IsReadOnly = False
                schema.Columns.Add(colvarPk_StinteseDominiosFinal)

                Dim colvarFk_Aluno As New TableSchema.TableColumn(schema)
                colvarFk_Aluno.ColumnName = "FK_Aluno"
                colvarFk_Aluno.DataType = DbType.Int32
                colvarFk_Aluno.MaxLength = 0
                colvarFk_Aluno.AutoIncrement = False
                colvarFk_Aluno.IsNullable = False
                colvarFk_Aluno.IsPrimaryKey = False
                ' Although named as keys into other tables, these columns are declared as plain
                ' non-nullable integers here, with no foreign-key flag.
                colvarFk_Aluno.IsForeignKey = False
                colvarFk_Aluno.IsReadOnly = False
                schema.Columns.Add(colvarFk_Aluno)

                Dim colvarFk_Matricula As New TableSchema.TableColumn(schema)
                colvarFk_Matricula.ColumnName = "FK_Matricula"
                colvarFk_Matricula.DataType = DbType.Int32
                colvarFk_Matricula.MaxLength = 0
                colvarFk_Matricula.AutoIncrement = False
                colvarFk_Matricula.IsNullable = False
                colvarFk_Matricula.IsPrimaryKey = False
                colvarFk_Matricula.IsForeignKey = False
                colvarFk_Matricula.IsReadOnly = False
                schema.Columns.Add(colvarFk_Matricula)

                Dim colvarFk_Dominio As New TableSchema.TableColumn(schema)
                colvarFk_Dominio.ColumnName = "FK_Dominio"
                colvarFk_Dominio.DataType = DbType.Int32
                colvarFk_Dominio.MaxLength = 0
                colvarFk_Dominio.AutoIncrement = False
                colvarFk_Dominio.IsNullable = False
                colvarFk_Dominio.IsPrimaryKey = False
                colvarFk_Dominio.IsForeignKey = False
                colvarFk_Dominio.IsReadOnly = False
                schema.Columns.Add(colvarFk_Dominio)

                Dim colvarSinteseDominiosFinal As New TableSchema.TableColumn(schema)
                colvarSinteseDominiosFinal.ColumnName = "SinteseDominiosFinal"
                colvarSinteseDominiosFinal.DataType = DbType.AnsiString
                ' Nullable ANSI text limited to 4000 characters; this is the only free-text data
                ' column apart from the audit names.
                colvarSinteseDominiosFinal.MaxLength = 4000
                colvarSinteseDominiosFinal.AutoIncrement = False
                colvarSinteseDominiosFinal.IsNullable = True
                colvarSinteseDominiosFinal.IsPrimaryKey = False
                colvarSinteseDominiosFinal.IsForeignKey = False
                colvarSinteseDominiosFinal.IsReadOnly = False
                schema.Columns.Add(colvarSinteseDominiosFinal)

                Dim colvarAnoLectivo As New TableSchema.TableColumn(schema)
                colvarAnoLectivo.ColumnName = "AnoLectivo"
                colvarAnoLectivo.DataType = DbType.Int32
                colvarAnoLectivo.MaxLength = 0
                colvarAnoLectivo.AutoIncrement = False
                colvarAnoLectivo.IsNullable = False
                colvarAnoLectivo.IsPrimaryKey = False
                colvarAnoLectivo.IsForeignKey = False
                colvarAnoLectivo.IsReadOnly = False
                schema.Columns.Add(colvarAnoLectivo)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                ' The four audit columns are all nullable, which is why the date properties below
                ' need a sentinel for NULL.
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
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
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                ' BaseSchema is set before registration, so Schema returns this table even while
                ' the provider is being updated.
                BaseSchema = schema
                'add this schema to the provider
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_SintesesDominiosFinal", schema)
            End If
        End Sub

        ''' <summary>
        ''' Each call returns a new Query over the shared schema, so filters added to one query do
        ''' not leak into another.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' XmlAttribute makes each column serialize as an attribute with the given name rather than
        ''' as a child element.
        ''' </summary>
        <XmlAttribute("Pk_StinteseDominiosFinal")>
        Public Property Pk_StinteseDominiosFinal As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_StinteseDominiosFinal)
            End Get
            Set
                SetColumnValue(Columns.Pk_StinteseDominiosFinal, Value)
            End Set
        End Property

        <XmlAttribute("Fk_Aluno")>
        Public Property Fk_Aluno As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Aluno)
            End Get
            Set
                SetColumnValue(Columns.Fk_Aluno, Value)
            End Set
        End Property

        <XmlAttribute("Fk_Matricula")>
        Public Property Fk_Matricula As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Matricula)
            End Get
            Set
                SetColumnValue(Columns.Fk_Matricula, Value)
            End Set
        End Property

        <XmlAttribute("Fk_Dominio")>
        Public Property Fk_Dominio As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Dominio)
            End Get
            Set
                SetColumnValue(Columns.Fk_Dominio, Value)
            End Set
        End Property

        <XmlAttribute("SinteseDominiosFinal")>
        Public Property SinteseDominiosFinal As String
            Get
                ' Can return Nothing, because the column is nullable and the property is a
                ' reference type.
                Return GetColumnValue(Of String)(Columns.SinteseDominiosFinal)
            End Get
            Set
                SetColumnValue(Columns.SinteseDominiosFinal, Value)
            End Set
        End Property

        <XmlAttribute("AnoLectivo")>
        Public Property AnoLectivo As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.AnoLectivo)
            End Get
            Set
                SetColumnValue(Columns.AnoLectivo, Value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")>
        Public Property CreatedOn As DateTime
            Get
                ' A NULL CreatedOn is reported as 1 January 1900 instead of throwing. A row stored
                ' with NULL therefore reads back as 1900-01-01 while CreatedOnHasValue reads
                ' False, so check that flag to tell a real date from the sentinel.
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                Return If(temp Is Nothing, New DateTime(1900, 1, 1), temp.Value)
            End Get
            Set
                SetColumnValue(Columns.CreatedOn, Value)
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML. Setting it to False clears the column to NULL. Setting it to True
        ''' writes the 1900-01-01 sentinel only when the column is NULL, so an existing date such as
        ''' 2015-03-02 is left unchanged.
        ''' </summary>
        <XmlIgnore>
        Public Property CreatedOnHasValue As Boolean
            Get
                Dim conditionValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                Return conditionValue IsNot Nothing
            End Get
            Set
                Dim existingValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)

                If Value = False Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf Value And existingValue Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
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
                ' Same sentinel rule as CreatedOn: NULL reads as 1 January 1900.
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                Return If(temp Is Nothing, New DateTime(1900, 1, 1), temp.Value)
            End Get
            Set
                SetColumnValue(Columns.ModifiedOn, Value)
            End Set
        End Property

        ''' <summary>
        ''' Mirrors CreatedOnHasValue for ModifiedOn: False clears the column, and True fills the
        ''' sentinel only when the column is empty.
        ''' </summary>
        <XmlIgnore>
        Public Property ModifiedOnHasValue As Boolean
            Get
                Dim conditionValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                Return conditionValue IsNot Nothing
            End Get
            Set
                Dim existingValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)

                If Value = False Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf Value And existingValue Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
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

#End Region

#Region "Methods"

#Region "Insert, Update, Destroy"

        ''' <summary>
        ''' Fills every column except the auto-increment key and saves a new row. The DateTime
        ''' parameters are not nullable, so this helper cannot store NULL in the date columns.
        ''' </summary>
        Public Shared Sub Insert(varFk_Aluno As Integer, varFk_Matricula As Integer, varFk_Dominio As Integer, varSinteseDominiosFinal As String, varAnoLectivo As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            Dim item As New SintesesDominiosFinal()

            item.Fk_Aluno = varFk_Aluno

            item.Fk_Matricula = varFk_Matricula

            item.Fk_Dominio = varFk_Dominio

            item.SinteseDominiosFinal = varSinteseDominiosFinal

            item.AnoLectivo = varAnoLectivo

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Inside a web request the request's user name is used; otherwise the current thread
            ' principal's name is used, for example in a service or a test run.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub

        ''' <summary>
        ''' Builds a fresh, unloaded instance rather than reading the row first. Every column is
        ''' overwritten with the arguments, so callers must pass the current CreatedOn and CreatedBy
        ''' values or they will be replaced.
        ''' </summary>
        Public Shared Sub Update(varPk_StinteseDominiosFinal As Integer, varFk_Aluno As Integer, varFk_Matricula As Integer, varFk_Dominio As Integer, varSinteseDominiosFinal As String, varAnoLectivo As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            Dim item As New SintesesDominiosFinal()

            item.Pk_StinteseDominiosFinal = varPk_StinteseDominiosFinal

            item.Fk_Aluno = varFk_Aluno

            item.Fk_Matricula = varFk_Matricula

            item.Fk_Dominio = varFk_Dominio

            item.SinteseDominiosFinal = varSinteseDominiosFinal

            item.AnoLectivo = varAnoLectivo

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy


            ' Required: the parameterless constructor marked the item as new, and without this
            ' line Save would insert a duplicate row instead of updating the row with this key.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' These accessors return columns by position. For example, index 4 is SinteseDominiosFinal
        ''' only because it was the fifth column added in GetTableSchema, so inserting a column
        ''' there shifts every later index.
        ''' </summary>
        Public Shared ReadOnly Property Pk_StinteseDominiosFinalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DominioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property SinteseDominiosFinalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Holds the column names used by the property getters and setters; each string must match
        ''' the ColumnName given in GetTableSchema exactly.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer

            Public Shared Pk_StinteseDominiosFinal As String = "PK_StinteseDominiosFinal"
            Public Shared Fk_Aluno As String = "FK_Aluno"
            Public Shared Fk_Matricula As String = "FK_Matricula"
            Public Shared Fk_Dominio As String = "FK_Dominio"
            Public Shared SinteseDominiosFinal As String = "SinteseDominiosFinal"
            Public Shared AnoLectivo As String = "AnoLectivo"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region


    End Class
    ''' <summary>
    ''' Strongly-typed collection for the SintesesGlobaisFinalCadernetum class.
    ''' </summary>
    <Serializable()>
    Public Class SintesesGlobaisFinalCadernetumCollection
        Inherits ActiveList(Of SintesesGlobaisFinalCadernetum, SintesesGlobaisFinalCadernetumCollection)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Removes items in place that fail any where clause whose comparison is Equals, checking
        ''' each item against every clause in turn, and returns the same list.
        ''' </summary>
        Public Function Filter() As SintesesGlobaisFinalCadernetumCollection
            ' Walks from the last index down, so removing the current item cannot shift any item
            ' that has not yet been visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As SintesesGlobaisFinalCadernetum = Me(i)
                For Each colvalue As Where In Me.wheres
                    Dim remove As Boolean = False
                    ' The lookup ignores case, so a clause naming the column "anolectivo" still
                    ' finds a property named AnoLectivo.
                    Dim p As System.Reflection.PropertyInfo = item.GetType().GetProperty(colvalue.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If p.CanRead Then
                        Dim val As Object = p.GetValue(item, Nothing)
                        ' Only Equals clauses can remove an item; clauses with any other
                        ' comparison leave every item in place.
                        Select Case colvalue.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares type as well as value, so a boxed Integer
                                ' 5 on the item does not equal a Long 5 in the clause, and the
                                ' item is removed.
                                If Not Object.Equals([val], colvalue.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' Once the item is removed, its remaining clauses are skipped so it is not
                        ' removed a second time.
                        Exit For
                    End If
                Next
            Next
            ' Returns the list itself rather than a copy, so the caller's list is already filtered
            ' and the call can be chained.
            Return Me
        End Function

    End Class

End Namespace

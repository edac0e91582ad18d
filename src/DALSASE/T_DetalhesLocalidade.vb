' Maps the dbo table T_DetalhesLocalidade to a SubSonic ActiveRecord class, and adds an in-memory
' Filter to a collection type of another record class. The table schema is built once, on first
' use, by GetTableSchema. It is kept in BaseSchema and registered with the
' SubSonicProviderGallerex provider. Every constructor, the Schema property and CreateQuery pass
' through that step, so it runs before any column lookup. Typed properties read and write values
' by the names in the Columns structure, while the typed column accessors fetch columns by
' position. The shared Insert and Update methods build a fresh record from their arguments and
' save it under the name of the current web or thread user.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports SubSonic
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports System.Web
Imports System.Threading

Namespace LorroTix.DALSASE

    ''' <summary>
    ''' Strongly-typed collection for the DisponibilidadeSectorAnoEconomico class.
    ''' </summary>
    <Serializable()> _
    Public Class DisponibilidadeSectorAnoEconomicoCollection
        Inherits ActiveList(Of DisponibilidadeSectorAnoEconomico, DisponibilidadeSectorAnoEconomicoCollection)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Removes, in place, each item that fails any Equals condition in wheres, comparing the
        ''' item's public property of the same name with the condition's parameter. It returns this
        ''' same collection, so calls can be chained. With no conditions in wheres nothing is
        ''' removed.
        ''' </summary>
        Public Function Filter() As DisponibilidadeSectorAnoEconomicoCollection

            ' Walks backwards so that removing the current item does not shift the indexes of
            ' items still to be visited; a forward loop would skip the element after each removal.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As DisponibilidadeSectorAnoEconomico = Me(i)
                ' Conditions combine as AND: a single failing Equals condition is enough to drop
                ' the item.
                For Each whereItem As Where In wheres
                    Dim remove As Boolean = False
                    ' Property lookup is by column name among public instance members, ignoring
                    ' case, so a condition on "codigo" finds a property named Codigo.
                    Dim property_Renamed As Reflection.PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)

                    ' Properties without a getter are passed over, so a condition on them never
                    ' removes an item.
                    If Not property_Renamed.CanRead Then
                        Continue For
                    End If
                    Dim pValue = property_Renamed.GetValue(item, Nothing)
                    ' Only Comparison.Equals is acted on; a condition with any other comparison
                    ' leaves the item in place.
                    Select Case whereItem.Comparison

                        Case Comparison.Equals
                            ' Object.Equals on boxed values also compares types, so an Int64
                            ' parameter of 5 does not match an Integer property holding 5. A
                            ' Nothing property value matches only a Nothing parameter.
                            If Not Object.Equals(pValue, whereItem.ParameterValue) Then
                                remove = True

                            End If

                            Exit Select

                    End Select

                    ' Once the item is removed, Exit For stops checking its remaining conditions,
                    ' so the same item is never removed twice.
                    If remove Then
                        Me.Remove(item)
                        Exit For

                    End If

                Next
            Next

            Return Me

        End Function


    End Class

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the T_DetalhesLocalidade table.
    ''' </summary>
    <Serializable()> _
    Public Class DetalhesLocalidade
        Inherits ActiveRecord(Of DetalhesLocalidade)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record with the values from SetDefaults; MarkNew makes a later Save
        ''' insert a row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is True, ForceDefaults applies the column defaults; when False
        ''' no defaults are set at all, unlike the parameterless constructor. In both cases the
        ''' record is marked new.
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

        ''' <summary>
        ''' Loads the row whose primary key equals keyID, after the schema is ensured and defaults
        ''' are set. Unlike the other constructors, this one does not call MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a record by matching columnName against columnValue; columnName should be one of
        ''' the names in the Columns structure.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor calls this first, because property access and loading need the schema.
        ''' Repeated calls do no extra work once IsSchemaInitialized is set, since GetTableSchema
        ''' builds the schema only then.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Builds the schema lazily when BaseSchema is still Nothing, so shared callers such as
        ''' CreateQuery and the typed column accessors work before any instance exists.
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
        ''' Builds the column list, stores it in BaseSchema and registers it with the provider under
        ''' the table name. The order of the Add calls fixes each column's index:
        ''' Pk_DetalhesLocalidade is 0 and ModifiedBy is 10. The typed column accessors further down
        ''' rely on exactly these positions.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then

                'Schema declaration
                Dim schema As New TableSchema.Table("T_DetalhesLocalidade", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_DetalhesLocalidade As New TableSchema.TableColumn(schema)
                colvarPk_DetalhesLocalidade.ColumnName = "Pk_DetalhesLocalidade"
                colvarPk_DetalhesLocalidade.DataType = DbType.Int32
                colvarPk_DetalhesLocalidade.MaxLength = 0
                ' The key is generated by the database, which is why Insert never sets it.
                colvarPk_DetalhesLocalidade.AutoIncrement = True
                colvarPk_DetalhesLocalidade.IsNullable = False
                colvarPk_DetalhesLocalidade.IsPrimaryKey = True
                colvarPk_DetalhesLocalidade.IsForeignKey = False
                colvarPk_DetalhesLocalidade.IsReadOnly = False

                schema.Columns.Add(colvarPk_DetalhesLocalidade)

                Dim colvarCodigo As New TableSchema.TableColumn(schema)
                colvarCodigo.ColumnName = "Codigo"
                colvarCodigo.DataType = DbType.Int32
                colvarCodigo.MaxLength = 0
                colvarCodigo.AutoIncrement = False
                colvarCodigo.IsNullable = False
                colvarCodigo.IsPrimaryKey = False
                colvarCodigo.IsForeignKey = False
                colvarCodigo.IsReadOnly = False
                ' Default strings are SQL Server default expressions: ((0)) for the numeric
                ' columns and (getdate()) for the two timestamps.
                colvarCodigo.DefaultSetting = "((0))"

                schema.Columns.Add(colvarCodigo)

                Dim colvarLocalidade As New TableSchema.TableColumn(schema)
                colvarLocalidade.ColumnName = "Localidade"
                ' AnsiString with MaxLength 200 describes a non-Unicode text column of up to 200
                ' characters; Turma has the same shape.
                colvarLocalidade.DataType = DbType.AnsiString
                colvarLocalidade.MaxLength = 200
                colvarLocalidade.AutoIncrement = False
                colvarLocalidade.IsNullable = False
                colvarLocalidade.IsPrimaryKey = False
                colvarLocalidade.IsForeignKey = False
                colvarLocalidade.IsReadOnly = False

                schema.Columns.Add(colvarLocalidade)

                Dim colvarTarifaMenosQue12 As New TableSchema.TableColumn(schema)
                colvarTarifaMenosQue12.ColumnName = "TarifaMenosQue12"
                colvarTarifaMenosQue12.DataType = DbType.Double
                colvarTarifaMenosQue12.MaxLength = 0
                colvarTarifaMenosQue12.AutoIncrement = False
                colvarTarifaMenosQue12.IsNullable = False
                colvarTarifaMenosQue12.IsPrimaryKey = False
                colvarTarifaMenosQue12.IsForeignKey = False
                colvarTarifaMenosQue12.IsReadOnly = False
                colvarTarifaMenosQue12.DefaultSetting = "((0))"

                schema.Columns.Add(colvarTarifaMenosQue12)

                Dim colvarTarifaMaiorOuIgaulA12 As New TableSchema.TableColumn(schema)
                colvarTarifaMaiorOuIgaulA12.ColumnName = "TarifaMaiorOuIgaulA12"
                colvarTarifaMaiorOuIgaulA12.DataType = DbType.Double
                colvarTarifaMaiorOuIgaulA12.MaxLength = 0
                colvarTarifaMaiorOuIgaulA12.AutoIncrement = False
                colvarTarifaMaiorOuIgaulA12.IsNullable = False
                colvarTarifaMaiorOuIgaulA12.IsPrimaryKey = False
                colvarTarifaMaiorOuIgaulA12.IsForeignKey = False
                colvarTarifaMaiorOuIgaulA12.IsReadOnly = False
                colvarTarifaMaiorOuIgaulA12.DefaultSetting = "((0))"

                schema.Columns.Add(colvarTarifaMaiorOuIgaulA12)

                Dim colvarTurma As New TableSchema.TableColumn(schema)
                colvarTurma.ColumnName = "Turma"
                colvarTurma.DataType = DbType.AnsiString
                colvarTurma.MaxLength = 200
                colvarTurma.AutoIncrement = False
                colvarTurma.IsNullable = False
                colvarTurma.IsPrimaryKey = False
                colvarTurma.IsForeignKey = False
                colvarTurma.IsReadOnly = False

                schema.Columns.Add(colvarTurma)

                Dim colvarAnoLectivo As New TableSchema.TableColumn(schema)
                colvarAnoLectivo.ColumnName = "AnoLectivo"
                colvarAnoLectivo.DataType = DbType.Int32
                colvarAnoLectivo.MaxLength = 0
                colvarAnoLectivo.AutoIncrement = False
                colvarAnoLectivo.IsNullable = False
                colvarAnoLectivo.IsPrimaryKey = False
                colvarAnoLectivo.IsForeignKey = False
                colvarAnoLectivo.IsReadOnly = False
                colvarAnoLectivo.DefaultSetting = "((0))"

                schema.Columns.Add(colvarAnoLectivo)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = False
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                colvarCreatedOn.DefaultSetting = "(getdate())"

                schema.Columns.Add(colvarCreatedOn)

                Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = False
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                colvarModifiedOn.DefaultSetting = "(getdate())"

                schema.Columns.Add(colvarModifiedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 255
                colvarCreatedBy.AutoIncrement = False
                ' CreatedBy and ModifiedBy are the only columns marked nullable; every other
                ' column is declared not nullable.
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False

                schema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False

                schema.Columns.Add(colvarModifiedBy)

                ' BaseSchema is assigned here, so the Schema property stops calling SetSQLProps
                ' from now on.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("T_DetalhesLocalidade", schema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a SubSonic Query bound to this table's schema, building the schema first if
        ''' needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        ''' <summary>
        ''' Each property reads and writes the record's value under the matching Columns name.
        ''' XmlAttribute makes XML serialization emit it as an attribute with that same name.
        ''' </summary>
        <XmlAttribute("Pk_DetalhesLocalidade")> _
        Public Property Pk_DetalhesLocalidade() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_DetalhesLocalidade)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_DetalhesLocalidade, value)
            End Set
        End Property

        <XmlAttribute("Codigo")> _
        Public Property Codigo() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Codigo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Codigo, value)
            End Set
        End Property

        <XmlAttribute("Localidade")> _
        Public Property Localidade() As String
            Get
                Return GetColumnValue(Of String)(Columns.Localidade)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Localidade, value)
            End Set
        End Property

        <XmlAttribute("TarifaMenosQue12")> _
        Public Property TarifaMenosQue12() As Double
            Get
                Return GetColumnValue(Of Double)(Columns.TarifaMenosQue12)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TarifaMenosQue12, value)
            End Set
        End Property

        <XmlAttribute("TarifaMaiorOuIgaulA12")> _
        Public Property TarifaMaiorOuIgaulA12() As Double
            Get
                Return GetColumnValue(Of Double)(Columns.TarifaMaiorOuIgaulA12)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TarifaMaiorOuIgaulA12, value)
            End Set
        End Property

        <XmlAttribute("Turma")> _
        Public Property Turma() As String
            Get
                Return GetColumnValue(Of String)(Columns.Turma)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Turma, value)
            End Set
        End Property

        <XmlAttribute("AnoLectivo")> _
        Public Property AnoLectivo() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.AnoLectivo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoLectivo, value)
            End Set
        End Property

        ''' <summary>
        ''' Holds whatever the caller sets. Insert and Update copy it from their arguments
        ''' unchanged.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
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

#End Region


#Region "ActiveRecord Support Methods"

        ''' <summary>
        ''' Returns the SenhaPassCarreiraPublica records related to this DetalhesLocalidade
        ''' 
        ''' </summary>
        Public Function SenhaPassCarreiraPublicaRecords() As SenhaPassCarreiraPublicaCollection

            ' Builds a new collection, filters it on Fk_DetalhesLocalidade equal to this record's
            ' key and loads it. A new collection is created on each call, so the query runs again
            ' and nothing is cached.
            Return New SenhaPassCarreiraPublicaCollection().Where(SenhaPassCarreiraPublica.Columns.Fk_DetalhesLocalidade, Pk_DetalhesLocalidade).Load()
        End Function

#End Region

#Region "Insert & Update Methods"
#Region "Stored Procedure Params"

        ''' <summary>
        ''' Inserts a new row from the arguments, leaving the key to the database's auto-increment.
        ''' Save receives the web request's user name when an HttpContext exists and the thread
        ''' principal's name otherwise, so the method also runs outside a web request.
        ''' </summary>
        Public Shared Sub Insert(ByVal varCodigo As Integer, ByVal varLocalidade As String, ByVal varTarifaMenosQue12 As Double, ByVal varTarifaMaiorOuIgaulA12 As Double, ByVal varTurma As String, ByVal varAnoLectivo As Integer, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String)
            Dim item As New DetalhesLocalidade()

            item.Codigo = varCodigo

            item.Localidade = varLocalidade

            item.TarifaMenosQue12 = varTarifaMenosQue12

            item.TarifaMaiorOuIgaulA12 = varTarifaMaiorOuIgaulA12

            item.Turma = varTurma

            item.AnoLectivo = varAnoLectivo

            item.CreatedOn = varCreatedOn

            item.ModifiedOn = varModifiedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedBy = varModifiedBy

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites the row with key varPk_DetalhesLocalidade without loading it first. Every
        ''' column therefore takes the value passed in, CreatedOn and CreatedBy included.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_DetalhesLocalidade As Integer, ByVal varCodigo As Integer, ByVal varLocalidade As String, ByVal varTarifaMenosQue12 As Double, ByVal varTarifaMaiorOuIgaulA12 As Double, ByVal varTurma As String, ByVal varAnoLectivo As Integer, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String)
            Dim item As New DetalhesLocalidade()

            item.Pk_DetalhesLocalidade = varPk_DetalhesLocalidade

            item.Codigo = varCodigo

            item.Localidade = varLocalidade

            item.TarifaMenosQue12 = varTarifaMenosQue12

            item.TarifaMaiorOuIgaulA12 = varTarifaMaiorOuIgaulA12

            item.Turma = varTurma

            item.AnoLectivo = varAnoLectivo

            item.CreatedOn = varCreatedOn

            item.ModifiedOn = varModifiedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedBy = varModifiedBy

            ' Clearing IsNew makes Save issue an update keyed on Pk_DetalhesLocalidade; without it
            ' Save would treat the record as new and insert a row.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region
#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' The typed accessors index Schema.Columns by position. For example, TurmaColumn returns
        ''' index 5 because Turma is the sixth column added in GetTableSchema. Reordering those Add
        ''' calls would make these accessors return the wrong columns.
        ''' </summary>
        Public Shared ReadOnly Property Pk_DetalhesLocalidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property CodigoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property LocalidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property TarifaMenosQue12Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property TarifaMaiorOuIgaulA12Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Shared column names used as keys by the typed properties and in query conditions. Each
        ''' must equal a ColumnName set in GetTableSchema, since GetColumnValue and SetColumnValue
        ''' look values up by these strings.
        ''' </summary>
        Public Structure Columns

            Dim x As Int32

            Public Shared Pk_DetalhesLocalidade As String = "Pk_DetalhesLocalidade"

            Public Shared Codigo As String = "Codigo"

            Public Shared Localidade As String = "Localidade"

            Public Shared TarifaMenosQue12 As String = "TarifaMenosQue12"

            Public Shared TarifaMaiorOuIgaulA12 As String = "TarifaMaiorOuIgaulA12"

            Public Shared Turma As String = "Turma"

            Public Shared AnoLectivo As String = "AnoLectivo"

            Public Shared CreatedOn As String = "CreatedOn"

            Public Shared ModifiedOn As String = "ModifiedOn"

            Public Shared CreatedBy As String = "CreatedBy"

            Public Shared ModifiedBy As String = "ModifiedBy"

        End Structure

#End Region


        Public Sub SetPKValues()
        End Sub
#Region "Deep Save"

        ''' <summary>
        ''' Saves only this record through the base Save with no user name; related
        ''' SenhaPassCarreiraPublica rows are not saved here.
        ''' </summary>
        Public Sub DeepSave()
            Save()
        End Sub
#End Region
    End Class
End Namespace

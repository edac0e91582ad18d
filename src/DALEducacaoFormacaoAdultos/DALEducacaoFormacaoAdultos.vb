' Defines SubSonic ActiveRecord classes and typed collections for tables reached through the
' "SubSonicProviderEFA" provider. Each record class builds its table schema once, registers it
' with the provider, and exposes one typed property per column, read and written through
' GetColumnValue and SetColumnValue. Every constructor builds the schema first, because column
' access and loading depend on it. The shared Insert and Update methods fill a fresh record and
' pass the current user's name to Save. Each collection's Filter trims already-loaded items
' against its equality Where clauses in memory, without querying the database again.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports System.Threading
Imports System.Xml.Serialization
Imports LorroTix

Namespace LorroTix.DALEducacaoFormacaoAdultos
#Region "ModuloTurma_AprenderComAutonomiaCollection"
    <Serializable()> _
Public Class ModuloTurma_AprenderComAutonomiaCollection
        Inherits ActiveList(Of ModuloTurma_AprenderComAutonomia, ModuloTurma_AprenderComAutonomiaCollection)
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Removes from this list, in place, every item that fails any Equals clause in wheres, and
        ''' returns the same instance. Clauses with any other comparison never remove an item.
        ''' Values are compared with Object.Equals on boxed values, so both type and value must
        ''' match: an Integer 1 and a Long 1 are not equal. For example, with one clause Turno = 1
        ''' and items whose Turno values are 1, 2 and 1, only the middle item is removed.
        ''' </summary>
        Public Function Filter() As ModuloTurma_AprenderComAutonomiaCollection
            ' The loop runs from the last index down so that removing an item does not shift the
            ' items still to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ModuloTurma_AprenderComAutonomia = Me(i)
                For Each col As SubSonic.Where In Me.wheres
                    ' The flag is reset for each clause, so any single failing clause is enough to
                    ' remove the item.
                    Dim removeItem As Boolean = False
                    ' The clause's column name is resolved as a property name on the item, so it
                    ' must match the property exactly.
                    Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName)
                    If prop.CanRead Then
                        Dim testValue As Object = prop.GetValue(item, Nothing)
                        If col.Comparison = SubSonic.Comparison.Equals Then
                            Dim val = col.ParameterValue
                            If Not Object.Equals(testValue, val) Then
                                removeItem = True
                            End If
                        End If
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        ' The item is already gone, so the remaining clauses are not checked
                        ' against it.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class
#End Region

#Region "ModuloTurma_AprenderComAutonomia"
    <Serializable()> _
Public Class ModuloTurma_AprenderComAutonomia
        Inherits ActiveRecord(Of ModuloTurma_AprenderComAutonomia)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record with SetDefaults applied and marks it new, so a later Save
        ''' inserts a row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is False, neither SetDefaults nor ForceDefaults runs, so the
        ''' columns start without defaults. The record is marked new in both cases.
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
        ''' Applies defaults first, then overwrites them with the row whose primary key equals
        ''' keyID.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row whose named column equals columnValue, after applying defaults.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Called first in every constructor, so the shared schema exists before any column value
        ''' is read or set.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema on first access when BaseSchema is still Nothing. This lets shared
        ''' members such as CreateQuery and the column accessors work before any instance has been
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
        ''' Runs its body only while the schema is not initialized, so later calls do nothing. The
        ''' order in which columns are added fixes their positions, and the column accessors further
        ''' down rely on those positions.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("M_ModuloTurma_AprenderComAutonomia", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                ' Pk_ModuloTurmaAprenderComAutonomia
                Dim colvarPkModuloTurmaAprenderComAutonomia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPkModuloTurmaAprenderComAutonomia.ColumnName = "Pk_ModuloTurmaAprenderComAutonomia"
                colvarPkModuloTurmaAprenderComAutonomia.DataType = DbType.Int32
                colvarPkModuloTurmaAprenderComAutonomia.MaxLength = 0
                ' The key is auto-incremented, so Insert leaves it unset and the database assigns
                ' the value.
                colvarPkModuloTurmaAprenderComAutonomia.AutoIncrement = True
                colvarPkModuloTurmaAprenderComAutonomia.IsNullable = False
                colvarPkModuloTurmaAprenderComAutonomia.IsPrimaryKey = True
                colvarPkModuloTurmaAprenderComAutonomia.IsForeignKey = False
                colvarPkModuloTurmaAprenderComAutonomia.IsReadOnly = False
                schema.Columns.Add(colvarPkModuloTurmaAprenderComAutonomia)

                ' Fk_Turma
                Dim colvarFkTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkTurma.ColumnName = "Fk_Turma"
                colvarFkTurma.DataType = DbType.Int32
                colvarFkTurma.MaxLength = 0
                colvarFkTurma.AutoIncrement = False
                colvarFkTurma.IsNullable = False
                colvarFkTurma.IsPrimaryKey = False
                ' Fk_Turma is declared with IsForeignKey False even though its name suggests a
                ' reference. As far as the schema is concerned, it is a plain integer column.
                colvarFkTurma.IsForeignKey = False
                colvarFkTurma.IsReadOnly = False
                schema.Columns.Add(colvarFkTurma)

                ' Fk_Modulo_AprenderComAutonomia
                Dim colvarFkModuloAprenderComAutonomia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkModuloAprenderComAutonomia.ColumnName = "Fk_Modulo_AprenderComAutonomia"
                colvarFkModuloAprenderComAutonomia.DataType = DbType.Int32
                colvarFkModuloAprenderComAutonomia.MaxLength = 0
                colvarFkModuloAprenderComAutonomia.AutoIncrement = False
                colvarFkModuloAprenderComAutonomia.IsNullable = False
                colvarFkModuloAprenderComAutonomia.IsPrimaryKey = False
                colvarFkModuloAprenderComAutonomia.IsForeignKey = False
                colvarFkModuloAprenderComAutonomia.IsReadOnly = False
                schema.Columns.Add(colvarFkModuloAprenderComAutonomia)

                ' Turno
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


                ' BaseSchema is assigned before the schema is registered with the provider, so the
                ' Schema property finds it from here on.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEFA").AddSchema("M_ModuloTurma_AprenderComAutonomia", schema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a query bound to this table's schema. The Schema property guarantees the schema
        ''' exists first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' The XmlAttribute makes each column serialize as an attribute that has the column's name.
        ''' </summary>
        <XmlAttribute("Pk_ModuloTurmaAprenderComAutonomia")> _
Public Property Pk_ModuloTurmaAprenderComAutonomia() As Integer
            Get
                ' The value is read from the record's column store by column name, not from a
                ' backing field.
                Return GetColumnValue(Of Integer)("Pk_ModuloTurmaAprenderComAutonomia")
            End Get
            Set(ByVal value As Integer)
                SetColumnValue("Pk_ModuloTurmaAprenderComAutonomia", value)
            End Set
        End Property

        <XmlAttribute("Fk_Turma")> _
Public Property Fk_Turma() As Integer
            Get
                Return GetColumnValue(Of Integer)("Fk_Turma")
            End Get
            Set(ByVal value As Integer)
                SetColumnValue("Fk_Turma", value)
            End Set
        End Property

        <XmlAttribute("Fk_Modulo_AprenderComAutonomia")> _
Public Property Fk_Modulo_AprenderComAutonomia() As Integer
            Get
                Return GetColumnValue(Of Integer)("Fk_Modulo_AprenderComAutonomia")
            End Get
            Set(ByVal value As Integer)
                SetColumnValue("Fk_Modulo_AprenderComAutonomia", value)
            End Set
        End Property

        <XmlAttribute("Turno")> _
Public Property Turno() As Integer
            Get
                Return GetColumnValue(Of Integer)("Turno")
            End Get
            Set(ByVal value As Integer)
                SetColumnValue("Turno", value)
            End Set
        End Property

#End Region

#Region "Inserir e Alterar"

        ''' <summary>
        ''' Builds a new record, so IsNew is True and Save inserts a row. The user name passed to
        ''' Save comes from the web request's user when an HttpContext exists, and otherwise from
        ''' the current thread's principal.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Turma As Integer, ByVal varFk_Modulo_AprenderComAutonomia As Integer, ByVal varTurno As Integer)
            Dim item As New ModuloTurma_AprenderComAutonomia()

            item.Fk_Turma = varFk_Turma
            item.Fk_Modulo_AprenderComAutonomia = varFk_Modulo_AprenderComAutonomia
            item.Turno = varTurno

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Writes without loading the row first. Every column is overwritten with the given values,
        ''' so any argument left at 0 is stored as 0.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_ModuloTurmaAprenderComAutonomia As Integer, ByVal varFk_Turma As Integer, ByVal varFk_Modulo_AprenderComAutonomia As Integer, ByVal varTurno As Integer)
            Dim item As New ModuloTurma_AprenderComAutonomia()

            item.Pk_ModuloTurmaAprenderComAutonomia = varPk_ModuloTurmaAprenderComAutonomia
            item.Fk_Turma = varFk_Turma
            item.Fk_Modulo_AprenderComAutonomia = varFk_Modulo_AprenderComAutonomia
            item.Turno = varTurno
            ' Clearing IsNew makes Save issue an update keyed on the primary key set above,
            ' instead of an insert.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Each column accessor indexes the schema by position, which matches the add order in
        ''' GetTableSchema: key 0, Fk_Turma 1, Fk_Modulo_AprenderComAutonomia 2, Turno 3. Reordering
        ''' the columns there would make these accessors return the wrong columns.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ModuloTurmaAprenderComAutonomiaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_Modulo_AprenderComAutonomiaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property TurnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        ''' <summary>
        ''' Holds the column names as shared strings. Where clauses and Filter use them to avoid
        ''' typing literal names.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Pk_ModuloTurmaAprenderComAutonomia As String = "Pk_ModuloTurmaAprenderComAutonomia"
            Public Shared Fk_Turma As String = "Fk_Turma"
            Public Shared Fk_Modulo_AprenderComAutonomia As String = "Fk_Modulo_AprenderComAutonomia"
            Public Shared Turno As String = "Turno"

        End Structure

#End Region


    End Class
#End Region

#Region "NivelCollection"
    <Serializable()> _
Public Class NivelCollection
        Inherits ActiveList(Of Nivel, NivelCollection)
        Public Sub New()
        End Sub


        ''' <summary>
        ''' Works the same way as the other Filter methods: it walks backwards, removes an item when
        ''' any Equals clause does not match, and checks other comparison types not at all.
        ''' </summary>
        Public Function Filter() As NivelCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Nivel = Me(i)
                For Each col As SubSonic.Where In Me.wheres
                    Dim removeItem As Boolean = False
                    Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName)
                    ' Each Where clause is matched to a Nivel property by name, for example
                    ' Pk_Nivel or Designacao.
                    If prop.CanRead Then
                        Dim testValue As Object = prop.GetValue(item, Nothing)
                        If col.Comparison = SubSonic.Comparison.Equals Then
                            Dim val = col.ParameterValue
                            If Not Object.Equals(testValue, val) Then
                                removeItem = True
                            End If
                        End If
                    End If
                    If removeItem Then
                        ' Removing by item rather than by index is fine here because the loop
                        ' walks downward.
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class
#End Region

#Region "Nivel"
    <Serializable()> _
Public Class Nivel
        Inherits ActiveRecord(Of Nivel)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Produces an unsaved Nivel with defaults applied, so Save inserts it.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' With False, no default values are applied before the record is marked new.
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
        ''' Loads the Nivel whose Pk_Nivel equals keyID.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a Nivel matched on any single column, for example Designacao.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region "Schema and Query Accessor"

        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds and registers the C_Nivel schema once. Pk_Nivel must remain first and Designacao
        ''' second, because the positional accessors depend on that order.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("C_Nivel", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                ' Pk_Nivel
                Dim colvarPkNivel As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPkNivel.ColumnName = "Pk_Nivel"
                colvarPkNivel.DataType = DbType.Int32
                colvarPkNivel.MaxLength = 0
                colvarPkNivel.AutoIncrement = True
                colvarPkNivel.IsNullable = False
                colvarPkNivel.IsPrimaryKey = True
                colvarPkNivel.IsForeignKey = False
                colvarPkNivel.IsReadOnly = False
                schema.Columns.Add(colvarPkNivel)

                ' Designacao
                Dim colvarDesignacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDesignacao.ColumnName = "Designacao"
                ' Designacao is a non-Unicode string column limited to 100 characters and cannot
                ' be null.
                colvarDesignacao.DataType = DbType.AnsiString
                colvarDesignacao.MaxLength = 100
                colvarDesignacao.AutoIncrement = False
                colvarDesignacao.IsNullable = False
                colvarDesignacao.IsPrimaryKey = False
                colvarDesignacao.IsForeignKey = False
                colvarDesignacao.IsReadOnly = False
                schema.Columns.Add(colvarDesignacao)


                ' Assigned before registration, so repeated Schema reads reuse this object.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEFA").AddSchema("C_Nivel", schema)
            End If
        End Sub

        ''' <summary>
        ''' Queries built here target C_Nivel through the provider that the schema was registered
        ''' with.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        <XmlAttribute("Pk_Nivel")> _
Public Property Pk_Nivel() As Integer
            Get
                Return GetColumnValue(Of Integer)("Pk_Nivel")
            End Get
            Set(ByVal value As Integer)
                SetColumnValue("Pk_Nivel", value)
            End Set
        End Property

        <XmlAttribute("Designacao")> _
Public Property Designacao() As String
            Get
                Return GetColumnValue(Of String)("Designacao")
            End Get
            Set(ByVal value As String)
                SetColumnValue("Designacao", value)
            End Set
        End Property

#End Region

#Region "PrimaryKey Methods"


        ''' <summary>
        ''' Runs a fresh database query on every call and returns the Modulo rows whose Fk_Nivel
        ''' equals this record's Pk_Nivel. On an unsaved record, Pk_Nivel holds whatever value it
        ''' was given, so the result depends on that value.
        ''' </summary>
        Public Function ModuloRecords() As ModuloCollection
            Return New ModuloCollection().Where(Modulo.Columns.Fk_Nivel, Pk_Nivel).Load()
        End Function

#End Region

#Region "Inserir e Alterar"

        ''' <summary>
        ''' Pk_Nivel is not set because the database generates it. The saved record is not returned,
        ''' so the caller cannot learn the new key from this method.
        ''' </summary>
        Public Shared Sub Insert(ByVal varDesignacao As String)
            Dim item As New Nivel()

            item.Designacao = varDesignacao

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites Designacao of the row with key varPk_Nivel without reading it first. Marking
        ''' the record as not new turns Save into an update.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_Nivel As Integer, ByVal varDesignacao As String)
            Dim item As New Nivel()

            item.Pk_Nivel = varPk_Nivel
            item.Designacao = varDesignacao
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Positional accessor. Index 0 is Pk_Nivel as added in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_NivelColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        ''' <summary>
        ''' Index 1 is Designacao, the second column added.
        ''' </summary>
        Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        ''' <summary>
        ''' Column-name strings for building Where clauses against C_Nivel.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Pk_Nivel As String = "Pk_Nivel"
            Public Shared Designacao As String = "Designacao"
        End Structure

#End Region

#Region "        Methods        "

        ''' <summary>
        ''' The body is empty, so calling it changes nothing.
        ''' </summary>
        Public Sub SetPKValues()
        End Sub

        ''' <summary>
        ''' Saves only this record. No related Modulo records are saved.
        ''' </summary>
        Public Sub DeepSave()
            Save()
        End Sub

#End Region
    End Class
#End Region

#Region "ProfessorModulo_AprenderComAutonomiaCollection"
    <Serializable()> _
Public Class ProfessorModulo_AprenderComAutonomiaCollection
        Inherits ActiveList(Of ProfessorModulo_AprenderComAutonomia, ProfessorModulo_AprenderComAutonomiaCollection)
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Uses the same in-memory trimming as the other collections. It returns this instance
        ''' after removing items that fail any Equals clause.
        ''' </summary>
        Public Function Filter() As ProfessorModulo_AprenderComAutonomiaCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ProfessorModulo_AprenderComAutonomia = Me(i)
                For Each col As SubSonic.Where In Me.wheres
                    Dim removeItem As Boolean = False
                    ' Clause column names are matched against this item type's properties.
                    Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName)
                    If prop.CanRead Then
                        Dim testValue As Object = prop.GetValue(item, Nothing)
                        ' Only equality clauses are evaluated. Other comparisons leave the item in
                        ' place.
                        If col.Comparison = SubSonic.Comparison.Equals Then
                            Dim val = col.ParameterValue
                            If Not Object.Equals(testValue, val) Then
                                removeItem = True
                            End If
                        End If
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        ' Leaves the clause loop once the item has been removed.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class
#End Region
End Namespace

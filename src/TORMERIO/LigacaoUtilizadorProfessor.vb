' Maps the D_LigacaoUtilizadorProfessor table, which holds an auto-increment key plus two required
' integer references. It also supplies a typed list of those records. The record class follows the
' same pattern as the other ActiveRecord wrappers: each constructor and each shared accessor
' builds and registers the three-column schema once, then reads and writes values by name through
' the Columns structure. The list's Filter method prunes already-loaded items in memory against
' the list's where conditions, matching them to record properties by reflection. Shared Insert and
' Update create or overwrite a row and save it under the current user's name.
Imports System
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Query
Imports SubSonic.DataService
Imports SubSonic.SqlFragment
Imports System.Collections.Generic

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' Strongly-typed collection for the LigacaoUtilizadorProfessor class.
    ''' </summary>
    <Serializable()> _
    Public Class LigacaoUtilizadorProfessorCollection
        Inherits ActiveList(Of LigacaoUtilizadorProfessor, LigacaoUtilizadorProfessorCollection)

#Region "Constructors"

        Public Sub New()

        End Sub

#End Region

#Region "Filters"


        ''' <summary>
        ''' Filters in memory rather than in the database. It removes each loaded item that fails
        ''' any where condition and returns the same list, so the call mutates the list and can be
        ''' chained.
        ''' </summary>
        Public Function Filter() As LigacaoUtilizadorProfessorCollection
            ' Walks backwards so that Remove only shifts items already visited. For example, with
            ' three items, removing index 2 leaves indexes 1 and 0 where the loop expects them.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As LigacaoUtilizadorProfessor = Me(i)
                For Each whereItem As Where In Me.wheres
                    Dim remove As Boolean = False
                    ' The lookup ignores case, so a where on "FK_Utilizador" finds the
                    ' Fk_Utilizador property.
                    Dim p As Reflection.PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)

                    If p.CanRead Then
                        Dim compare As Object = p.GetValue(item, Nothing)

                        ' Only Equals is handled. For any other comparison, remove stays False and
                        ' the item is kept. Object.Equals compares boxed values with their types,
                        ' so an Integer 5 against a Long 5 counts as unequal and removes the item.
                        Select Case whereItem.Comparison

                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(compare, whereItem.ParameterValue) Then
                                    remove = True
                                End If
                        End Select

                    End If
                    ' One failed condition is enough to drop the item, and its remaining wheres
                    ' are skipped. Conditions therefore combine with AND.
                    If remove Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next

            Next
            Return Me
        End Function

#End Region

    End Class
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the D_LigacaoUtilizadorProfessor table.
    ''' </summary>
    <Serializable()> _
    Public Class LigacaoUtilizadorProfessor
        Inherits ActiveRecord(Of LigacaoUtilizadorProfessor)

#Region "Default Settings"

#Region "Constructors"

        ''' <summary>
        ''' The constructors mirror those of the other records: a blank record marked new, an
        ''' optional ForceDefaults path, and loading by key or by column value.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub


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
            LoadByKey(keyID)
        End Sub

        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub


#End Region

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

#End Region

#Region "Schema Accessor"
        ''' <summary>
        ''' Both link columns are declared non-nullable, unlike the log table's references. That is
        ''' why their properties read plain Integer without HasValue partners.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaDef As New TableSchema.Table("D_LigacaoUtilizadorProfessor", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schemaDef.Columns = New TableSchema.TableColumnCollection()
                schemaDef.SchemaName = "dbo"
                'columns

                Dim colvarPkLigacaoUtilizadorProfessor As New TableSchema.TableColumn(schemaDef)
                ' The key is auto-increment, so Insert never sets it.
                colvarPkLigacaoUtilizadorProfessor.ColumnName = "PK_LigacaoUtilizadorProfessor"
                colvarPkLigacaoUtilizadorProfessor.DataType = DbType.Int32
                colvarPkLigacaoUtilizadorProfessor.MaxLength = 0
                colvarPkLigacaoUtilizadorProfessor.AutoIncrement = True
                colvarPkLigacaoUtilizadorProfessor.IsNullable = False
                colvarPkLigacaoUtilizadorProfessor.IsPrimaryKey = True
                colvarPkLigacaoUtilizadorProfessor.IsForeignKey = False
                colvarPkLigacaoUtilizadorProfessor.IsReadOnly = False

                schemaDef.Columns.Add(colvarPkLigacaoUtilizadorProfessor)

                Dim colvarFkUtilizador As New TableSchema.TableColumn(schemaDef)
                ' Both link columns are not nullable and carry no foreign-key flag, so the schema
                ' records no relation metadata.
                colvarFkUtilizador.ColumnName = "FK_Utilizador"
                colvarFkUtilizador.DataType = DbType.Int32
                colvarFkUtilizador.MaxLength = 0
                colvarFkUtilizador.AutoIncrement = False
                colvarFkUtilizador.IsNullable = False
                colvarFkUtilizador.IsPrimaryKey = False
                colvarFkUtilizador.IsForeignKey = False
                colvarFkUtilizador.IsReadOnly = False

                schemaDef.Columns.Add(colvarFkUtilizador)

                Dim colvarFkProfessor As New TableSchema.TableColumn(schemaDef)
                colvarFkProfessor.ColumnName = "FK_Professor"
                colvarFkProfessor.DataType = DbType.Int32
                colvarFkProfessor.MaxLength = 0
                colvarFkProfessor.AutoIncrement = False
                colvarFkProfessor.IsNullable = False
                colvarFkProfessor.IsPrimaryKey = False
                colvarFkProfessor.IsForeignKey = False
                colvarFkProfessor.IsReadOnly = False

                schemaDef.Columns.Add(colvarFkProfessor)


                BaseSchema = schemaDef
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_LigacaoUtilizadorProfessor", schemaDef)
            End If
        End Sub

#End Region

#Region "Query Accessor"
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Table Struct"
        ''' <summary>
        ''' Each name must equal a ColumnName in GetTableSchema. The field x exists only because a
        ''' structure needs an instance member.
        ''' </summary>
        Public Structure Columns

            Dim x As Integer

            Public Shared Pk_LigacaoUtilizadorProfessor As String = "PK_LigacaoUtilizadorProfessor"
            Public Shared Fk_Utilizador As String = "FK_Utilizador"
            Public Shared Fk_Professor As String = "FK_Professor"

        End Structure

#End Region

#Region "Properties"

        <XmlAttribute("Pk_LigacaoUtilizadorProfessor")> _
        Public Property Pk_LigacaoUtilizadorProfessor() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_LigacaoUtilizadorProfessor)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_LigacaoUtilizadorProfessor, value)
            End Set
        End Property


        <XmlAttribute("Fk_Utilizador")> _
        Public Property Fk_Utilizador() As Integer
            Get
                ' The getter reads the value as Integer directly, with no null handling, because
                ' the column was declared non-nullable.
                Return GetColumnValue(Of Integer)(Columns.Fk_Utilizador)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Utilizador, value)
            End Set
        End Property


        <XmlAttribute("Fk_Professor")> _
        Public Property Fk_Professor() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Professor)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Professor, value)
            End Set
        End Property

#End Region

#Region "Shared Insert"
        ''' <summary>
        ''' Creates and saves a new link. The database assigns the key, and the saving user comes
        ''' from the web request when there is one, or from the thread principal otherwise.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Utilizador As Integer, ByVal varFk_Professor As Integer)
            Dim item As New LigacaoUtilizadorProfessor()

            item.Fk_Utilizador = varFk_Utilizador

            item.Fk_Professor = varFk_Professor

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Shared Update"
        ''' <summary>
        ''' Overwrites both references of the row with key varPk_LigacaoUtilizadorProfessor without
        ''' loading it first. Resetting IsNew makes Save update that row instead of inserting a new
        ''' one.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_LigacaoUtilizadorProfessor As Integer, ByVal varFk_Utilizador As Integer, ByVal varFk_Professor As Integer)
            Dim item As New LigacaoUtilizadorProfessor()

            item.Pk_LigacaoUtilizadorProfessor = varPk_LigacaoUtilizadorProfessor

            item.Fk_Utilizador = varFk_Utilizador

            item.Fk_Professor = varFk_Professor

            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Indexes 0 to 2 follow the Add order in GetTableSchema: the key, then FK_Utilizador, then
        ''' FK_Professor.
        ''' </summary>
        Public Shared ReadOnly Property Pk_LigacaoUtilizadorProfessorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_UtilizadorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

#End Region

    End Class

End Namespace

' Maps the dbo.ME_TipoEstagio table to an ActiveRecord class with an integer identity key, a
' nullable integer CodTipo and a nullable ANSI string Tipo. Its collection adds an in-memory
' Filter driven by the collection's where clauses. Constructors call SetSQLProps first, which
' builds the schema once and registers it with the SubSonicProviderGalmelioPessoal provider,
' before defaults or a load are applied. CodTipo is exposed as a plain Integer, so nullness is
' read and changed through CodTipoHasValue. The shared Insert and Update helpers save a record
' built from their arguments.
Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlFragment
Imports System.Collections.Generic
Imports System.Xml.Serialization


Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the Me_TipoEstagio class.
''' </summary>
<Serializable()> _
Public Class Me_TipoEstagioCollection
    Inherits ActiveList(Of Me_TipoEstagio, Me_TipoEstagioCollection)

    ''' <summary>
    ''' Filters the loaded items in place against the collection's where clauses, with no database
    ''' round trip, and returns this same collection.
    ''' </summary>
    Public Function Filter() As Me_TipoEstagioCollection
        ' Iterating downward keeps the unvisited indices valid after a Remove.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Me_TipoEstagio = Me(i)

            ' The first failing clause removes the item, so an item survives only if it passes
            ' every Equals clause.
            For Each whereClause As Where In Me.wheres
                Dim shouldRemove As Boolean = False
                ' ColumnName is matched ignoring case against property names such as
                ' Pk_TipoEstagio, so column names such as PK_TipoEstagio also match.
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                ' A property that cannot be read is never compared, so that clause removes
                ' nothing.
                If pi.CanRead Then
                    Dim propertyValue As Object = pi.GetValue(item, Nothing)

                    ' Other comparison kinds fall through the Select Case and keep the item.
                    Select Case whereClause.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Types must match exactly. CodTipo = 4 passes for an Integer 4 but
                            ' fails for a Long 4 or a String "4", and a null CodTipo reads as 0
                            ' through the property, so a clause value of 0 matches it.
                            If Not Object.Equals(propertyValue, whereClause.ParameterValue) Then
                                shouldRemove = True
                            End If
                    End Select
                End If

                If shouldRemove Then
                    Me.Remove(item)
                    ' There is no point testing more clauses on a removed item. The outer loop
                    ' continues at i-1, which the removal did not move.
                    Exit For
                End If
            Next
        Next

        Return Me
    End Function

End Class
''' <summary>
''' This is an ActiveRecord class which wraps the ME_TipoEstagio table.
''' </summary>
<Serializable()> _
Public Class Me_TipoEstagio
    Inherits ActiveRecord(Of Me_TipoEstagio)
  #Region ".ctors and Default Settings"

    ''' <summary>
    ''' The schema must be built before SetDefaults, and MarkNew makes the first Save an insert.
    ''' </summary>
    Public Sub New()

        SetSQLProps()
        InitSetDefaults()
        MarkNew()

    End Sub
    ''' <summary>
    ''' If useDatabaseDefaults is false, no default values will be applied to the
    ''' object. If it is true, any default values defined in the database schema 
    ''' will be loaded into the object.
    ''' </summary>
    ''' <"useDatabaseDefaults">when false, no default values will be applied to the object.</"useDatabaseDefaults">
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' This constructor never calls SetDefaults. ForceDefaults runs only for True, and MarkNew
        ' still applies.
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
    ''' Loads by primary key; for example, New Me_TipoEstagio(1) reads PK_TipoEstagio = 1.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)

        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)

    End Sub

    ''' <summary>
    ''' columnName is a database name from Columns, for example "CodTipo".
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)

        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)

    End Sub

    ''' <summary>
    ''' Called first by every constructor and by Schema. GetTableSchema's guard limits the build to
    ''' one time.
    ''' </summary>
    Protected Shared Sub SetSQLProps()

        GetTableSchema()

    End Sub

#End Region

#Region "Schema and Query Accessor"

    Public Shared Function CreateQuery() As Query

        Return New Query(Schema)

    End Function
    ''' <summary>
    ''' The lazy build lets the shared column accessors and CreateQuery run before any record is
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

        ' Prevents rebuilding and re-registering the table on each construction.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("ME_TipoEstagio", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_TipoEstagio As New TableSchema.TableColumn(schema)
            ' Columns are added as PK_TipoEstagio, CodTipo, Tipo, and the typed column accessors
            ' rely on those indices 0 to 2.
            colvarPk_TipoEstagio.ColumnName = "PK_TipoEstagio"
            colvarPk_TipoEstagio.DataType = DbType.Int32
            colvarPk_TipoEstagio.MaxLength = 0
            colvarPk_TipoEstagio.AutoIncrement = True
            colvarPk_TipoEstagio.IsNullable = False
            colvarPk_TipoEstagio.IsPrimaryKey = True
            colvarPk_TipoEstagio.IsForeignKey = False
            colvarPk_TipoEstagio.IsReadOnly = False
            schema.Columns.Add(colvarPk_TipoEstagio)

            Dim colvarCodTipo As New TableSchema.TableColumn(schema)
            colvarCodTipo.ColumnName = "CodTipo"
            ' CodTipo is an integer column that allows null, which is why the property below needs
            ' a companion HasValue property.
            colvarCodTipo.DataType = DbType.Int32
            colvarCodTipo.MaxLength = 0
            colvarCodTipo.AutoIncrement = False
            colvarCodTipo.IsNullable = True
            colvarCodTipo.IsPrimaryKey = False
            colvarCodTipo.IsForeignKey = False
            colvarCodTipo.IsReadOnly = False
            schema.Columns.Add(colvarCodTipo)

            Dim colvarTipo As New TableSchema.TableColumn(schema)
            colvarTipo.ColumnName = "Tipo"
            colvarTipo.DataType = DbType.AnsiString
            colvarTipo.MaxLength = 255
            colvarTipo.AutoIncrement = False
            colvarTipo.IsNullable = True
            colvarTipo.IsPrimaryKey = False
            colvarTipo.IsForeignKey = False
            colvarTipo.IsReadOnly = False
            schema.Columns.Add(colvarTipo)

            ' Setting BaseSchema makes Schema return this table without rebuilding it. The
            ' provider keeps the same object under ME_TipoEstagio.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("ME_TipoEstagio", schema)
        End If

    End Sub

#End Region

#Region "Props"
    <XmlAttribute("Pk_TipoEstagio")> _
    Public Property Pk_TipoEstagio() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_TipoEstagio)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_TipoEstagio, value)
        End Set
    End Property

    <XmlAttribute("CodTipo")> _
    Public Property CodTipo() As Integer
        Get
            ' A null column yields Nothing, and returning Nothing from an Integer property gives
            ' 0, so a null and a stored 0 both read as 0. CodTipoHasValue tells them apart.
            Dim value As System.Nullable(Of Integer) = (GetColumnValue(Of System.Nullable(Of Integer))(Columns.CodTipo))
            If Not value.HasValue Then
                Return Nothing
            Else
                Return value.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.CodTipo, value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML so that serialization carries only the CodTipo value itself.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property CodTipoHasValue() As Boolean
        Get
            If (GetColumnValue(Of System.Nullable(Of Integer))(Columns.CodTipo).HasValue) Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(ByVal value As Boolean)
            Dim wrapTest As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.CodTipo)
            ' False writes null. True on a null column stores 0, so null becomes 0, while True on
            ' an existing 5 leaves 5 unchanged.
            If Not value Then
                SetColumnValue(Columns.CodTipo, Nothing)
            ElseIf value And Not wrapTest.HasValue Then
                SetColumnValue(Columns.CodTipo, CType(0, Integer))
            End If
        End Set
    End Property

    <XmlAttribute("Tipo")> _
    Public Property Tipo() As String
        Get
            Return GetColumnValue(Of String)(Columns.Tipo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Tipo, value)
        End Set
    End Property

#End Region

#Region "ForeignKey Properties"


#End Region

#Region "Methods"

#Region "Insert, Update"

    ''' <summary>
    ''' Because varCodTipo is an Integer, this helper always stores a number in CodTipo and cannot
    ''' leave it null. The save name comes from the web request if there is one, otherwise from the
    ''' thread principal.
    ''' </summary>
    Public Shared Sub Insert(ByVal varCodTipo As Integer, ByVal varTipo As String)
        Dim item As New Me_TipoEstagio()

        item.CodTipo = varCodTipo
        item.Tipo = varTipo

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' The record is built from the arguments alone, so both columns take the values passed here
    ''' for the row with key varPk_TipoEstagio.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_TipoEstagio As Integer, ByVal varCodTipo As Integer, ByVal varTipo As String)
        Dim item As New Me_TipoEstagio()

        item.Pk_TipoEstagio = varPk_TipoEstagio
        item.CodTipo = varCodTipo
        item.Tipo = varTipo

        ' Undoes the constructor's MarkNew, so Save targets the existing row instead of inserting.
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

    Public Shared ReadOnly Property Pk_TipoEstagioColumn() As TableSchema.TableColumn
        Get
            ' Index order comes from GetTableSchema; for example, index 1 is CodTipo.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property CodTipoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Structure Columns
        ''' <summary>
        ''' Required because a Visual Basic structure must have an instance member. Only the shared
        ''' names are used.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' Must match the ColumnName strings in GetTableSchema, since the properties look values up
        ''' by these names.
        ''' </summary>
        Public Shared Pk_TipoEstagio As String = "PK_TipoEstagio"
        Public Shared CodTipo As String = "CodTipo"
        Public Shared Tipo As String = "Tipo"
    End Structure

#End Region

End Class
End Namespace

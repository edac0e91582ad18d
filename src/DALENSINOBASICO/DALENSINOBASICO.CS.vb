' Defines SubSonic ActiveRecord classes for the C_TipoDisciplinaSecundario and
' P_TipoPontualidadeSumario tables, reached through the SubSonicProviderEnsinoBasico provider,
' plus collection classes that filter loaded items in memory. Each record class builds its table
' schema lazily, the first time a constructor or the Schema property runs. It stores that schema
' as the shared BaseSchema and registers it with the provider. Typed properties then read and
' write column values by the names held in each class's Columns structure, and the positional
' *Column accessors depend on the order in which GetTableSchema adds columns. The shared Insert
' and Update helpers build a record, copy in every field and save it under the current web or
' thread user's name, while each collection's Filter prunes items against its Equals conditions by
' reflection.
Imports System
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Web
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Reflection
Imports System.Threading.Thread

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' This is an ActiveRecord class which wraps the C_TipoDisciplinaSecundario table.
''' </summary>
<Serializable> _
Public Class TipoDisciplinaSecundario
    Inherits ActiveRecord(Of TipoDisciplinaSecundario)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved record: it makes sure the schema exists, applies the base class's
    ''' SetDefaults through InitSetDefaults, then calls MarkNew so a later Save inserts a row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is False this constructor applies no defaults at all, unlike the
    ''' parameterless one. When it is True it calls ForceDefaults instead of SetDefaults. In both
    ''' cases the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Private wrapper, so defaults are applied only from the constructors that call it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key. keyID goes to LoadByKey as Object, so it should hold
    ''' the Integer value of Pk_TipoDisciplina. MarkNew is not called on this path.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by any column. columnName should be one of the Columns strings so that it
    ''' matches a ColumnName set in GetTableSchema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called first by every constructor, because no column value can be read or written before the
    ''' schema exists.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on demand when it is reached before any instance has been constructed, for
    ''' example from CreateQuery or a *Column property.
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
    ''' Builds the column list only while IsSchemaInitialized is False, so the calls made by every
    ''' later constructor do nothing. The order of the Add calls fixes the indexes used by the
    ''' *Column properties: Pk_TipoDisciplina 0, Designacao 1, CreatedOn 2, CreatedBy 3, ModifiedOn
    ''' 4, ModifiedBy 5. Adding a column in the middle shifts every later index.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("C_TipoDisciplinaSecundario", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkTipoDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPkTipoDisciplina.ColumnName = "Pk_TipoDisciplina"
            colvarPkTipoDisciplina.DataType = DbType.[Int32]
            colvarPkTipoDisciplina.MaxLength = 0
            ' Identity key: the database assigns the value, which is why Insert never sets
            ' Pk_TipoDisciplina.
            colvarPkTipoDisciplina.AutoIncrement = True
            colvarPkTipoDisciplina.IsNullable = False
            colvarPkTipoDisciplina.IsPrimaryKey = True
            colvarPkTipoDisciplina.IsForeignKey = False
            colvarPkTipoDisciplina.IsReadOnly = False

            schema.Columns.Add(colvarPkTipoDisciplina)

            Dim colvarDesignacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDesignacao.ColumnName = "Designacao"
            ' Non-Unicode text of at most 100 characters, per MaxLength below.
            colvarDesignacao.DataType = DbType.AnsiString
            colvarDesignacao.MaxLength = 100
            colvarDesignacao.AutoIncrement = False
            colvarDesignacao.IsNullable = True
            colvarDesignacao.IsPrimaryKey = False
            colvarDesignacao.IsForeignKey = False
            colvarDesignacao.IsReadOnly = False

            schema.Columns.Add(colvarDesignacao)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            ' The column allows null; the CreatedOn property turns a null into a fixed date (see
            ' its getter).
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False

            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False

            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False

            schema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            schema.Columns.Add(colvarModifiedBy)

            ' BaseSchema is set before the schema is registered with the provider under the table
            ' name, and the Schema property returns it from then on.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_TipoDisciplinaSecundario", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a Query bound to this table, going through Schema so the schema is built first if
    ''' needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    <XmlAttribute("Pk_TipoDisciplina")> _
    Public Property Pk_TipoDisciplina() As Integer
        Get
            ' On a new record that has not been saved, this holds whatever the defaults produced,
            ' not a key assigned by the database.
            Return GetColumnValue(Of Integer)(Columns.Pk_TipoDisciplina)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_TipoDisciplina, value)
        End Set
    End Property

    <XmlAttribute("Designacao")> _
    Public Property Designacao() As String
        Get
            ' Returns Nothing when the column is null.
            Return GetColumnValue(Of String)(Columns.Designacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Designacao, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' The value is read as Nullable so that a database null converts without failing.
            Dim tmpVal as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not tmpVal.HasValue Then
                ' A null is reported as 1 January 1900, so a stored date of exactly 1900-01-01 and
                ' a null look the same here. Use CreatedOnHasValue to tell them apart.
                return new DateTime(1900,1,1)
            Else
                return tmpVal.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Left out of XML serialization because it only reflects whether CreatedOn is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() as Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue then
                Return True
            else
                Return False
            End If
        End Get
        Set(ByVal value as Boolean)
            ' Setter rules: False clears CreatedOn to null. True on a null column writes
            ' 1900-01-01. True on a column that already holds a date leaves it unchanged. Example:
            ' with CreatedOn null, setting True makes CreatedOn read 1900-01-01 and
            ' CreatedOnHasValue read True.
            Dim tmpVal as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not tmpVal.HasValue Then
                SetColumnValue(Columns.CreatedOn, new DateTime(1900,1,1))
            End If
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

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' Uses the same null-to-1900-01-01 mapping as CreatedOn, so check ModifiedOnHasValue
            ' before trusting the date.
            Dim tmpVal as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not tmpVal.HasValue Then
                return new DateTime(1900,1,1)
            Else
                return tmpVal.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() as Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue then
                Return True
            else
                Return False
            End If
        End Get
        Set(ByVal value as Boolean)
            ' Same rules as CreatedOnHasValue: False clears ModifiedOn, True only fills a null
            ' with 1900-01-01, and an existing date is kept.
            Dim tmpVal as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not tmpVal.HasValue Then
                SetColumnValue(Columns.ModifiedOn, new DateTime(1900,1,1))
            End If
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

#Region "Columns Struct"
    ''' <summary>
    ''' Looks the column up by position, so index 0 is correct only while Pk_TipoDisciplina stays
    ''' the first column added in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_TipoDisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    ''' <summary>
    ''' Index 5 is the last of the six columns added in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    ''' <summary>
    ''' Column-name strings used by every property accessor. Each one must equal the ColumnName
    ''' given in GetTableSchema, or GetColumnValue and SetColumnValue will not find the column.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A VB Structure must declare at least one instance member. Every name here is Shared, so
        ''' this field exists only to satisfy that rule.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_TipoDisciplina As String = "Pk_TipoDisciplina"
        Public Shared Designacao As String = "Designacao"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure

#End Region

#Region "Update PK Collections"

#End Region

#Region "Deep Save"

#End Region

#Region "Shared Drop Methods"

#End Region


#Region "Static Methods"

    ''' <summary>
    ''' Creates a new record, copies each argument into it and saves it as an insert, leaving the
    ''' identity key to the database. CreatedOn and ModifiedOn are plain DateTime here, so this path
    ''' always stores a date in both columns and never a null.
    ''' </summary>
    Public Shared Sub Insert(ByVal varDesignacao As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New TipoDisciplinaSecundario()

        item.Designacao = varDesignacao

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Inside an ASP.NET request, the web user's name is passed to Save. Outside a request, the
        ' current thread principal's name is used instead.
        If Not HttpContext.Current Is Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes to an existing row without reading it first. A fresh record receives the key and
    ''' every other value from the arguments, so the saved values come from the caller, not from the
    ''' row as stored.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_TipoDisciplina As Integer, ByVal varDesignacao As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New TipoDisciplinaSecundario()

        item.Pk_TipoDisciplina = varPk_TipoDisciplina

        item.Designacao = varDesignacao

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' The constructor called MarkNew, so IsNew is cleared here to make Save update the row
        ' keyed by varPk_TipoDisciplina instead of inserting a new one.
        item.IsNew = False
        If Not HttpContext.Current Is Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region
End Class
''' <summary>
''' Strongly-typed collection for the TipoPontualidadeSumario class.
''' </summary>
<Serializable> _
Public Class TipoPontualidadeSumarioCollection
    Inherits ActiveList(Of TipoPontualidadeSumario, TipoPontualidadeSumarioCollection)
''' <summary>
''' Empty constructor; items come in through the ActiveList base, for example when a query loads
''' them.
''' </summary>
Public Sub New()
End Sub


    ''' <summary>
    ''' Filters the list in place against the base list's wheres and returns the same instance, so
    ''' calls can be chained. An item is removed when any Equals condition does not match.
    ''' Conditions with any other comparison are ignored and never remove an item, and with no
    ''' wheres nothing is removed.
    ''' </summary>
    Public Function Filter() As TipoPontualidadeSumarioCollection
        ' Walks from the end so that removing item i does not shift the items still to be visited.
        ' Example: three items with Abreviatura "A", "B", "A" and one condition Abreviatura = "A"
        ' give i=2 kept, i=1 removed, i=0 kept, leaving two items.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As TipoPontualidadeSumario = Me(i)
            ' Each item is tested against every condition in turn. If no public instance property
            ' matches w.ColumnName, GetProperty returns Nothing and the CanRead test throws
            ' NullReferenceException.
            For Each w As SubSonic.Where In wheres
                ' w.ColumnName is looked up by reflection as a public property name of the record,
                ' ignoring case, so it must be spelled like the property apart from case.
                If (item.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase).CanRead) Then
                    ' The value is read through the property, so a null CreatedOn or ModifiedOn is
                    ' compared as 1900-01-01, not as Nothing.
                    Dim compare As Object = item.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase).GetValue(item, Nothing)
                    Dim shouldDelete As Boolean = False
                    Select Case w.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares the boxed values, so the types must match as
                            ' well as the values. A property holding Integer 5 against a
                            ' ParameterValue of Long 5 counts as unequal, and the item is removed.
                            shouldDelete = Not Object.Equals(compare, w.ParameterValue)
                    End Select
                    If shouldDelete Then
                        Me.Remove(item)
                        ' Once an item has been removed, its remaining conditions are skipped, so
                        ' it is never tested or removed a second time.
                        Exit For
                    End If
                End If
            Next
        Next
        Return Me
    End Function

End Class
''' <summary>
''' This is an ActiveRecord class which wraps the P_TipoPontualidadeSumario table.
''' </summary>
<Serializable> _
Public Class TipoPontualidadeSumario
    Inherits ActiveRecord(Of TipoPontualidadeSumario)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Same construction path as the other record class: build the schema, apply SetDefaults, then
    ''' MarkNew so Save inserts.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With False no defaults are applied; with True, ForceDefaults replaces SetDefaults. The
    ''' record is marked new either way.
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
    ''' Loads by primary key, meaning the Integer value of the PK_TipoPontualidadeSumario column.
    ''' The record is not marked new.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName should be one of the Columns strings so it matches a schema column.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Runs before any column access in each constructor, so the schema is in place first.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on demand for shared callers that run before any instance exists.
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
    ''' Runs only while IsSchemaInitialized is False. Seven columns are added in a fixed order, PK
    ''' 0, Abreviatura 1, Descricao 2, CreatedOn 3, CreatedBy 4, ModifiedOn 5, ModifiedBy 6, and the
    ''' *Column properties below rely on that order.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("P_TipoPontualidadeSumario", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkTipoPontualidadeSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The column is spelled with "PK_" while the property is Pk_TipoPontualidadeSumario.
            ' The Columns constant carries the "PK_" spelling for GetColumnValue, and the
            ' case-insensitive lookup in the collection's Filter lets either spelling find the
            ' property.
            colvarPkTipoPontualidadeSumario.ColumnName = "PK_TipoPontualidadeSumario"
            colvarPkTipoPontualidadeSumario.DataType = DbType.[Int32]
            colvarPkTipoPontualidadeSumario.MaxLength = 0
            ' Identity key assigned by the database, so Insert leaves it unset.
            colvarPkTipoPontualidadeSumario.AutoIncrement = True
            colvarPkTipoPontualidadeSumario.IsNullable = False
            colvarPkTipoPontualidadeSumario.IsPrimaryKey = True
            colvarPkTipoPontualidadeSumario.IsForeignKey = False
            colvarPkTipoPontualidadeSumario.IsReadOnly = False

            schema.Columns.Add(colvarPkTipoPontualidadeSumario)

            Dim colvarAbreviatura As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAbreviatura.ColumnName = "Abreviatura"
            colvarAbreviatura.DataType = DbType.AnsiString
            ' Abreviatura holds at most 50 non-Unicode characters; Descricao, below, holds at most
            ' 255.
            colvarAbreviatura.MaxLength = 50
            colvarAbreviatura.AutoIncrement = False
            colvarAbreviatura.IsNullable = True
            colvarAbreviatura.IsPrimaryKey = False
            colvarAbreviatura.IsForeignKey = False
            colvarAbreviatura.IsReadOnly = False

            schema.Columns.Add(colvarAbreviatura)

            Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDescricao.ColumnName = "Descricao"
            colvarDescricao.DataType = DbType.AnsiString
            colvarDescricao.MaxLength = 255
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = True
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False

            schema.Columns.Add(colvarDescricao)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False

            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False

            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False

            schema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            schema.Columns.Add(colvarModifiedBy)

            ' Stored as BaseSchema first, then registered with the provider so queries on this
            ' table can find it.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_TipoPontualidadeSumario", schema)
        End If
    End Sub

    ''' <summary>
    ''' Goes through Schema so the schema is built before the Query is constructed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' The XML attribute uses the Pk_ spelling, which differs from the database column name
    ''' "PK_TipoPontualidadeSumario".
    ''' </summary>
    <XmlAttribute("Pk_TipoPontualidadeSumario")> _
    Public Property Pk_TipoPontualidadeSumario() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_TipoPontualidadeSumario)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_TipoPontualidadeSumario, value)
        End Set
    End Property

    <XmlAttribute("Abreviatura")> _
    Public Property Abreviatura() As String
        Get
            Return GetColumnValue(Of String)(Columns.Abreviatura)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Abreviatura, value)
        End Set
    End Property

    <XmlAttribute("Descricao")> _
    Public Property Descricao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Descricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Descricao, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' Read as Nullable so a database null converts without failing.
            Dim tmpVal as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not tmpVal.HasValue Then
                ' A null is reported as 1900-01-01, which cannot be told apart from a stored
                ' 1900-01-01; CreatedOnHasValue can.
                return new DateTime(1900,1,1)
            Else
                return tmpVal.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() as Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue then
                Return True
            else
                Return False
            End If
        End Get
        Set(ByVal value as Boolean)
            ' False clears CreatedOn to null, True fills a null with 1900-01-01, and True keeps
            ' any date already present.
            Dim tmpVal as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not tmpVal.HasValue Then
                SetColumnValue(Columns.CreatedOn, new DateTime(1900,1,1))
            End If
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

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' Same mapping as CreatedOn: a null reads as 1900-01-01.
            Dim tmpVal as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not tmpVal.HasValue Then
                return new DateTime(1900,1,1)
            Else
                return tmpVal.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() as Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue then
                Return True
            else
                Return False
            End If
        End Get
        Set(ByVal value as Boolean)
            ' False clears ModifiedOn, and True only fills a null with 1900-01-01.
            Dim tmpVal as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not tmpVal.HasValue Then
                SetColumnValue(Columns.ModifiedOn, new DateTime(1900,1,1))
            End If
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

#Region "Columns Struct"
    ''' <summary>
    ''' Positional lookup; each index below must follow the Add order in GetTableSchema, ending with
    ''' ModifiedBy at 6.
    ''' </summary>
    Public Shared ReadOnly Property Pk_TipoPontualidadeSumarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property AbreviaturaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    ''' <summary>
    ''' Each string must equal a ColumnName from GetTableSchema, including the "PK_" spelling of the
    ''' key.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' Instance member that only exists because a VB Structure cannot consist of Shared members
        ''' alone.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_TipoPontualidadeSumario As String = "PK_TipoPontualidadeSumario"
        Public Shared Abreviatura As String = "Abreviatura"
        Public Shared Descricao As String = "Descricao"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure

#End Region

#Region "Update PK Collections"

#End Region

#Region "Deep Save"

#End Region

#Region "Shared Drop Methods"

#End Region


#Region "Static Methods"

    ''' <summary>
    ''' Inserts a new row from the arguments, with the key left to the database. Both dates are
    ''' plain DateTime, so neither is stored as null through this path.
    ''' </summary>
    Public Shared Sub Insert(ByVal varAbreviatura As String, ByVal varDescricao As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New TipoPontualidadeSumario()

        item.Abreviatura = varAbreviatura

        item.Descricao = varDescricao

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Uses the web user's name inside an ASP.NET request and the thread principal's name
        ' otherwise.
        If Not HttpContext.Current Is Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Builds the record from the arguments instead of loading it, so the saved values come
    ''' entirely from the caller.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_TipoPontualidadeSumario As Integer, ByVal varAbreviatura As String, ByVal varDescricao As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New TipoPontualidadeSumario()

        item.Pk_TipoPontualidadeSumario = varPk_TipoPontualidadeSumario

        item.Abreviatura = varAbreviatura

        item.Descricao = varDescricao

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Clearing IsNew, which the constructor set through MarkNew, makes Save update the row
        ' with this key instead of inserting.
        item.IsNew = False
        If Not HttpContext.Current Is Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region
End Class
''' <summary>
''' Strongly-typed collection for the TransicoesCreche class.
''' </summary>
<Serializable> _
Public Class TransicoesCrecheCollection
    Inherits ActiveList(Of TransicoesCreche, TransicoesCrecheCollection)
''' <summary>
''' Empty constructor; items are added through the ActiveList base.
''' </summary>
Public Sub New()
End Sub


    ''' <summary>
    ''' Filters in place and returns the same instance. Unlike TipoPontualidadeSumarioCollection,
    ''' the property lookup is case-sensitive, so w.ColumnName must match the TransicoesCreche
    ''' property name exactly.
    ''' </summary>
    Public Function Filter() As TransicoesCrecheCollection
        ' Iterates backwards so removals do not shift items that have not been visited yet.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As TransicoesCreche = Me(i)
            For Each w As SubSonic.Where In wheres
                ' If no public property has exactly this name, GetProperty returns Nothing and
                ' CanRead throws NullReferenceException.
                If (item.GetType().GetProperty(w.ColumnName).CanRead) Then
                    Dim compare As Object = item.GetType().GetProperty(w.ColumnName).GetValue(item, Nothing)
                    Dim shouldDelete As Boolean = False
                    Select Case w.Comparison
                        Case Comparison.Equals
                            ' Only Equals conditions can remove an item, and the boxed types must
                            ' agree: Integer 5 and Long 5 are unequal.
                            shouldDelete = Not Object.Equals(compare, w.ParameterValue)
                    End Select
                    If shouldDelete Then
                        Me.Remove(item)
                        ' The remaining conditions are skipped once the item has been removed.
                        Exit For
                    End If
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace

' Maps the M_BlocosReuniaoEncarregadoEducacao table through SubSonic with two types: a list type
' that can prune its loaded rows against its own where clauses, and a record type holding one row.
' The record's shared schema is built once, on the first constructor call or Schema read. It is
' registered with the SubSonicProviderEnsinoBasico provider so that queries and the positional
' column accessors can find it. Row values live in the base class's column store and are read and
' written by column name through the typed properties. Those properties turn database nulls into 0
' or 1900-01-01 and report nullness through paired HasValue properties. Shared Insert and Update
' fill a fresh record from their arguments and save it under the current web or thread user name.
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.Web
Imports System.Xml.Serialization

Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
'''<summary>
''' Controller class for M_BlocosReuniaoEncarregadoEducacao
''' </summary>
<Serializable()> _
Public Class BlocosReuniaoEncarregadoEducacaoCollection
    Inherits ActiveList(Of BlocosReuniaoEncarregadoEducacao, BlocosReuniaoEncarregadoEducacaoCollection)
    ''' <summary>
    ''' Prunes the already loaded items in place instead of querying again, and returns the same
    ''' instance for chaining. An item stays only if it matches every Equals clause in wheres.
    ''' Clauses with any other comparison never remove anything, and with no clauses nothing is
    ''' removed.
    ''' </summary>
    Public Function Filter() As BlocosReuniaoEncarregadoEducacaoCollection
        ' Walking from the last index down means that removing item i never shifts the indexes
        ' still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim bl_ReunioELeitor As BlocosReuniaoEncarregadoEducacao = Me(i)
            For Each Where As Where In Me.wheres
                Dim remove As Boolean = False
                ' The property is found by the clause's column name with a case-insensitive
                ' lookup, so the name has to match a public property apart from letter case.
                Dim prop As Reflection.PropertyInfo = bl_ReunioELeitor.GetType().GetProperty(Where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                ' If a clause's column name matches no public property, prop is Nothing and
                ' reading CanRead raises a NullReferenceException.
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(bl_ReunioELeitor, Nothing)
                    Select Case Where.Comparison
                        Case Comparison.Equals
                            ' Object.Equals on boxed values also compares types, so a clause value
                            ' of 5 held as Long never equals an Integer property of 5. Null
                            ' number and date columns read as 0 or 1900-01-01 through the getters;
                            ' a null text column reads as Nothing and matches only Nothing.
                            If Not Object.Equals(val, Where.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(bl_ReunioELeitor)
                    ' Once one clause fails the item is already removed, so the remaining clauses
                    ' are skipped rather than trying to remove it again.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class
''' <summary>
''' Holds one row of M_BlocosReuniaoEncarregadoEducacao. The constructor chosen decides whether the
''' row starts new or is loaded by key or by column.
''' </summary>
<Serializable()> _
Public Class BlocosReuniaoEncarregadoEducacao
    Inherits ActiveRecord(Of BlocosReuniaoEncarregadoEducacao)
#Region ".ctors and Default Settings"
    ''' <summary>
    ''' Creates an unsaved record with the base class defaults applied. SetSQLProps comes first in
    ''' every constructor so the schema exists before defaults are set or a row is loaded.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    ''' <summary>
    ''' With False no defaults are set at all, so every column starts unset; with True,
    ''' ForceDefaults applies them. Either way the record is marked new.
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
    ''' Loads the row whose primary key equals keyID. Defaults are set first, so any column the load
    ''' fills replaces its default.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    ''' <summary>
    ''' Loads by matching columnName against columnValue instead of the key.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared, so Schema can build the table definition without an instance.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region
#Region "Schema Accessor"
    ''' <summary>
    ''' Builds the schema on first use, so CreateQuery and the typed column accessors work before
    ''' any record has been constructed.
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
        ' The IsSchemaInitialized guard makes the build run once per type; later constructors
        ' reuse BaseSchema.
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("M_BlocosReuniaoEncarregadoEducacao", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            ' Columns are added in a fixed order, and the typed column accessors below read them
            ' back by position 0 to 8. Reordering these blocks changes what those accessors
            ' return.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_BlocosReuniaoEncarregadoEducacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_BlocosReuniaoEncarregadoEducacao.ColumnName = "PK_BlocosReuniaoEncarregadoEducacao"
            colvarPk_BlocosReuniaoEncarregadoEducacao.DataType = DbType.Int32
            colvarPk_BlocosReuniaoEncarregadoEducacao.MaxLength = 0
            ' The database generates the key, so Insert never sets it and a new record has no key
            ' until it is saved.
            colvarPk_BlocosReuniaoEncarregadoEducacao.AutoIncrement = True
            colvarPk_BlocosReuniaoEncarregadoEducacao.IsNullable = False
            colvarPk_BlocosReuniaoEncarregadoEducacao.IsPrimaryKey = True
            colvarPk_BlocosReuniaoEncarregadoEducacao.IsForeignKey = False
            colvarPk_BlocosReuniaoEncarregadoEducacao.IsReadOnly = False
            schema.Columns.Add(colvarPk_BlocosReuniaoEncarregadoEducacao)

            Dim colvarFk_ReuniaoEncarregadoEducacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_ReuniaoEncarregadoEducacao.ColumnName = "FK_ReuniaoEncarregadoEducacao"
            colvarFk_ReuniaoEncarregadoEducacao.DataType = DbType.Int32
            colvarFk_ReuniaoEncarregadoEducacao.MaxLength = 0
            colvarFk_ReuniaoEncarregadoEducacao.AutoIncrement = False
            colvarFk_ReuniaoEncarregadoEducacao.IsNullable = True
            colvarFk_ReuniaoEncarregadoEducacao.IsPrimaryKey = False
            ' The column is declared with IsForeignKey False, so the schema records no relation
            ' for it.
            colvarFk_ReuniaoEncarregadoEducacao.IsForeignKey = False
            colvarFk_ReuniaoEncarregadoEducacao.IsReadOnly = False
            schema.Columns.Add(colvarFk_ReuniaoEncarregadoEducacao)

            Dim colvarNumeroMaximoDeParticipantes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNumeroMaximoDeParticipantes.ColumnName = "NumeroMaximoDeParticipantes"
            colvarNumeroMaximoDeParticipantes.DataType = DbType.Int32
            colvarNumeroMaximoDeParticipantes.MaxLength = 0
            colvarNumeroMaximoDeParticipantes.AutoIncrement = False
            colvarNumeroMaximoDeParticipantes.IsNullable = True
            colvarNumeroMaximoDeParticipantes.IsPrimaryKey = False
            colvarNumeroMaximoDeParticipantes.IsForeignKey = False
            colvarNumeroMaximoDeParticipantes.IsReadOnly = False
            schema.Columns.Add(colvarNumeroMaximoDeParticipantes)

            Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarData.ColumnName = "Data"
            colvarData.DataType = DbType.DateTime
            colvarData.MaxLength = 0
            colvarData.AutoIncrement = False
            colvarData.IsNullable = True
            colvarData.IsPrimaryKey = False
            colvarData.IsForeignKey = False
            colvarData.IsReadOnly = False
            schema.Columns.Add(colvarData)

            Dim colvarHora As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarHora.ColumnName = "Hora"
            colvarHora.DataType = DbType.AnsiString
            ' Hora is text of up to 50 characters, not a time type, so the time is stored apart
            ' from Data as a string.
            colvarHora.MaxLength = 50
            colvarHora.AutoIncrement = False
            colvarHora.IsNullable = True
            colvarHora.IsPrimaryKey = False
            colvarHora.IsForeignKey = False
            colvarHora.IsReadOnly = False
            schema.Columns.Add(colvarHora)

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

            ' Registering with the named provider under the table name lets queries built
            ' elsewhere resolve this schema by name.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_BlocosReuniaoEncarregadoEducacao", schema)
        End If
    End Sub
#End Region
#Region "Query Accessor"
    ''' <summary>
    ''' Starts a query over this table; reading Schema first builds it if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    <Xml.Serialization.XmlAttribute("Pk_BlocosReuniaoEncarregadoEducacao")>
    Public Property Pk_BlocosReuniaoEncarregadoEducacao As Integer
        Get
            ' The key column is not nullable, so it is read as a plain Integer with no null
            ' fallback.
            Return GetColumnValue(Of Integer)(Columns.Pk_BlocosReuniaoEncarregadoEducacao)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_BlocosReuniaoEncarregadoEducacao, value)
        End Set
    End Property
    Public Structure Columns
        Public x As Integer
        ''' <summary>
        ''' These values are the database column names used by every getter and setter. For the key
        ''' columns they differ from the property names only in letter case, which the collection
        ''' Filter's case-insensitive lookup tolerates.
        ''' </summary>
        Public Shared Pk_BlocosReuniaoEncarregadoEducacao As String = "PK_BlocosReuniaoEncarregadoEducacao"
        Public Shared Fk_ReuniaoEncarregadoEducacao As String = "FK_ReuniaoEncarregadoEducacao"
        Public Shared NumeroMaximoDeParticipantes As String = "NumeroMaximoDeParticipantes"
        Public Shared Data As String = "Data"
        Public Shared Hora As String = "Hora"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure

#End Region

    <Xml.Serialization.XmlAttribute("Fk_ReuniaoEncarregadoEducacao")>
    Public Property Fk_ReuniaoEncarregadoEducacao As Integer
        Get
            ' A null column reads as 0, which cannot be told apart from a stored 0;
            ' Fk_ReuniaoEncarregadoEducacaoHasValue makes that distinction.
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ReuniaoEncarregadoEducacao), 0)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_ReuniaoEncarregadoEducacao, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [Fk_ReuniaoEncarregadoEducacaoHasValue] As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ReuniaoEncarregadoEducacao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False stores a database null. Setting True stores 0 only when the column is
            ' null and leaves an existing value alone. For example, a null column set to True
            ' reads back 0 with HasValue True.
            Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ReuniaoEncarregadoEducacao)
            If (value = False) Then
                SetColumnValue(Columns.Fk_ReuniaoEncarregadoEducacao, Nothing)
            ElseIf value And Not (val.HasValue) Then
                SetColumnValue(Columns.Fk_ReuniaoEncarregadoEducacao, 0)
            End If
        End Set
    End Property
    <Xml.Serialization.XmlAttribute("NumeroMaximoDeParticipantes")>
    Public Property NumeroMaximoDeParticipantes As Integer
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroMaximoDeParticipantes), 0)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.NumeroMaximoDeParticipantes, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [NumeroMaximoDeParticipantesHasValue] As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroMaximoDeParticipantes).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Follows the same rule as the Fk flag: False clears the column to null, and True
            ' fills a null with 0 and keeps any existing count.
            Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroMaximoDeParticipantes)
            If (value = False) Then
                SetColumnValue(Columns.NumeroMaximoDeParticipantes, Nothing)
            ElseIf value And Not (val.HasValue) Then
                SetColumnValue(Columns.NumeroMaximoDeParticipantes, 0)
            End If
        End Set
    End Property
    <Xml.Serialization.XmlAttribute("Data")>
    Public Property [Data] As DateTime
        Get
            ' A null date reads as 1 January 1900. The column is read twice, once for the test and
            ' once for the value.
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.Data).HasValue, GetColumnValue(Of Nullable(Of DateTime))(Columns.Data).Value, New DateTime(1900, 1, 1))
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.Data, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [DataHasValue] As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.Data).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a null date stores 1 January 1900, the same value the getter already
            ' shows for null. The visible date stays the same while HasValue turns True.
            Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data)
            If (value = False) Then
                SetColumnValue(Columns.Data, Nothing)
            ElseIf value And Not (val.HasValue) Then
                SetColumnValue(Columns.Data, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    <Xml.Serialization.XmlAttribute("Hora")>
    Public Property [Hora] As String
        Get
            ' Text columns have no HasValue pair; a null comes back as Nothing.
            Return GetColumnValue(Of String)(Columns.Hora)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Hora, value)
        End Set
    End Property
    <Xml.Serialization.XmlAttribute("CreatedOn")>
    Public Property [CreatedOn] As DateTime
        Get
            ' CreatedOn and ModifiedOn use the same 1900-01-01 fallback as Data.
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue, GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).Value, New DateTime(1900, 1, 1))
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [CreatedOnHasValue] As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If (value = False) Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not (val.HasValue) Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    <Xml.Serialization.XmlAttribute("CreatedBy")>
    Public Property [CreatedBy] As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
    <Xml.Serialization.XmlAttribute("ModifiedOn")>
    Public Property [ModifiedOn] As DateTime
        Get
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue, GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).Value, New DateTime(1900, 1, 1))
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property [ModifiedOnHasValue] As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If (value = False) Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not (val.HasValue) Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    <Xml.Serialization.XmlAttribute("ModifiedBy")>
    Public Property [ModifiedBy] As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
#Region "Typed Columns"
    ''' <summary>
    ''' Each typed column accessor returns the definition at the position where GetTableSchema added
    ''' it.
    ''' </summary>
    Public Shared ReadOnly Property Pk_BlocosReuniaoEncarregadoEducacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ReuniaoEncarregadoEducacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    Public Shared ReadOnly Property NumeroMaximoDeParticipantesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    Public Shared ReadOnly Property HoraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    ''' <summary>
    ''' Builds an unsaved record from the arguments and saves it as an insert, with the key coming
    ''' from the database. Every Integer and DateTime setter stores a concrete value, so none of
    ''' those columns is saved as null.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_ReuniaoEncarregadoEducacao As Integer, ByVal varNumeroMaximoDeParticipantes As Integer, ByVal varData As DateTime, ByVal varHora As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New BlocosReuniaoEncarregadoEducacao()
        item.Fk_ReuniaoEncarregadoEducacao = varFk_ReuniaoEncarregadoEducacao
        item.NumeroMaximoDeParticipantes = varNumeroMaximoDeParticipantes
        item.Data = varData
        item.Hora = varHora
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' The user name comes from the web request when there is one and from the thread principal
        ' otherwise, so the same call also works outside ASP.NET.
        If (HttpContext.Current IsNot Nothing) Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes all eight non-key columns of the row with the given key from the arguments. Nothing
    ''' is read from the database first, so the caller must pass current values for columns it means
    ''' to keep.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_BlocosReuniaoEncarregadoEducacao As Integer, ByVal varFk_ReuniaoEncarregadoEducacao As Integer, ByVal varNumeroMaximoDeParticipantes As Integer, ByVal varData As DateTime, ByVal varHora As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New BlocosReuniaoEncarregadoEducacao()
        item.Pk_BlocosReuniaoEncarregadoEducacao = varPk_BlocosReuniaoEncarregadoEducacao
        item.Fk_ReuniaoEncarregadoEducacao = varFk_ReuniaoEncarregadoEducacao
        item.NumeroMaximoDeParticipantes = varNumeroMaximoDeParticipantes
        item.Data = varData
        item.Hora = varHora
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' Clearing IsNew makes Save issue an update keyed by the primary key instead of an insert.
        item.IsNew = False
        If (HttpContext.Current IsNot Nothing) Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

End Class
End Namespace

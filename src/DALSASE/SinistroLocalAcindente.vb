' Maps the dbo.SE_SinistroLocalAcindente table to a SubSonic active record and to a typed list of
' those records. Each constructor first builds the shared table schema. The schema lists the
' columns in a fixed order that the positional column accessors rely on, and it is registered with
' the provider under the table name. The typed properties get and set column values by the names
' in the Columns structure, and the shared Insert and Update helpers build a fresh record and save
' it under the current user's name. The collection's Filter narrows a loaded list in memory
' against its where clauses.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
#Region " Schema "
''' <summary>
''' Strongly-typed collection for the SinistroLocalAcindente class.
''' </summary>
<Serializable()> _
Public Class SinistroLocalAcindenteCollection
    Inherits ActiveList(Of SinistroLocalAcindente, SinistroLocalAcindenteCollection)

    ''' <summary>
    ''' Drops in memory each loaded item that fails an Equals where clause and returns this same
    ''' list, not a new one. The loop walks backwards, so a removal never moves an item that has not
    ''' been checked yet. ColumnName is resolved as a property name, which works because the names
    ''' in Columns are spelled like the properties.
    ''' </summary>
    Public Function Filter() As SinistroLocalAcindenteCollection
        For i As Integer = Count - 1 To 0 Step -1
            Dim item As SinistroLocalAcindente = Me(i)
            ' The first failing clause removes the item, and Exit For skips the remaining clauses,
            ' so all clauses must hold for an item to stay.
            For Each whereClause As Where In Me.wheres
                Dim removeItem As Boolean = False
                Dim propInfo As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(whereClause.ColumnName)
                If propInfo.CanRead Then
                    Dim val As Object = propInfo.GetValue(item, Nothing)
                    ' Only Comparison.Equals can remove an item; clauses with any other comparison
                    ' leave every item in place.
                    Select Case whereClause.Comparison
                        Case Comparison.Equals
                            ' Object.Equals requires the same boxed type as well as the same
                            ' value. A LocalAcidente of "A" matches a parameter "A", but an
                            ' Integer CodME of 3 does not match a Long 3. For example, rows with
                            ' CodME values 3, 3 and 1 under a clause CodME = 3 keep the first two.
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
''' This is an ActiveRecord class which wraps the SE_SinistroLocalAcindente table.
''' </summary>
<Serializable()> _
Public Class SinistroLocalAcindente
    Inherits ActiveRecord(Of SinistroLocalAcindente)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds an unsaved record by building the schema, then applying SetDefaults, then calling
    ''' MarkNew, so a later Save treats the record as new.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Skips SetDefaults. When useDatabaseDefaults is True, ForceDefaults runs instead; when it is
    ''' False, no defaults are applied.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub


    ''' <summary>
    ''' Every constructor except the Boolean one calls this.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' The schema must exist before LoadByKey runs, so SetSQLProps comes first; this path does not
    ''' call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by a single column; pass a name from Columns, such as Columns.LocalAcidente.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Constructors call this before anything else, and Schema calls it lazily while BaseSchema is
    ''' Nothing.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor  "
    ''' <summary>
    ''' Shared, so CreateQuery and the column accessors can be used without first constructing an
    ''' instance.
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

        ' The columns are built only while IsSchemaInitialized is False; afterwards, later calls
        ' from constructors do nothing.
        If Not IsSchemaInitialized Then

            'Schema declaration
            Dim _Table As TableSchema.Table = New TableSchema.Table("SE_SinistroLocalAcindente", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            ' The provider name given to GetInstance above is the same one used for AddSchema at
            ' the end of this block.
            _Table.Columns = New TableSchema.TableColumnCollection

            _Table.SchemaName = "dbo"


            ' The columns are added at fixed positions: Pk 0, LocalAcidente 1, CreatedOn 2,
            ' ModifiedOn 3, CreatedBy 4, ModifiedBy 5 and CodME 6. The ...Column accessors index
            ' by these positions, so reordering the columns here changes what those accessors
            ' return.
            Dim colvarPk_SinistroLocalAcindente As TableSchema.TableColumn = New TableSchema.TableColumn(_Table)
            colvarPk_SinistroLocalAcindente.ColumnName = "Pk_SinistroLocalAcindente"
            colvarPk_SinistroLocalAcindente.DataType = DbType.Int32
            colvarPk_SinistroLocalAcindente.MaxLength = 0
            ' The database generates the key, which is why Insert does not set
            ' Pk_SinistroLocalAcindente.
            colvarPk_SinistroLocalAcindente.AutoIncrement = True
            colvarPk_SinistroLocalAcindente.IsNullable = False
            colvarPk_SinistroLocalAcindente.IsPrimaryKey = True
            colvarPk_SinistroLocalAcindente.IsForeignKey = False
            colvarPk_SinistroLocalAcindente.IsReadOnly = False

            _Table.Columns.Add(colvarPk_SinistroLocalAcindente)

            Dim colvarLocalAcidente As TableSchema.TableColumn = New TableSchema.TableColumn(_Table)
            colvarLocalAcidente.ColumnName = "LocalAcidente"
            ' Unlike the audit text columns, this one is a Unicode String of up to 200 characters
            ' and is not nullable.
            colvarLocalAcidente.DataType = DbType.String
            colvarLocalAcidente.MaxLength = 200
            colvarLocalAcidente.AutoIncrement = False
            colvarLocalAcidente.IsNullable = False
            colvarLocalAcidente.IsPrimaryKey = False
            colvarLocalAcidente.IsForeignKey = False
            colvarLocalAcidente.IsReadOnly = False

            _Table.Columns.Add(colvarLocalAcidente)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(_Table)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = False
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            ' CreatedOn is required, and its DefaultSetting holds the SQL Server expression
            ' getdate(); ModifiedOn below is set up the same way.
            colvarCreatedOn.DefaultSetting = "(getdate())"

            _Table.Columns.Add(colvarCreatedOn)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(_Table)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = False
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            colvarModifiedOn.DefaultSetting = "(getdate())"

            _Table.Columns.Add(colvarModifiedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(_Table)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False

            _Table.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(_Table)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            _Table.Columns.Add(colvarModifiedBy)

            Dim colvarCodME As TableSchema.TableColumn = New TableSchema.TableColumn(_Table)
            colvarCodME.ColumnName = "CodME"
            colvarCodME.DataType = DbType.Int32
            colvarCodME.MaxLength = 0
            colvarCodME.AutoIncrement = False
            ' CodME is the only nullable integer column, which is why its property reads the value
            ' as Integer?.
            colvarCodME.IsNullable = True
            colvarCodME.IsPrimaryKey = False
            colvarCodME.IsForeignKey = False
            colvarCodME.IsReadOnly = False

            _Table.Columns.Add(colvarCodME)

            ' After this assignment, Schema returns this table directly.
            BaseSchema = _Table

            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("SE_SinistroLocalAcindente", _Table)

        End If

    End Sub

    Public Shared Function CreateQuery() As Query
        ' Reading Schema builds the table first when needed.
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    <XmlAttribute("Pk_SinistroLocalAcindente")> _
    Public Property [Pk_SinistroLocalAcindente]() As Integer
        Get
            ' The key column is not nullable, so it is read as a plain Integer.
            Return GetColumnValue(Of Integer)(Columns.Pk_SinistroLocalAcindente)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_SinistroLocalAcindente, value)
        End Set
    End Property

    <XmlAttribute("LocalAcidente")> _
    Public Property [LocalAcidente]() As String
        Get
            Return GetColumnValue(Of String)(Columns.LocalAcidente)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.LocalAcidente, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property [CreatedOn]() As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property [ModifiedOn]() As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property [CreatedBy]() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property [ModifiedBy]() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("CodME")> _
    Public Property [CodME]() As Integer
        Get
            ' GetValueOrDefault turns a null column into 0, so a caller cannot tell 0 from null
            ' here; CodMEHasValue can.
            Return GetColumnValue(Of Integer?)(Columns.CodME).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            ' Always writes a number; only CodMEHasValue = False stores null.
            SetColumnValue(Columns.CodME, value)
        End Set
    End Property
    ''' <summary>
    ''' Excluded from XML because it only reports on CodME.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [CodMEHasValue]() As Boolean
        Get
            ' True for any stored number, including 0.
            If GetColumnValue(Of Integer?)(Columns.CodME) Is Nothing Then
                Return False
            End If
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' False sets CodME to null. True replaces only a null, with 0, and keeps any existing
            ' number; for example, null followed by True gives 0, and 4 followed by True stays 4.
            Dim bln As Integer? = GetColumnValue(Of Integer?)(Columns.CodME)
            If Not value Then
                SetColumnValue(Columns.CodME, Nothing)
            ElseIf value And bln Is Nothing Then
                SetColumnValue(Columns.CodME, 0)
            End If

        End Set
    End Property


#End Region


#Region "PrimaryKey Methods"


#End Region

#Region "ForeignKey Properties"

    Public Function SinistroRecords() As SinistroCollection
        ' Loads the Sinistro rows whose Fk_SinistroLocalAcindente_Sinistro equals this record's
        ' key. A new collection is built and loaded on every call.
        Return New SinistroCollection().Where(Sinistro.Columns.Fk_SinistroLocalAcindente_Sinistro, [Pk_SinistroLocalAcindente]).Load()
    End Function


#End Region


#Region "Update PK Collections"


#End Region

#Region "Insert Methods"

    ''' <summary>
    ''' Creates and saves a row from all the non-key columns and leaves the key to the database.
    ''' CodME arrives as an Integer, so this path always stores a number.
    ''' </summary>
    Public Shared Sub Insert(ByVal varLocalAcidente As String, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String, ByVal varCodME As Integer)
        Dim newItem As New SinistroLocalAcindente()
        newItem.[LocalAcidente] = varLocalAcidente
        newItem.[CreatedOn] = varCreatedOn
        newItem.[ModifiedOn] = varModifiedOn
        newItem.[CreatedBy] = varCreatedBy
        newItem.[ModifiedBy] = varModifiedBy
        newItem.[CodME] = varCodME

        ' Uses the ASP.NET request's user name when a request is present, and the thread
        ' principal's name otherwise, as the name passed to Save.
        If HttpContext.Current IsNot Nothing Then
            newItem.Save(HttpContext.Current.User.Identity.Name)
        Else
            newItem.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

#End Region

#Region "Update Methods"

    ''' <summary>
    ''' Writes every column of the row with the given key without loading it first, so each argument
    ''' replaces the stored value, including the creation fields.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_SinistroLocalAcindente As Integer, ByVal varLocalAcidente As String, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String, ByVal varCodME As Integer)
        Dim newItem As New SinistroLocalAcindente()
        newItem.[Pk_SinistroLocalAcindente] = varPk_SinistroLocalAcindente
        newItem.[LocalAcidente] = varLocalAcidente
        newItem.[CreatedOn] = varCreatedOn
        newItem.[ModifiedOn] = varModifiedOn
        newItem.[CreatedBy] = varCreatedBy
        newItem.[ModifiedBy] = varModifiedBy
        newItem.[CodME] = varCodME
        ' Clearing IsNew on this freshly built object makes Save update the existing row instead
        ' of inserting a new one.
        newItem.IsNew = False

        If HttpContext.Current IsNot Nothing Then
            newItem.Save(HttpContext.Current.User.Identity.Name)
        Else
            newItem.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

#End Region

#Region "Delete Methods"


#End Region

#Region "Columns Struct"
    Public Shared ReadOnly Property Pk_SinistroLocalAcindenteColumn() As TableSchema.TableColumn
        Get
            ' Index 0 stays correct only while the key is the first column added in
            ' GetTableSchema.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property LocalAcidenteColumn() As TableSchema.TableColumn
        Get
            ' Index 1 matches LocalAcidente being the second column added.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CodMEColumn() As TableSchema.TableColumn
        Get
            ' Index 6 relies on CodME being the last of the seven columns.
            Return Schema.Columns(6)
        End Get
    End Property

#End Region
#Region "Columns Struct"
    ''' <summary>
    ''' Column names are kept as shared strings. Each one equals its property name, which Filter
    ''' needs for its GetProperty lookup.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure needs at least one instance member, and this field supplies it.
        ''' </summary>
        Dim x As Integer

        Public Shared [Pk_SinistroLocalAcindente] As String = "Pk_SinistroLocalAcindente"
        Public Shared [LocalAcidente] As String = "LocalAcidente"
        Public Shared [CreatedOn] As String = "CreatedOn"
        Public Shared [ModifiedOn] As String = "ModifiedOn"
        Public Shared [CreatedBy] As String = "CreatedBy"
        Public Shared [ModifiedBy] As String = "ModifiedBy"
        Public Shared [CodME] As String = "CodME"

    End Structure

#End Region

    ''' <summary>
    ''' The body is empty, so a call has no effect.
    ''' </summary>
    Public Sub SetPKValues()
    End Sub

    ''' <summary>
    ''' Only calls the parameterless Save on this record and does nothing with related Sinistro
    ''' rows.
    ''' </summary>
    Public Sub DeepSave()
        Save()
    End Sub

End Class
#End Region
End Namespace

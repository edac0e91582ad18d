' Maps the dbo table D_PostoAcessoSIGE, reached through the provider
' "SubSonicProviderInovarPessoal", onto a SubSonic active record. Every constructor first builds
' the shared table schema once. It then either applies defaults and marks the instance new, or
' loads a row by key or by a column value. Typed properties read and write values through the
' names in the Columns structure, turning database nulls in integer and date columns into fixed
' defaults, and companion HasValue flags expose or clear those nulls. Static Insert and Update
' build a record from loose values and save it under the current web or thread user name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' ActiveRecord class which wraps the D_PostoAcessoSIGE table.
    ''' </summary>
    <Serializable()> _
    Public Class D_PostoAcessoSIGE
        Inherits ActiveRecord(Of D_PostoAcessoSIGE)
#Region ".ctors and Default Settings"
        ''' <summary>
        ''' The schema is built before SetDefaults and MarkNew so that the shared table definition
        ''' exists when defaults are applied to its columns.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' With True, ForceDefaults is used instead of SetDefaults. With False, no defaults are
        ''' applied at all and the record is only marked new.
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
        ''' Defaults are applied first, then the row whose primary key (PK_PostoAcessoSige) equals
        ''' keyID is loaded. The instance is not marked new here.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by a single column and value pair, where the column name is one of the strings in
        ''' the Columns structure, for example Columns.NomePosto.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' This is shared and touches only static schema state. Both the constructors and the
        ''' Schema property route through it.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Builds the schema lazily when BaseSchema is still Nothing. This lets static members such
        ''' as CreateQuery and the typed column accessors work before any instance has been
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
            ' The guard makes the column definitions run once per process. Later calls reuse the
            ' table that was stored and registered at the end of this method.
            If Not IsSchemaInitialized Then
                ' This provider name must match the one used in the AddSchema call below, so the
                ' schema is registered with the same provider that serves the table.
                Dim tbl As New TableSchema.Table("D_PostoAcessoSIGE", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                tbl.Columns = New TableSchema.TableColumnCollection()
                tbl.SchemaName = "dbo"

                ' The order of the Add calls fixes each column's index. The primary key is added
                ' first, so it sits at index 0, which Pk_PostoAcessoSigeColumn reads. Each later
                ' Add fixes the index used by the matching typed column accessor.
                Dim colvarPkPostoAcessoSige As New TableSchema.TableColumn(tbl)
                colvarPkPostoAcessoSige.ColumnName = "PK_PostoAcessoSige"
                colvarPkPostoAcessoSige.DataType = DbType.Int32
                colvarPkPostoAcessoSige.MaxLength = 0
                ' AutoIncrement marks this as a database-generated key. That is why Insert never
                ' assigns it, and why Update must set it to identify the row.
                colvarPkPostoAcessoSige.AutoIncrement = True
                colvarPkPostoAcessoSige.IsNullable = False
                colvarPkPostoAcessoSige.IsPrimaryKey = True
                colvarPkPostoAcessoSige.IsForeignKey = False
                colvarPkPostoAcessoSige.IsReadOnly = False
                tbl.Columns.Add(colvarPkPostoAcessoSige)

                Dim colvarFkPosto As New TableSchema.TableColumn(tbl)
                colvarFkPosto.ColumnName = "FK_Posto"
                colvarFkPosto.DataType = DbType.Int32
                colvarFkPosto.MaxLength = 0
                colvarFkPosto.AutoIncrement = False
                ' This column is nullable, which is why Fk_Posto reads it as Nullable(Of Integer)
                ' and why Fk_PostoHasValue exists. IsForeignKey stays False, so the schema
                ' declares no relation.
                colvarFkPosto.IsNullable = True
                colvarFkPosto.IsPrimaryKey = False
                colvarFkPosto.IsForeignKey = False
                colvarFkPosto.IsReadOnly = False
                tbl.Columns.Add(colvarFkPosto)

                Dim colvarNomePosto As New TableSchema.TableColumn(tbl)
                colvarNomePosto.ColumnName = "NomePosto"
                ' AnsiString with MaxLength 200 describes non-Unicode text of up to 200
                ' characters.
                colvarNomePosto.DataType = DbType.AnsiString
                colvarNomePosto.MaxLength = 200
                colvarNomePosto.AutoIncrement = False
                colvarNomePosto.IsNullable = True
                colvarNomePosto.IsPrimaryKey = False
                colvarNomePosto.IsForeignKey = False
                colvarNomePosto.IsReadOnly = False
                tbl.Columns.Add(colvarNomePosto)

                Dim colvarCreatedOn As New TableSchema.TableColumn(tbl)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                tbl.Columns.Add(colvarCreatedOn)

                ' All three audit name columns (CreatedBy, ModifiedBy, DeletedBy) share this
                ' AnsiString type and a length of 250.
                Dim colvarCreatedBy As New TableSchema.TableColumn(tbl)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                tbl.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(tbl)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                tbl.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(tbl)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                tbl.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As New TableSchema.TableColumn(tbl)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                tbl.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As New TableSchema.TableColumn(tbl)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                tbl.Columns.Add(colvarDeletedBy)

                ' Assigning BaseSchema satisfies the Schema property's null check. Registering
                ' with the provider under the table name makes the definition available there as
                ' well.
                BaseSchema = tbl
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("D_PostoAcessoSIGE", tbl)
            End If
        End Sub

        ''' <summary>
        ''' Query accessor for the table
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            ' Going through Schema, rather than BaseSchema, builds the schema first if nothing has
            ' built it yet.
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"
        <XmlAttribute("Pk_PostoAcessoSige")> _
        Public Property Pk_PostoAcessoSige() As Integer
            Get
                ' Column access uses the Columns structure's strings, which must equal the
                ' ColumnName values set in GetTableSchema.
                Return GetColumnValue(Of Integer)(Columns.Pk_PostoAcessoSige)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_PostoAcessoSige, value)
            End Set
        End Property

        <XmlAttribute("Fk_Posto")> _
        Public Property Fk_Posto() As Integer
            Get
                ' A NULL in FK_Posto reads as 0. A row storing NULL and a row storing 0 both
                ' return 0 here, and only Fk_PostoHasValue tells them apart.
                Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Posto)
                If Not currentValue.HasValue Then
                    Return 0
                Else
                    Return currentValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' The setter always stores a number, so after any assignment Fk_PostoHasValue is
                ' True. To store NULL, set Fk_PostoHasValue to False instead.
                SetColumnValue(Columns.Fk_Posto, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of XML serialization, so only the value attribute is
        ''' written.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_PostoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Posto).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Setting False writes Nothing, which clears the column to null. Setting True
                ' writes 0 only when the column is currently null, so an existing value survives;
                ' for example, a stored 7 stays 7.
                Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Posto)
                If Not value Then
                    SetColumnValue(Columns.Fk_Posto, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    SetColumnValue(Columns.Fk_Posto, 0)
                End If
            End Set
        End Property

        <XmlAttribute("NomePosto")> _
        Public Property NomePosto() As String
            Get
                Return GetColumnValue(Of String)(Columns.NomePosto)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NomePosto, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As DateTime
                Dim storedValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not storedValue.HasValue Then
                    ' A null date reads as this fixed default date. It is the same value that
                    ' CreatedOnHasValue writes, so callers cannot tell null from that stored date
                    ' without the HasValue flag.
                    result = New DateTime(1900, 1, 1)
                Else
                    result = storedValue.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                ' The value is stored as given, so assigning through this property always leaves
                ' the column non-null.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Follows the same rule as Fk_PostoHasValue. False clears the column to null,
                ' while True fills in the fixed default date only when the column is null.
                Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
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
                Dim result As DateTime
                ' ModifiedOn uses the same null-to-default-date mapping as CreatedOn.
                Dim storedValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not storedValue.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = storedValue.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Follows the same clear-or-fill rule as CreatedOnHasValue, applied to ModifiedOn.
                Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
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

        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim result As DateTime
                ' DeletedOn uses the same null-to-default-date mapping as CreatedOn.
                Dim storedValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not storedValue.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = storedValue.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Follows the same clear-or-fill rule as CreatedOnHasValue, applied to DeletedOn.
                Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property
#End Region

#Region "ObjectDataSource support"
        ''' <summary>
        ''' Creates a new record through the parameterless constructor, which marks it new, then
        ''' assigns every non-key column and saves. The key is left to the database. The typed
        ''' setters always write a value, so FK_Posto and the three date columns are never stored as
        ''' null through this method.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Posto As Integer, ByVal varNomePosto As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim newRecord As D_PostoAcessoSIGE = New D_PostoAcessoSIGE()
            newRecord.Fk_Posto = varFk_Posto
            newRecord.NomePosto = varNomePosto
            newRecord.CreatedOn = varCreatedOn
            newRecord.CreatedBy = varCreatedBy
            newRecord.ModifiedOn = varModifiedOn
            newRecord.ModifiedBy = varModifiedBy
            newRecord.DeletedOn = varDeletedOn
            newRecord.DeletedBy = varDeletedBy
            ' HttpContext.Current is Nothing outside an ASP.NET request. In that case the name
            ' passed to Save comes from the current thread's principal instead of the web user.
            If HttpContext.Current IsNot Nothing Then
                newRecord.Save(HttpContext.Current.User.Identity.Name)
            Else
                newRecord.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        Public Shared Sub Update(ByVal varPk_PostoAcessoSige As Integer, ByVal varFk_Posto As Integer, ByVal varNomePosto As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            ' Builds a fresh instance instead of loading the existing row. Every column, key
            ' included, is therefore overwritten with the arguments passed in.
            Dim existingRecord As D_PostoAcessoSIGE = New D_PostoAcessoSIGE()
            existingRecord.Pk_PostoAcessoSige = varPk_PostoAcessoSige
            existingRecord.Fk_Posto = varFk_Posto
            existingRecord.NomePosto = varNomePosto
            existingRecord.CreatedOn = varCreatedOn
            existingRecord.CreatedBy = varCreatedBy
            existingRecord.ModifiedOn = varModifiedOn
            existingRecord.ModifiedBy = varModifiedBy
            existingRecord.DeletedOn = varDeletedOn
            existingRecord.DeletedBy = varDeletedBy
            ' The parameterless constructor marked the record new. Resetting IsNew makes Save
            ' treat it as an existing row identified by Pk_PostoAcessoSige. Without this line,
            ' Save would attempt an insert.
            existingRecord.IsNew = False
            If HttpContext.Current IsNot Nothing Then
                existingRecord.Save(HttpContext.Current.User.Identity.Name)
            Else
                existingRecord.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Typed Columns"
        ''' <summary>
        ''' The typed column accessors index Schema.Columns by position, matching the order of the
        ''' Add calls in GetTableSchema. Reordering those calls would make these accessors return
        ''' the wrong column.
        ''' </summary>
        Public Shared ReadOnly Property Pk_PostoAcessoSigeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_PostoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property NomePostoColumn() As TableSchema.TableColumn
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

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the shared column-name strings used by every property accessor. Each value must
        ''' equal the ColumnName given to the matching column in GetTableSchema.
        ''' </summary>
        Public Structure Columns
            Public x As Integer
            Public Shared Pk_PostoAcessoSige As String = "PK_PostoAcessoSige"
            Public Shared Fk_Posto As String = "FK_Posto"
            Public Shared NomePosto As String = "NomePosto"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
        End Structure
#End Region
    End Class

End Namespace

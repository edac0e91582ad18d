' Maps one row of the FicheiroBancoDGT table in the SubSonicProviderInovarPessoal data provider
' onto an ActiveRecord object with typed properties. The table schema is built in code the first
' time a constructor or the Schema property needs it. It is then registered with the provider, and
' the base class reads it for loading, saving and building queries. Each property reads and writes
' through GetColumnValue and SetColumnValue, keyed by the names in the Columns structure. Nullable
' Integer and DateTime columns get a companion HasValue property, because their getters turn a
' database null into 0 or 1 January 1900. The shared Insert and Update methods fill a fresh object
' from their arguments and save it under the current user's name.
Option Explicit On
Imports System
Imports System.Xml.Serialization
Imports SubSonic.DataService
Imports SubSonic.SqlQuery
Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the FicheiroBancoDGT table.
    ''' </summary>
    <Serializable()> _
    Public Class FicheiroBancoDGT
        Inherits ActiveRecord(Of FicheiroBancoDGT)
#Region " .ctors and Default Settings "

        ''' <summary>
        ''' Creates an unsaved record. SetSQLProps runs first in every constructor, so the table
        ''' schema exists before defaults are applied or a row is loaded. MarkNew then flags the
        ''' object so that a later Save inserts a row instead of updating one.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Gives the constructors that take no useDatabaseDefaults flag a single shared call to the
        ''' base SetDefaults.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is True, ForceDefaults is used instead of SetDefaults. When it
        ''' is False, neither runs, so the record starts with no defaults applied. In both cases
        ''' MarkNew makes the next Save an insert.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key, PK_FicheiroBancoDGT, which is the only column
        ''' marked IsPrimaryKey in the schema built below.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row by matching a single column against columnValue. columnName should be one of
        ''' the names held in the Columns structure.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor and the Schema property come through here. Repeated calls do little,
        ''' because GetTableSchema skips its work once IsSchemaInitialized is true.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region

#Region " Schema and Query Accessor  "

        Public Shared ReadOnly Property Schema() As TableSchema.Table

            Get
                ' Builds the schema on demand for shared callers, such as CreateQuery and the
                ' typed column accessors, which can run before any instance has been constructed.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()
            ' Without this guard every construction would rebuild the column collection and
            ' register the table with the provider again.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tbl As TableSchema.Table = New TableSchema.Table("FicheiroBancoDGT", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                ' The provider name used to create the table must match the one used at the end of
                ' this method to register the schema, so the two must change together.
                tbl.Columns = New TableSchema.TableColumnCollection()
                tbl.SchemaName = "dbo"
                'columns

                Dim colvarPk_FicheiroBancoDGT As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                ' Column order matters. Each Columns.Add appends at the next index, and the typed
                ' column accessors at the end of the class read Schema.Columns(0) to
                ' Schema.Columns(10) by position. Inserting or reordering a column here shifts
                ' every accessor after it.
                colvarPk_FicheiroBancoDGT.ColumnName = "PK_FicheiroBancoDGT"
                colvarPk_FicheiroBancoDGT.DataType = DbType.Int32
                colvarPk_FicheiroBancoDGT.MaxLength = 0
                ' AutoIncrement marks the key as generated by the database, which is why the
                ' shared Insert method never assigns it.
                colvarPk_FicheiroBancoDGT.AutoIncrement = True
                colvarPk_FicheiroBancoDGT.IsNullable = False
                ' This is the only primary key column. LoadByKey and the shared Update method
                ' identify the target row through it.
                colvarPk_FicheiroBancoDGT.IsPrimaryKey = True
                colvarPk_FicheiroBancoDGT.IsForeignKey = False
                colvarPk_FicheiroBancoDGT.IsReadOnly = False

                tbl.Columns.Add(colvarPk_FicheiroBancoDGT)

                Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFk_Escola.ColumnName = "Fk_Escola"
                colvarFk_Escola.DataType = DbType.Int32
                colvarFk_Escola.MaxLength = 0
                colvarFk_Escola.AutoIncrement = False
                ' Every column after the key is nullable. That is why each Integer and DateTime
                ' property below is paired with a HasValue property that can report and write a
                ' null.
                colvarFk_Escola.IsNullable = True
                colvarFk_Escola.IsPrimaryKey = False
                colvarFk_Escola.IsForeignKey = False
                colvarFk_Escola.IsReadOnly = False

                tbl.Columns.Add(colvarFk_Escola)

                Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarAno.ColumnName = "Ano"
                colvarAno.DataType = DbType.Int32
                colvarAno.MaxLength = 0
                colvarAno.AutoIncrement = False
                colvarAno.IsNullable = True
                colvarAno.IsPrimaryKey = False
                colvarAno.IsForeignKey = False
                colvarAno.IsReadOnly = False

                tbl.Columns.Add(colvarAno)

                Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarMes.ColumnName = "Mes"
                colvarMes.DataType = DbType.Int32
                colvarMes.MaxLength = 0
                colvarMes.AutoIncrement = False
                colvarMes.IsNullable = True
                colvarMes.IsPrimaryKey = False
                colvarMes.IsForeignKey = False
                colvarMes.IsReadOnly = False

                tbl.Columns.Add(colvarMes)

                Dim colvarNumeroFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarNumeroFicheiro.ColumnName = "NumeroFicheiro"
                colvarNumeroFicheiro.DataType = DbType.AnsiString
                ' MaxLength bounds the AnsiString (non-Unicode) columns: 50 characters for
                ' NumeroFicheiro and 250 for CreatedBy, ModifiedBy and DeletedBy.
                colvarNumeroFicheiro.MaxLength = 50
                colvarNumeroFicheiro.AutoIncrement = False
                colvarNumeroFicheiro.IsNullable = True
                colvarNumeroFicheiro.IsPrimaryKey = False
                colvarNumeroFicheiro.IsForeignKey = False
                colvarNumeroFicheiro.IsReadOnly = False

                tbl.Columns.Add(colvarNumeroFicheiro)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False

                tbl.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False

                tbl.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False

                tbl.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False

                tbl.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False

                tbl.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False

                tbl.Columns.Add(colvarDeletedBy)


                ' Assigning BaseSchema is what the Schema property returns from now on, and it
                ' lets the ActiveRecord base class work with this table.
                BaseSchema = tbl
                'Add this TableSchema to the Schemas collection in the data provider.
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("FicheiroBancoDGT", tbl)
            End If
        End Sub

        ''' <summary>
        ''' Going through Schema ensures the table is built and registered before the query is
        ''' created.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region " Props "

        ''' <summary>
        ''' The key has a plain Integer getter with no null handling, because its column is declared
        ''' not nullable.
        ''' </summary>
        <XmlAttribute("Pk_FicheiroBancoDGT")> _
        Public Property [Pk_FicheiroBancoDGT]() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroBancoDGT)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_FicheiroBancoDGT, value)
            End Set
        End Property

        <XmlAttribute("Fk_Escola")> _
        Public Property [Fk_Escola]() As Integer
            Get
                ' A database null is reported as 0, so Fk_Escola alone cannot tell a null from a
                ' stored 0. Use Fk_EscolaHasValue to distinguish them.
                Dim _ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
                If _ret.HasValue Then
                    Return _ret.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                ' This setter stores a concrete Integer. Writing a null is only possible through
                ' Fk_EscolaHasValue = False.
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this helper flag out of XML serialization, so that only the column value
        ''' is written as an attribute.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [Fk_EscolaHasValue]() As Boolean
            Get
                Dim _ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)

                Return _ret.HasValue
            End Get

            Set(ByVal value As Boolean)
                ' The current value is read first so that setting True fills in 0 only when the
                ' column is null and otherwise keeps what is there. For example, Fk_Escola 7 stays
                ' 7, while a null becomes 0. Setting False stores Nothing, which clears the
                ' column.
                Dim _ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
                If value = False Then
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                ElseIf value = True And Not _ret.HasValue Then
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Follows the same null-to-0 pattern as Fk_Escola, so a null Ano reads back as 0 and only
        ''' AnoHasValue shows the difference.
        ''' </summary>
        <XmlAttribute("Ano")> _
        Public Property [Ano]() As Integer
            Get
                Dim _ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
                If _ret.HasValue Then
                    Return _ret.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Ano, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [AnoHasValue]() As Boolean
            Get
                Dim _ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)

                Return _ret.HasValue
            End Get

            Set(ByVal value As Boolean)
                ' Setting True on a null Ano stores 0 and leaves an existing year unchanged.
                ' Setting False clears it.
                Dim _ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
                If value = False Then
                    SetColumnValue(Columns.Ano, Nothing)
                ElseIf value = True And Not _ret.HasValue Then
                    SetColumnValue(Columns.Ano, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Follows the same null-to-0 pattern: a null Mes reads as 0, which is indistinguishable
        ''' from a stored 0 without MesHasValue.
        ''' </summary>
        <XmlAttribute("Mes")> _
        Public Property [Mes]() As Integer
            Get
                Dim _ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
                If _ret.HasValue Then
                    Return _ret.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Mes, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [MesHasValue]() As Boolean
            Get
                Dim _ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)

                Return _ret.HasValue
            End Get

            Set(ByVal value As Boolean)
                ' Setting True fills a null Mes with 0 and keeps any other value. Setting False
                ' stores Nothing.
                Dim _ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
                If value = False Then
                    SetColumnValue(Columns.Mes, Nothing)
                ElseIf value = True And Not _ret.HasValue Then
                    SetColumnValue(Columns.Mes, 0)
                End If
            End Set
        End Property

        <XmlAttribute("NumeroFicheiro")> _
        Public Property [NumeroFicheiro]() As String
            Get
                ' String columns have no HasValue companion, because a String can itself hold
                ' Nothing.
                Return GetColumnValue(Of String)(Columns.NumeroFicheiro)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NumeroFicheiro, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property [CreatedOn]() As DateTime
            Get
                Dim _ret As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If _ret.HasValue Then
                    Return _ret.Value
                Else
                    ' A null CreatedOn reads as 1 January 1900. CreatedOnHasValue is the way to
                    ' tell that fallback from a real stored date.
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [CreatedOnHasValue]() As Boolean
            Get
                Dim _ret As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)

                Return _ret.HasValue
            End Get

            Set(ByVal value As Boolean)
                ' Setting True on a null date stores 1 January 1900, the same value the getter
                ' reports for null. CreatedOn therefore reads the same before and after, while
                ' CreatedOnHasValue changes from False to True.
                Dim _ret As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If value = False Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value = True And Not _ret.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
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

        <XmlAttribute("ModifiedOn")> _
        Public Property [ModifiedOn]() As DateTime
            Get
                Dim _ret As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If _ret.HasValue Then
                    Return _ret.Value
                Else
                    ' A null ModifiedOn also reads as 1 January 1900, so compare against
                    ' ModifiedOnHasValue rather than that date.
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [ModifiedOnHasValue]() As Boolean
            Get
                Dim _ret As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)

                Return _ret.HasValue
            End Get

            Set(ByVal value As Boolean)
                ' Setting True fills a null ModifiedOn with 1 January 1900 and keeps a date that
                ' is already set. Setting False stores Nothing.
                Dim _ret As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If value = False Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value = True And Not _ret.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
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

        <XmlAttribute("DeletedOn")> _
        Public Property [DeletedOn]() As DateTime
            Get
                Dim _ret As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
                If _ret.HasValue Then
                    Return _ret.Value
                Else
                    ' A null DeletedOn reads as 1 January 1900. Checking DeletedOnHasValue is the
                    ' way to tell whether any date is stored.
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [DeletedOnHasValue]() As Boolean
            Get
                Dim _ret As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)

                Return _ret.HasValue
            End Get

            Set(ByVal value As Boolean)
                Dim _ret As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
                If value = False Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value = True And Not _ret.HasValue Then
                    ' As with the other dates, True fills a null DeletedOn with 1 January 1900 and
                    ' leaves an existing date untouched.
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("DeletedBy")> _
        Public Property [DeletedBy]() As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property

#End Region

#Region " Columns Struct"
        ''' <summary>
        ''' Holds the column names as stored in the table, which serve as keys for GetColumnValue
        ''' and SetColumnValue. A renamed column must change both here and in GetTableSchema.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A VB Structure must declare at least one instance member, and shared fields do not
            ''' count, so this field is what lets the declaration compile.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' The string is spelled PK_ while the property is Pk_. It must equal the ColumnName
            ''' set in GetTableSchema.
            ''' </summary>
            Public Shared Pk_FicheiroBancoDGT As String = "PK_FicheiroBancoDGT"
            Public Shared Fk_Escola As String = "Fk_Escola"
            Public Shared Ano As String = "Ano"
            Public Shared Mes As String = "Mes"
            Public Shared NumeroFicheiro As String = "NumeroFicheiro"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
        End Structure
#End Region

#Region " Shared Query Methods "

        ''' <summary>
        ''' Creates and saves a new row in one call. Every Integer and DateTime argument is
        ''' non-nullable, so this method writes values to those columns rather than nulls: a missing
        ''' year becomes 0 and a missing date must still be supplied.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varNumeroFicheiro As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)

            ' The parameterless constructor marks the object as new, so the Save below inserts a
            ' row and the key is left to the database.
            Dim item As New FicheiroBancoDGT()

            item.Fk_Escola = varFk_Escola

            item.Ano = varAno

            item.Mes = varMes

            item.NumeroFicheiro = varNumeroFicheiro

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' The name passed to Save comes from the current web request's user when an
            ' HttpContext exists, and otherwise from the thread's principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub

        ''' <summary>
        ''' Overwrites the row whose key is varPk_FicheiroBancoDGT. Nothing is read from the
        ''' existing row first, so any value the caller wants to keep must be passed in again.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_FicheiroBancoDGT As Integer, ByVal varFk_Escola As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varNumeroFicheiro As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)

            Dim item As New FicheiroBancoDGT()

            item.Pk_FicheiroBancoDGT = varPk_FicheiroBancoDGT

            item.Fk_Escola = varFk_Escola

            item.Ano = varAno

            item.Mes = varMes

            item.NumeroFicheiro = varNumeroFicheiro

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' New() marked the object as new. Clearing IsNew makes Save update the row identified
            ' by Pk_FicheiroBancoDGT; without this step Save would insert a new row.
            item.IsNew = False

            ' Chooses the user name for Save the same way Insert does.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        Public Shared ReadOnly Property [Pk_FicheiroBancoDGTColumn]() As TableSchema.TableColumn
            Get
                ' Index 0 is the first column added in GetTableSchema, which is the key. These
                ' positional indices stay correct only while the Columns.Add order there is
                ' unchanged.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property [Fk_EscolaColumn]() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property [AnoColumn]() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property [MesColumn]() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property [NumeroFicheiroColumn]() As TableSchema.TableColumn
            Get
                ' Index 4 is NumeroFicheiro, the fifth column added to the schema.
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property [CreatedOnColumn]() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property [CreatedByColumn]() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property [ModifiedOnColumn]() As TableSchema.TableColumn
            Get
                ' Index 7 is ModifiedOn, which was added after CreatedOn and CreatedBy.
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property [ModifiedByColumn]() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property [DeletedOnColumn]() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property [DeletedByColumn]() As TableSchema.TableColumn
            Get
                ' Index 10 is the last of the eleven columns, DeletedBy.
                Return Schema.Columns(10)
            End Get
        End Property

#End Region

    End Class
End Namespace

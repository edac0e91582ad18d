' Maps the table A_SumariosFaltaSalaDeEstudo, served by the SubSonicProviderEnsinoBasico data
' provider, to an ActiveRecord class whose thirteen column properties read and write the record's
' values by column name. The file also holds a list class for SumariosNaoIntegrado records that
' can be narrowed in memory. Every constructor and the Schema property first make sure the shared
' table schema exists, so column lookups, queries and saves all work from the same column list.
' Nullable numeric and date columns appear as plain values with a fixed default, each paired with
' a HasValue flag that reads or sets the database null. The shared Insert and Update methods fill
' a fresh record from their arguments and save it under the current web or thread user's name,
' while the collection's Filter drops items whose public properties fail the stored equality
' conditions.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports SubSonic
Imports SubSonic.Query
Imports SubSonic.DataService
Imports SubSonic.SqlFragment
Imports System.Data.SqlClient
Imports System.Linq
Imports System.Xml.Serialization
Imports System.Web
Imports System.Threading

Namespace LorroTix.DALENSINOBASICO
#Region "CLASSE: SumariosFaltaSalaDeEstudo"
    ''' <summary>
    ''' One row of A_SumariosFaltaSalaDeEstudo. The class declares no fields of its own; every
    ''' column value is read and written through the ActiveRecord base by column name.
    ''' </summary>
    <Serializable()>
    Public Class SumariosFaltaSalaDeEstudo
        Inherits ActiveRecord(Of SumariosFaltaSalaDeEstudo)
#Region " Initialize Data "
        ''' <summary>
        ''' Creates an unsaved record. The schema is built first because the defaults and the column
        ''' setters look columns up in it. Defaults are then applied, and MarkNew makes a later Save
        ''' insert a row instead of updating one.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' With useDatabaseDefaults set to False no defaults are applied at all, so the columns
        ''' start empty. With True, ForceDefaults is used in place of SetDefaults. In both cases the
        ''' record is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' This is the one place where the non-forcing constructors apply defaults, so a change
        ''' here affects New(), New(keyID) and New(columnName, columnValue) together.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key equals keyID, after the schema is built and defaults are
        ''' applied. Unlike New(), this constructor does not call MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by any single column. columnName must be the database column name, such as the
        ''' strings in Columns (for example "FK_Aluno"), not the property name.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared and cheap to repeat, because GetTableSchema only builds the table while
        ''' IsSchemaInitialized is false. Every constructor calls it before touching any column.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region
#Region " Schema Accessor "
        ''' <summary>
        ''' Builds the schema on first access, so shared callers such as CreateQuery and the typed
        ''' column properties work before any instance has been constructed.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property
#End Region
#Region " Query Accessor "
        ''' <summary>
        ''' Returns a SubSonic query over this table. Because it reads Schema, it also triggers
        ''' schema creation when needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region
#Region " Table Schema "
        ''' <summary>
        ''' Adds the columns in a fixed order: the primary key is at 0 and ModifiedBy at 12. The
        ''' typed column properties below index into that order, so adding or moving a column here
        ''' shifts their positions.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                ' The table is bound to the provider registered as SubSonicProviderEnsinoBasico,
                ' which must exist under that exact name, and it sits in the dbo schema.
                Dim tbl As TableSchema.Table = New TableSchema.Table("A_SumariosFaltaSalaDeEstudo", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                tbl.Columns = New TableSchema.TableColumnCollection()
                tbl.SchemaName = "dbo"
                'columns
                Dim colvarPk_SumariosFaltaSalaDeEstudo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarPk_SumariosFaltaSalaDeEstudo.ColumnName = "PK_SumariosFaltaSalaDeEstudo"
                colvarPk_SumariosFaltaSalaDeEstudo.DataType = DbType.Int32
                colvarPk_SumariosFaltaSalaDeEstudo.MaxLength = 0
                ' The key is AutoIncrement, so the database assigns it on insert. Insert never
                ' sets it, while Update sets it to select the row to change.
                colvarPk_SumariosFaltaSalaDeEstudo.AutoIncrement = True
                colvarPk_SumariosFaltaSalaDeEstudo.IsNullable = False
                colvarPk_SumariosFaltaSalaDeEstudo.IsPrimaryKey = True
                colvarPk_SumariosFaltaSalaDeEstudo.IsForeignKey = False
                colvarPk_SumariosFaltaSalaDeEstudo.IsReadOnly = False
                tbl.Columns.Add(colvarPk_SumariosFaltaSalaDeEstudo)

                Dim colvarFk_SumariosSalaDeEstudo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFk_SumariosSalaDeEstudo.ColumnName = "FK_SumariosSalaDeEstudo"
                colvarFk_SumariosSalaDeEstudo.DataType = DbType.Int32
                colvarFk_SumariosSalaDeEstudo.MaxLength = 0
                colvarFk_SumariosSalaDeEstudo.AutoIncrement = False
                ' Every column after the key is nullable. That is why the numeric and date
                ' properties pair a default-valued getter with a HasValue flag.
                colvarFk_SumariosSalaDeEstudo.IsNullable = True
                colvarFk_SumariosSalaDeEstudo.IsPrimaryKey = False
                ' Although these columns are named as links to other tables, they are declared
                ' with IsForeignKey False, so the schema records no relation for any of them.
                colvarFk_SumariosSalaDeEstudo.IsForeignKey = False
                colvarFk_SumariosSalaDeEstudo.IsReadOnly = False
                tbl.Columns.Add(colvarFk_SumariosSalaDeEstudo)

                Dim colvarFk_Aluno As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFk_Aluno.ColumnName = "FK_Aluno"
                colvarFk_Aluno.DataType = DbType.Int32
                colvarFk_Aluno.MaxLength = 0
                colvarFk_Aluno.AutoIncrement = False
                colvarFk_Aluno.IsNullable = True
                colvarFk_Aluno.IsPrimaryKey = False
                colvarFk_Aluno.IsForeignKey = False
                colvarFk_Aluno.IsReadOnly = False
                tbl.Columns.Add(colvarFk_Aluno)

                Dim colvarDataSumario As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarDataSumario.ColumnName = "DataSumario"
                ' DataSumario is a DateTime column, whereas the start and end times that follow
                ' are stored as ANSI text of at most 50 characters rather than as time values.
                colvarDataSumario.DataType = DbType.DateTime
                colvarDataSumario.MaxLength = 0
                colvarDataSumario.AutoIncrement = False
                colvarDataSumario.IsNullable = True
                colvarDataSumario.IsPrimaryKey = False
                colvarDataSumario.IsForeignKey = False
                colvarDataSumario.IsReadOnly = False
                tbl.Columns.Add(colvarDataSumario)

                Dim colvarHoraInicio As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarHoraInicio.ColumnName = "HoraInicio"
                colvarHoraInicio.DataType = DbType.AnsiString
                colvarHoraInicio.MaxLength = 50
                colvarHoraInicio.AutoIncrement = False
                colvarHoraInicio.IsNullable = True
                colvarHoraInicio.IsPrimaryKey = False
                colvarHoraInicio.IsForeignKey = False
                colvarHoraInicio.IsReadOnly = False
                tbl.Columns.Add(colvarHoraInicio)

                Dim colvarHoraFim As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarHoraFim.ColumnName = "HoraFim"
                colvarHoraFim.DataType = DbType.AnsiString
                colvarHoraFim.MaxLength = 50
                colvarHoraFim.AutoIncrement = False
                colvarHoraFim.IsNullable = True
                colvarHoraFim.IsPrimaryKey = False
                colvarHoraFim.IsForeignKey = False
                colvarHoraFim.IsReadOnly = False
                tbl.Columns.Add(colvarHoraFim)

                Dim colvarFk_SalaDeEstudo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFk_SalaDeEstudo.ColumnName = "FK_SalaDeEstudo"
                colvarFk_SalaDeEstudo.DataType = DbType.Int32
                colvarFk_SalaDeEstudo.MaxLength = 0
                colvarFk_SalaDeEstudo.AutoIncrement = False
                colvarFk_SalaDeEstudo.IsNullable = True
                colvarFk_SalaDeEstudo.IsPrimaryKey = False
                colvarFk_SalaDeEstudo.IsForeignKey = False
                colvarFk_SalaDeEstudo.IsReadOnly = False
                tbl.Columns.Add(colvarFk_SalaDeEstudo)

                Dim colvarFk_DisciplinaSalaDeEstudo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFk_DisciplinaSalaDeEstudo.ColumnName = "FK_DisciplinaSalaDeEstudo"
                colvarFk_DisciplinaSalaDeEstudo.DataType = DbType.Int32
                colvarFk_DisciplinaSalaDeEstudo.MaxLength = 0
                colvarFk_DisciplinaSalaDeEstudo.AutoIncrement = False
                colvarFk_DisciplinaSalaDeEstudo.IsNullable = True
                colvarFk_DisciplinaSalaDeEstudo.IsPrimaryKey = False
                colvarFk_DisciplinaSalaDeEstudo.IsForeignKey = False
                colvarFk_DisciplinaSalaDeEstudo.IsReadOnly = False
                tbl.Columns.Add(colvarFk_DisciplinaSalaDeEstudo)

                Dim colvarTipoFaltaSalaDeEstudo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarTipoFaltaSalaDeEstudo.ColumnName = "TipoFaltaSalaDeEstudo"
                colvarTipoFaltaSalaDeEstudo.DataType = DbType.Int32
                colvarTipoFaltaSalaDeEstudo.MaxLength = 0
                colvarTipoFaltaSalaDeEstudo.AutoIncrement = False
                colvarTipoFaltaSalaDeEstudo.IsNullable = True
                colvarTipoFaltaSalaDeEstudo.IsPrimaryKey = False
                colvarTipoFaltaSalaDeEstudo.IsForeignKey = False
                colvarTipoFaltaSalaDeEstudo.IsReadOnly = False
                tbl.Columns.Add(colvarTipoFaltaSalaDeEstudo)

                ' The four audit columns are ordinary nullable columns in this schema. They are
                ' filled through their own properties or from the Insert and Update arguments.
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
                colvarCreatedBy.MaxLength = 50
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
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                tbl.Columns.Add(colvarModifiedBy)

                ' The Schema property tests BaseSchema for Nothing, so this assignment is what
                ' stops later Schema reads from rebuilding the table.
                BaseSchema = tbl
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("A_SumariosFaltaSalaDeEstudo", tbl)
            End If
        End Sub

#End Region

#Region " Props "
        ''' <summary>
        ''' The key is read as a plain Integer with no null handling, because its column is declared
        ''' non-nullable.
        ''' </summary>
        <XmlAttribute("Pk_SumariosFaltaSalaDeEstudo")>
        Public Property Pk_SumariosFaltaSalaDeEstudo As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_SumariosFaltaSalaDeEstudo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_SumariosFaltaSalaDeEstudo, value)
            End Set
        End Property

        <XmlAttribute("Fk_SumariosSalaDeEstudo")>
        Public Property Fk_SumariosSalaDeEstudo As Integer
            Get
                ' A database null arrives as an empty Integer? and is reported as 0, so a stored 0
                ' and a null look the same here. Fk_SumariosSalaDeEstudoHasValue tells them apart.
                Return GetColumnValue(Of Integer?)(Columns.Fk_SumariosSalaDeEstudo).GetValueOrDefault(0)
            End Get
            Set(ByVal value As Integer)
                ' Always stores a value, never null. To clear the column, set the HasValue flag to
                ' False.
                SetColumnValue(Columns.Fk_SumariosSalaDeEstudo, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of XML output, so a null column serializes only as the
        ''' getter's 0.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_SumariosSalaDeEstudoHasValue As Boolean
            Get
                ' Reads the nullable value directly, since the Integer getter above hides null as
                ' 0.
                If GetColumnValue(Of Integer?)(Columns.Fk_SumariosSalaDeEstudo).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' False writes a database null. True on a null column writes 0, and True on a
                ' column that already holds a value leaves it unchanged. For example, starting
                ' from null, setting True makes the getter return 0 and the flag read True.
                Dim varCurrent = GetColumnValue(Of Integer?)(Columns.Fk_SumariosSalaDeEstudo)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_SumariosSalaDeEstudo, Nothing)
                ElseIf (value And Not varCurrent.HasValue) Then
                    SetColumnValue(Columns.Fk_SumariosSalaDeEstudo, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Aluno")>
        Public Property Fk_Aluno As Integer
            Get
                ' Follows the same rule: a null FK_Aluno reads as 0.
                Return GetColumnValue(Of Integer?)(Columns.Fk_Aluno).GetValueOrDefault(0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Aluno, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property Fk_AlunoHasValue As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Aluno).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' False stores null. True only fills a null column with 0 and keeps an existing
                ' value such as 42.
                Dim varCurrent = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_Aluno, Nothing)
                ElseIf (value And Not varCurrent.HasValue) Then
                    SetColumnValue(Columns.Fk_Aluno, 0)
                End If
            End Set
        End Property

        <XmlAttribute("DataSumario")>
        Public Property DataSumario As Date
            Get
                ' A null DataSumario reads as the fixed default Date built here. The HasValue
                ' setter writes the same Date, so comparing against it cannot distinguish a stored
                ' default from null.
                Return GetColumnValue(Of Date?)(Columns.DataSumario).GetValueOrDefault(New Date(1900, 1, 1))
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.DataSumario, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property DataSumarioHasValue As Boolean
            Get
                If GetColumnValue(Of Date?)(Columns.DataSumario).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' False stores null. True on a null column writes the same fixed default Date the
                ' getter already returns, so the flag turns True while the visible value stays the
                ' same.
                Dim varCurrent = GetColumnValue(Of Date?)(Columns.DataSumario)
                If (Not value) Then
                    SetColumnValue(Columns.DataSumario, Nothing)
                ElseIf (value And Not varCurrent.HasValue) Then
                    SetColumnValue(Columns.DataSumario, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("HoraInicio")>
        Public Property HoraInicio As String
            Get
                ' The text columns have no HasValue pair; the String itself carries null when the
                ' column is empty.
                Return GetColumnValue(Of String)(Columns.HoraInicio)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.HoraInicio, value)
            End Set
        End Property

        <XmlAttribute("HoraFim")>
        Public Property HoraFim As String
            Get
                ' Holds the end time as free text, so nothing ties it to HoraInicio or checks it
                ' against a time format.
                Return GetColumnValue(Of String)(Columns.HoraFim)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.HoraFim, value)
            End Set
        End Property

        <XmlAttribute("Fk_SalaDeEstudo")>
        Public Property Fk_SalaDeEstudo As Integer
            Get
                ' A null FK_SalaDeEstudo reads as 0, like the other nullable integer columns.
                Return GetColumnValue(Of Integer?)(Columns.Fk_SalaDeEstudo).GetValueOrDefault(0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_SalaDeEstudo, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property Fk_SalaDeEstudoHasValue As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_SalaDeEstudo).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Follows the same pattern: False clears to null, and True fills only a null
                ' column with 0.
                Dim varCurrent = GetColumnValue(Of Integer?)(Columns.Fk_SalaDeEstudo)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_SalaDeEstudo, Nothing)
                ElseIf (value And Not varCurrent.HasValue) Then
                    SetColumnValue(Columns.Fk_SalaDeEstudo, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_DisciplinaSalaDeEstudo")>
        Public Property Fk_DisciplinaSalaDeEstudo As Integer
            Get
                ' A null FK_DisciplinaSalaDeEstudo reads as 0, which is indistinguishable from a
                ' stored 0 without the HasValue flag.
                Return GetColumnValue(Of Integer?)(Columns.Fk_DisciplinaSalaDeEstudo).GetValueOrDefault(0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_DisciplinaSalaDeEstudo, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property Fk_DisciplinaSalaDeEstudoHasValue As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_DisciplinaSalaDeEstudo).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varCurrent = GetColumnValue(Of Integer?)(Columns.Fk_DisciplinaSalaDeEstudo)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_DisciplinaSalaDeEstudo, Nothing)
                ElseIf (value And Not varCurrent.HasValue) Then
                    SetColumnValue(Columns.Fk_DisciplinaSalaDeEstudo, 0)
                End If
            End Set
        End Property

        <XmlAttribute("TipoFaltaSalaDeEstudo")>
        Public Property TipoFaltaSalaDeEstudo As Integer
            Get
                ' The type code is a plain Integer, and a null code reads as 0, the same as a
                ' stored 0.
                Return GetColumnValue(Of Integer?)(Columns.TipoFaltaSalaDeEstudo).GetValueOrDefault(0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.TipoFaltaSalaDeEstudo, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property TipoFaltaSalaDeEstudoHasValue As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.TipoFaltaSalaDeEstudo).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' False clears the code to null, and True on a null code writes 0.
                Dim varCurrent = GetColumnValue(Of Integer?)(Columns.TipoFaltaSalaDeEstudo)
                If (Not value) Then
                    SetColumnValue(Columns.TipoFaltaSalaDeEstudo, Nothing)
                ElseIf (value And Not varCurrent.HasValue) Then
                    SetColumnValue(Columns.TipoFaltaSalaDeEstudo, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")>
        Public Property CreatedOn As Date
            Get
                ' A null CreatedOn reads as the same fixed default Date used by DataSumario.
                Return GetColumnValue(Of Date?)(Columns.CreatedOn).GetValueOrDefault(New Date(1900, 1, 1))
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property CreatedOnHasValue As Boolean
            Get
                If GetColumnValue(Of Date?)(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' True on a null CreatedOn writes the fixed default Date, and False writes null.
                Dim varCurrent = GetColumnValue(Of Date?)(Columns.CreatedOn)
                If (Not value) Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf (value And Not varCurrent.HasValue) Then
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")>
        Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")>
        Public Property ModifiedOn As Date
            Get
                ' A null ModifiedOn reads as the fixed default Date, so an unmodified row and one
                ' stamped with that Date look alike.
                Return GetColumnValue(Of Date?)(Columns.ModifiedOn).GetValueOrDefault(New Date(1900, 1, 1))
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property ModifiedOnHasValue As Boolean
            Get
                If GetColumnValue(Of Date?)(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' False writes null, and True fills only a null ModifiedOn with the fixed default
                ' Date.
                Dim varCurrent = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                If (Not value) Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf (value And Not varCurrent.HasValue) Then
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")>
        Public Property ModifiedBy As String
            Get
                ' Stored as text of up to 50 characters, like CreatedBy.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property


#End Region

#Region " Inserts\Updates "
        ''' <summary>
        ''' Inserts one row built from the arguments. Every parameter is a non-nullable value type
        ''' or a String, so each nullable numeric or date column receives a value: passing 0 stores
        ''' 0, not null. To insert nulls, build an instance, use the HasValue setters, and call
        ''' Save.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_SumariosSalaDeEstudo As Integer, ByVal varFk_Aluno As Integer, ByVal varDataSumario As Date, ByVal varHoraInicio As String, ByVal varHoraFim As String, ByVal varFk_SalaDeEstudo As Integer, ByVal varFk_DisciplinaSalaDeEstudo As Integer, ByVal varTipoFaltaSalaDeEstudo As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
            ' New() marks the record new, so the Save below inserts it and the database supplies
            ' the AutoIncrement key. This method does not return that key.
            Dim item As New SumariosFaltaSalaDeEstudo()

            item.Fk_SumariosSalaDeEstudo = varFk_SumariosSalaDeEstudo

            item.Fk_Aluno = varFk_Aluno

            item.DataSumario = varDataSumario

            item.HoraInicio = varHoraInicio

            item.HoraFim = varHoraFim

            item.Fk_SalaDeEstudo = varFk_SalaDeEstudo

            item.Fk_DisciplinaSalaDeEstudo = varFk_DisciplinaSalaDeEstudo

            item.TipoFaltaSalaDeEstudo = varTipoFaltaSalaDeEstudo

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' ---------------
            If (HttpContext.Current IsNot Nothing) Then
                ' Inside a web request the request user's name is handed to Save; otherwise the
                ' name of the current thread principal is used.
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites the existing row chosen by varPk_SumariosFaltaSalaDeEstudo without reading it
        ''' first. Every column is assigned from the arguments, so callers must pass the current
        ''' values of any fields they do not mean to change, including the Created audit fields.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_SumariosFaltaSalaDeEstudo As Integer, ByVal varFk_SumariosSalaDeEstudo As Integer, ByVal varFk_Aluno As Integer, ByVal varDataSumario As Date, ByVal varHoraInicio As String, ByVal varHoraFim As String, ByVal varFk_SalaDeEstudo As Integer, ByVal varFk_DisciplinaSalaDeEstudo As Integer, ByVal varTipoFaltaSalaDeEstudo As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
            Dim item As New SumariosFaltaSalaDeEstudo()

            item.Pk_SumariosFaltaSalaDeEstudo = varPk_SumariosFaltaSalaDeEstudo

            item.Fk_SumariosSalaDeEstudo = varFk_SumariosSalaDeEstudo

            item.Fk_Aluno = varFk_Aluno

            item.DataSumario = varDataSumario

            item.HoraInicio = varHoraInicio

            item.HoraFim = varHoraFim

            item.Fk_SalaDeEstudo = varFk_SalaDeEstudo

            item.Fk_DisciplinaSalaDeEstudo = varFk_DisciplinaSalaDeEstudo

            item.TipoFaltaSalaDeEstudo = varTipoFaltaSalaDeEstudo

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' New() marked this fresh instance as new. Clearing IsNew is what makes Save update
            ' the row with the given key instead of inserting another one.
            item.IsNew = False
            ' ---------------
            If (HttpContext.Current IsNot Nothing) Then
                ' The user name is chosen the same way as in Insert: from the web request if there
                ' is one, otherwise from the thread principal.
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region " Typed Columns "
        ''' <summary>
        ''' Returns the schema column by position, relying on the add order in GetTableSchema;
        ''' position 0 is the primary key.
        ''' </summary>
        Public Shared ReadOnly Property Pk_SumariosFaltaSalaDeEstudoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_SumariosSalaDeEstudoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AlunoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DataSumarioColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property HoraInicioColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property HoraFimColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_SalaDeEstudoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DisciplinaSalaDeEstudoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property TipoFaltaSalaDeEstudoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        ''' <summary>
        ''' Position 12 is the last column added, ModifiedBy. The typed properties cover positions 0
        ''' through 12 with no gaps.
        ''' </summary>
        Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        ''' <summary>
        ''' Database column names used by the properties through GetColumnValue and SetColumnValue,
        ''' and usable with LoadByParam and queries. Each string must equal a ColumnName set in
        ''' GetTableSchema, including the upper-case PK_ and FK_ prefixes that the property names
        ''' lack.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            ''' <summary>
            ''' These are Public Shared fields, not constants, so assigning one at run time would
            ''' change the name every matching property uses to find its column.
            ''' </summary>
            Public Shared Pk_SumariosFaltaSalaDeEstudo As String = "PK_SumariosFaltaSalaDeEstudo"
            Public Shared Fk_SumariosSalaDeEstudo As String = "FK_SumariosSalaDeEstudo"
            Public Shared Fk_Aluno As String = "FK_Aluno"
            Public Shared DataSumario As String = "DataSumario"
            Public Shared HoraInicio As String = "HoraInicio"
            Public Shared HoraFim As String = "HoraFim"
            Public Shared Fk_SalaDeEstudo As String = "FK_SalaDeEstudo"
            Public Shared Fk_DisciplinaSalaDeEstudo As String = "FK_DisciplinaSalaDeEstudo"
            Public Shared TipoFaltaSalaDeEstudo As String = "TipoFaltaSalaDeEstudo"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure
#End Region

    End Class
#End Region

#Region "    SumariosNaoIntegradoCollection"
    ''' <summary>
    ''' Forma multipla da classe <see cref="SumariosNaoIntegrado"/>.
    ''' </summary>
    ''' <remarks>
    ''' <list type="bullet">
    ''' <item>A coleção estende <see cref="SubSonic.ActiveList" />, fornecendo operações do tipo lista a todos os tipos de coleções geradas</item>
    ''' <item>Essa é a classe que recebera o retorno se a pesquisa contiver mais de um resultado, do amontoado de dados é criada esta coleção</item>
    ''' </list>
    ''' </remarks>
    ''' <seealso cref="SumariosNaoIntegrado" /> 
    ''' <seealso href="http://subsonicproject.com/docs/Using_ActiveList_and_ActiveRecord" />
    <Serializable()>
    Public Class SumariosNaoIntegradoCollection
        Inherits ActiveList(Of SumariosNaoIntegrado, SumariosNaoIntegradoCollection)


#Region "Filter"
        ''' <summary>
        ''' Criar coleções de objetos SumariosNaoIntegrado interna. Filtros são adicionados a coleção para filtrar o objeto final
        '''   * nota (Útil se você deseja ter uma coleção ligada a outra
        '''   que também servira como um gerenciador  da coleção interna)
        ''' </summary>
        Public Function Filter() As SumariosNaoIntegradoCollection

            ' Walks from the last item to the first because Remove shifts later items down. Going
            ' backwards, each removal only moves items already visited: with three items, removing
            ' index 2 and later index 0 still visits index 1.
            Dim i As Integer = Me.Count - 1
            While i >= 0
                Dim _sumariosNaoIntegrado As SumariosNaoIntegrado = Me(i)
                Dim shouldRemove As Boolean = False
                ' The conditions are combined as AND. An item is kept only if it passes every
                ' condition, and checking stops at the first one it fails.
                For Each w As Where In wheres
                    ' Reset for each condition so that, when the loop exits, only the last
                    ' condition checked decides removal.
                    shouldRemove = False
                    ' The condition's ColumnName is looked up as a property name on the item, not
                    ' as a database column. It must therefore match a readable public property,
                    ' spelled as that property, ignoring case.
                    Dim propTest As Reflection.PropertyInfo = _sumariosNaoIntegrado.GetType().GetProperty(w.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    If propTest.CanRead Then
                        Dim v As Object = propTest.GetValue(_sumariosNaoIntegrado, Nothing)
                        ' Only Equals comparisons can remove an item; a condition using any other
                        ' comparison counts as passed.
                        Select Case w.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares type as well as value. An Integer
                                ' property holding 5 matches a ParameterValue of Integer 5 but not
                                ' a Long or String 5, and two Nothing values count as equal.
                                If (Not Object.Equals(v, w.ParameterValue)) Then
                                    shouldRemove = True
                                End If

                        End Select
                    End If
                    If shouldRemove Then
                        Exit For
                    End If
                Next
                If shouldRemove Then
                    Me.Remove(_sumariosNaoIntegrado)
                End If

                i -= 1
            End While
            ' Returns the same collection it changed, so calls can be chained, but the removed
            ' items are gone from this instance.
            Return Me
        End Function


#End Region

    End Class
#End Region

End Namespace

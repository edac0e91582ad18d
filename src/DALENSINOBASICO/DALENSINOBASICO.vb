' Provides SubSonic ActiveRecord data access for the M_MatriculaFalta table, plus in-memory
' filtering for lists of MatriculaFaltum and MatriculaNotasApagada records. MatriculaFaltum builds
' its table schema once, on first use, and registers it with the "SubSonicProviderEnsinoBasico"
' provider. The typed properties, typed column accessors, queries and Save calls all read that
' shared schema. Properties read and write column values through the names in the Columns
' structure. Nullable columns are exposed as plain Int32 or DateTime values, with a companion
' HasValue flag. The shared Insert and Update helpers fill a fresh record and save it under the
' current user's name.
Option Explicit On
Imports SubSonic
Imports SubSonic.Utilities
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO


#Region "Classes Rawmaterial"


#End Region


' <summary>
' Strongly-typed collection for the MatriculaFaltum class.
' </summary>
<Serializable()> _
Public Class MatriculaFaltumCollection
    Inherits ActiveList(Of MatriculaFaltum, MatriculaFaltumCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Removes, in place, every item that fails an Equals clause in the list's wheres, so the
    ''' surviving items satisfy all such clauses together (AND). For example, with the clause
    ''' Fk_TipoFalta = 3, an item holding 5 is removed and an item holding 3 stays.
    ''' </summary>
    Public Function Filter() As MatriculaFaltumCollection
        ' Walks from the last index down to 0, so removing item i never shifts the indexes of
        ' items still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As MatriculaFaltum = Me(i)
            ' Each clause is tested in turn against the same item, and the first failing clause
            ' decides the item's removal.
            For Each whereClause As Where In Me.wheres
                ' Reset for every clause, so one clause's outcome never carries over to the next.
                Dim removeItem As Boolean = False
                ' The clause's ColumnName is looked up as a public property name of the item,
                ' ignoring case. It has to match the property spelling apart from case, e.g.
                ' "Fk_TipoFalta", so the database column spelling "FK_TipoFalta" also matches.
                Dim property_runtime As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                ' Write-only properties are skipped, so a clause naming one leaves the item in
                ' place.
                If property_runtime.CanRead Then
                    Dim value As Object = property_runtime.GetValue(item, Nothing)
                    ' Only the Equals comparison can remove an item; a clause with any other
                    ' Comparison value keeps the item.
                    Select Case whereClause.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares the boxed values by type as well as value, so
                            ' ParameterValue has to be boxed as the property's own type. For
                            ' example, an Int32 3 matches, but a Long 3 does not and the item is
                            ' removed.
                            If Not Object.Equals(value, whereClause.ParameterValue) Then removeItem = True
                    End Select
                End If
                If removeItem Then
                    ' The item is removed by reference, which is the same object as Me(i), so the
                    ' entry at index i is the one that goes.
                    Me.Remove(item)
                    ' Once the item is gone, testing its remaining clauses is pointless, so the
                    ' loop moves on to the next index.
                    Exit For
                End If
            Next
        Next
        ' Returns the same instance it pruned, not a copy, so callers can chain further calls on
        ' it.
        Return Me
    End Function
End Class


' <summary>
' An ActiveRecord class which wraps the M_MatriculaFalta table.
' </summary>
<Serializable()> _
Public Class MatriculaFaltum
    Inherits ActiveRecord(Of MatriculaFaltum)
#Region " .ctors and Default Settings "
    ''' <summary>
    ''' Creates a blank record: the schema is ensured, the base class's SetDefaults runs, and the
    ''' record is marked new so that Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Skips SetDefaults entirely. With True, ForceDefaults applies the database defaults instead;
    ''' with False, no defaults are set before the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Only the parameterless and loading constructors call this; the useDatabaseDefaults
    ''' constructor does not.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' The schema must exist before LoadByKey, because loading maps columns through it. This
    ''' constructor does not call MarkNew, so whether the record is new depends on what LoadByKey
    ''' finds.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the record whose columnName column equals columnValue. The name should be a table
    ''' column name such as one from the Columns structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, so the shared schema is always in place before any
    ''' column value is touched.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region

#Region " Schema Accessor "
    ''' <summary>
    ''' Lazily builds the schema if it is still unset, so static callers such as CreateQuery and the
    ''' typed column accessors work even before any record has been constructed.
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

#Region " Query Accessor"
    ''' <summary>
    ''' Builds a SubSonic Query over this table's schema, which targets M_MatriculaFalta through the
    ''' same provider.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region " Table Creator"
    ''' <summary>
    ''' Runs its body only while IsSchemaInitialized is False, so repeated constructor calls reuse
    ''' the schema built the first time.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As TableSchema.Table = New TableSchema.Table("M_MatriculaFalta", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            'columns

            Dim colvarPk_MatriculaFalta As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' The key is auto-incremented and non-nullable, so the database assigns it on insert;
            ' Insert never sets it, while Update must supply it.
            colvarPk_MatriculaFalta.ColumnName = "PK_MatriculaFalta"
            colvarPk_MatriculaFalta.DataType = DbType.Int32
            colvarPk_MatriculaFalta.MaxLength = 0
            colvarPk_MatriculaFalta.AutoIncrement = True
            colvarPk_MatriculaFalta.IsNullable = False
            colvarPk_MatriculaFalta.IsPrimaryKey = True
            colvarPk_MatriculaFalta.IsForeignKey = False
            colvarPk_MatriculaFalta.IsReadOnly = False

            ' The order of these Add calls fixes each column's index, from 0 for the key to 12 for
            ' the last column. The typed column accessors read columns by those indexes, so
            ' reordering here changes what they return.
            tblSchema.Columns.Add(colvarPk_MatriculaFalta)

            Dim colvarFk_TipoFalta As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' The database spelling uses the "FK_" prefix while the property is Fk_TipoFalta. The
            ' Columns structure keeps the database spelling for lookups.
            colvarFk_TipoFalta.ColumnName = "FK_TipoFalta"
            colvarFk_TipoFalta.DataType = DbType.Int32
            colvarFk_TipoFalta.MaxLength = 0
            colvarFk_TipoFalta.AutoIncrement = False
            colvarFk_TipoFalta.IsNullable = True
            colvarFk_TipoFalta.IsPrimaryKey = False
            ' Although the name begins with FK_, the column is declared as not a foreign key, so
            ' this schema defines no relation to another table.
            colvarFk_TipoFalta.IsForeignKey = False
            colvarFk_TipoFalta.IsReadOnly = False

            tblSchema.Columns.Add(colvarFk_TipoFalta)

            Dim colvarFk_TempoLectivoTurma As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFk_TempoLectivoTurma.ColumnName = "FK_TempoLectivoTurma"
            colvarFk_TempoLectivoTurma.DataType = DbType.Int32
            colvarFk_TempoLectivoTurma.MaxLength = 0
            colvarFk_TempoLectivoTurma.AutoIncrement = False
            colvarFk_TempoLectivoTurma.IsNullable = True
            colvarFk_TempoLectivoTurma.IsPrimaryKey = False
            colvarFk_TempoLectivoTurma.IsForeignKey = False
            colvarFk_TempoLectivoTurma.IsReadOnly = False

            tblSchema.Columns.Add(colvarFk_TempoLectivoTurma)

            Dim colvarDataFalta As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDataFalta.ColumnName = "DataFalta"
            ' Nullable DateTime column; the DataFalta property maps a null value to 1 January 1900
            ' when read.
            colvarDataFalta.DataType = DbType.DateTime
            colvarDataFalta.MaxLength = 0
            colvarDataFalta.AutoIncrement = False
            colvarDataFalta.IsNullable = True
            colvarDataFalta.IsPrimaryKey = False
            colvarDataFalta.IsForeignKey = False
            colvarDataFalta.IsReadOnly = False

            tblSchema.Columns.Add(colvarDataFalta)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False

            tblSchema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' Declared as a non-Unicode string of at most 255 characters.
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False

            tblSchema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False

            tblSchema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            tblSchema.Columns.Add(colvarModifiedBy)

            Dim colvarFk_LinhaMatricula As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFk_LinhaMatricula.ColumnName = "FK_LinhaMatricula"
            colvarFk_LinhaMatricula.DataType = DbType.Int32
            colvarFk_LinhaMatricula.MaxLength = 0
            colvarFk_LinhaMatricula.AutoIncrement = False
            colvarFk_LinhaMatricula.IsNullable = True
            colvarFk_LinhaMatricula.IsPrimaryKey = False
            colvarFk_LinhaMatricula.IsForeignKey = False
            colvarFk_LinhaMatricula.IsReadOnly = False

            tblSchema.Columns.Add(colvarFk_LinhaMatricula)

            Dim colvarHoraInicio As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarHoraInicio.ColumnName = "HoraInicio"
            colvarHoraInicio.DataType = DbType.AnsiString
            ' Stores start times as text of at most 50 characters, not as a time type, so any time
            ' format is kept exactly as given.
            colvarHoraInicio.MaxLength = 50
            colvarHoraInicio.AutoIncrement = False
            colvarHoraInicio.IsNullable = True
            colvarHoraInicio.IsPrimaryKey = False
            colvarHoraInicio.IsForeignKey = False
            colvarHoraInicio.IsReadOnly = False

            tblSchema.Columns.Add(colvarHoraInicio)

            Dim colvarHoraTermo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarHoraTermo.ColumnName = "HoraTermo"
            colvarHoraTermo.DataType = DbType.AnsiString
            colvarHoraTermo.MaxLength = 50
            colvarHoraTermo.AutoIncrement = False
            colvarHoraTermo.IsNullable = True
            colvarHoraTermo.IsPrimaryKey = False
            colvarHoraTermo.IsForeignKey = False
            colvarHoraTermo.IsReadOnly = False

            tblSchema.Columns.Add(colvarHoraTermo)

            Dim colvarFk_MatrizModuloVocacional As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFk_MatrizModuloVocacional.ColumnName = "FK_MatrizModuloVocacional"
            colvarFk_MatrizModuloVocacional.DataType = DbType.Int32
            colvarFk_MatrizModuloVocacional.MaxLength = 0
            colvarFk_MatrizModuloVocacional.AutoIncrement = False
            colvarFk_MatrizModuloVocacional.IsNullable = True
            colvarFk_MatrizModuloVocacional.IsPrimaryKey = False
            colvarFk_MatrizModuloVocacional.IsForeignKey = False
            colvarFk_MatrizModuloVocacional.IsReadOnly = False

            tblSchema.Columns.Add(colvarFk_MatrizModuloVocacional)

            Dim colvarFk_MotivoJustificacaoFalta As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFk_MotivoJustificacaoFalta.ColumnName = "FK_MotivoJustificacaoFalta"
            colvarFk_MotivoJustificacaoFalta.DataType = DbType.Int32
            colvarFk_MotivoJustificacaoFalta.MaxLength = 0
            colvarFk_MotivoJustificacaoFalta.AutoIncrement = False
            colvarFk_MotivoJustificacaoFalta.IsNullable = True
            colvarFk_MotivoJustificacaoFalta.IsPrimaryKey = False
            colvarFk_MotivoJustificacaoFalta.IsForeignKey = False
            colvarFk_MotivoJustificacaoFalta.IsReadOnly = False

            tblSchema.Columns.Add(colvarFk_MotivoJustificacaoFalta)


            ' BaseSchema is assigned before registration, so the Schema property already returns
            ' this table while the provider records it.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_MatriculaFalta", tblSchema)
        End If
    End Sub
#End Region

#Region "Props"
    ''' <summary>
    ''' The key is read as a plain Int32, without the null handling that the nullable columns below
    ''' need.
    ''' </summary>
    <XmlAttribute("Pk_MatriculaFalta")> _
    Public Property Pk_MatriculaFalta() As [Int32]
        Get
            Return GetColumnValue(Of [Int32])(Columns.Pk_MatriculaFalta)
        End Get
        Set(ByVal value As [Int32])
            SetColumnValue(Columns.Pk_MatriculaFalta, value)
        End Set
    End Property

    <XmlAttribute("Fk_TipoFalta")> _
    Public Property Fk_TipoFalta() As [Int32]
        Get
            ' The column is nullable, so it is read as Nullable(Of Int32) to tell a database null
            ' apart from a stored value.
            Dim colvalue = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_TipoFalta)
            If Not colvalue.HasValue Then
                ' Returning Nothing from an Int32 property yields 0, so a null column and a stored
                ' 0 read the same here; Fk_TipoFaltaHasValue tells them apart.
                Return Nothing
            End If
            ' Reached only when HasValue is True, so converting the Nullable to Int32 cannot fail.
            Return colvalue
        End Get
        Set(ByVal value As [Int32])
            ' The setter always stores a concrete number; to write a null, set
            ' Fk_TipoFaltaHasValue to False instead.
            SetColumnValue(Columns.Fk_TipoFalta, value)
        End Set
    End Property

    ''' <summary>
    ''' Reads as True only when the column holds a non-null value. Setting False stores null.
    ''' Setting True stores 0 only if the column is currently null, so an existing value such as 7
    ''' is left untouched.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_TipoFaltaHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_TipoFalta).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_TipoFalta)
            If Not value Then
                SetColumnValue(Columns.Fk_TipoFalta, Nothing)
            ElseIf value And Not colvalue.HasValue Then
                ' Turns a null into 0 so the column has a value; a non-null value is never
                ' overwritten here.
                SetColumnValue(Columns.Fk_TipoFalta, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_TempoLectivoTurma")> _
    Public Property Fk_TempoLectivoTurma() As [Int32]
        Get
            ' Follows the same null-to-0 rule as Fk_TipoFalta; use Fk_TempoLectivoTurmaHasValue to
            ' tell a null apart from 0.
            Dim colvalue = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_TempoLectivoTurma)
            If Not colvalue.HasValue Then
                Return Nothing
            End If
            Return colvalue
        End Get
        Set(ByVal value As [Int32])
            SetColumnValue(Columns.Fk_TempoLectivoTurma, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_TempoLectivoTurmaHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_TempoLectivoTurma).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_TempoLectivoTurma)
            If Not value Then
                SetColumnValue(Columns.Fk_TempoLectivoTurma, Nothing)
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Fk_TempoLectivoTurma, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Serialized as an XML attribute, so a null DataFalta is written as the 1 January 1900
    ''' placeholder.
    ''' </summary>
    <XmlAttribute("DataFalta")> _
    Public Property DataFalta() As [DateTime]
        Get
            Dim colvalue = GetColumnValue(Of System.Nullable(Of [DateTime]))(Columns.DataFalta)
            If Not colvalue.HasValue Then
                ' A null date reads as 1 January 1900, so that date and a null look the same
                ' through this getter; DataFaltaHasValue tells them apart.
                Return New [DateTime](1900, 1, 1)
            End If
            Return colvalue
        End Get
        Set(ByVal value As [DateTime])
            SetColumnValue(Columns.DataFalta, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataFaltaHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of [DateTime]))(Columns.DataFalta).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue = GetColumnValue(Of System.Nullable(Of [DateTime]))(Columns.DataFalta)
            If Not value Then
                SetColumnValue(Columns.DataFalta, Nothing)
            ElseIf value And Not colvalue.HasValue Then
                ' Setting the flag True on a null date stores 1 January 1900, the same placeholder
                ' the getter returns for null.
                SetColumnValue(Columns.DataFalta, New [DateTime](1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As [DateTime]
        Get
            ' Same rule as DataFalta: a null read returns 1 January 1900, and CreatedOnHasValue
            ' reports the null.
            Dim colvalue = GetColumnValue(Of System.Nullable(Of [DateTime]))(Columns.CreatedOn)
            If Not colvalue.HasValue Then
                Return New [DateTime](1900, 1, 1)
            End If
            Return colvalue
        End Get
        Set(ByVal value As [DateTime])
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of [DateTime]))(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue = GetColumnValue(Of System.Nullable(Of [DateTime]))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.CreatedOn, New [DateTime](1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As [String]
        Get
            ' String columns are passed through as they are, with no placeholder and no HasValue
            ' companion.
            Return GetColumnValue(Of [String])(Columns.CreatedBy)
        End Get
        Set(ByVal value As [String])
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As [DateTime]
        Get
            ' Same rule as DataFalta: a null read returns 1 January 1900, and ModifiedOnHasValue
            ' reports the null.
            Dim colvalue = GetColumnValue(Of System.Nullable(Of [DateTime]))(Columns.ModifiedOn)
            If Not colvalue.HasValue Then
                Return New [DateTime](1900, 1, 1)
            End If
            Return colvalue
        End Get
        Set(ByVal value As [DateTime])
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of [DateTime]))(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue = GetColumnValue(Of System.Nullable(Of [DateTime]))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New [DateTime](1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As [String]
        Get
            Return GetColumnValue(Of [String])(Columns.ModifiedBy)
        End Get
        Set(ByVal value As [String])
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("Fk_LinhaMatricula")> _
    Public Property Fk_LinhaMatricula() As [Int32]
        Get
            ' Same null-to-0 rule as the other FK_ columns; Fk_LinhaMatriculaHasValue reports
            ' whether the column is really null.
            Dim colvalue = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_LinhaMatricula)
            If Not colvalue.HasValue Then
                Return Nothing
            End If
            Return colvalue
        End Get
        Set(ByVal value As [Int32])
            SetColumnValue(Columns.Fk_LinhaMatricula, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_LinhaMatriculaHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_LinhaMatricula).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_LinhaMatricula)
            If Not value Then
                SetColumnValue(Columns.Fk_LinhaMatricula, Nothing)
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Fk_LinhaMatricula, 0)
            End If
        End Set
    End Property

    <XmlAttribute("HoraInicio")> _
    Public Property HoraInicio() As [String]
        Get
            ' Returned exactly as stored; the schema only limits the text to 50 characters and
            ' does not check its format.
            Return GetColumnValue(Of [String])(Columns.HoraInicio)
        End Get
        Set(ByVal value As [String])
            SetColumnValue(Columns.HoraInicio, value)
        End Set
    End Property

    <XmlAttribute("HoraTermo")> _
    Public Property HoraTermo() As [String]
        Get
            Return GetColumnValue(Of [String])(Columns.HoraTermo)
        End Get
        Set(ByVal value As [String])
            SetColumnValue(Columns.HoraTermo, value)
        End Set
    End Property

    <XmlAttribute("Fk_MatrizModuloVocacional")> _
    Public Property Fk_MatrizModuloVocacional() As [Int32]
        Get
            ' Same null-to-0 rule as the other FK_ columns; Fk_MatrizModuloVocacionalHasValue
            ' tells a null apart from 0.
            Dim colvalue = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_MatrizModuloVocacional)
            If Not colvalue.HasValue Then
                Return Nothing
            End If
            Return colvalue
        End Get
        Set(ByVal value As [Int32])
            SetColumnValue(Columns.Fk_MatrizModuloVocacional, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_MatrizModuloVocacionalHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_MatrizModuloVocacional).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_MatrizModuloVocacional)
            If Not value Then
                SetColumnValue(Columns.Fk_MatrizModuloVocacional, Nothing)
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Fk_MatrizModuloVocacional, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_MotivoJustificacaoFalta")> _
    Public Property Fk_MotivoJustificacaoFalta() As [Int32]
        Get
            ' Same null-to-0 rule as the other FK_ columns; Fk_MotivoJustificacaoFaltaHasValue
            ' tells a null apart from 0.
            Dim colvalue = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_MotivoJustificacaoFalta)
            If Not colvalue.HasValue Then
                Return Nothing
            End If
            Return colvalue
        End Get
        Set(ByVal value As [Int32])
            SetColumnValue(Columns.Fk_MotivoJustificacaoFalta, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_MotivoJustificacaoFaltaHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_MotivoJustificacaoFalta).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colvalue = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_MotivoJustificacaoFalta)
            If Not value Then
                SetColumnValue(Columns.Fk_MotivoJustificacaoFalta, Nothing)
            ElseIf value And Not colvalue.HasValue Then
                SetColumnValue(Columns.Fk_MotivoJustificacaoFalta, 0)
            End If
        End Set
    End Property
#End Region


#Region "typed Columns"
    ''' <summary>
    ''' Each typed column accessor reads the schema column by its position, here 0. This only stays
    ''' correct while the Add order in GetTableSchema is kept.
    ''' </summary>
    Public Shared ReadOnly Property Pk_MatriculaFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TipoFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TempoLectivoTurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property DataFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_LinhaMatriculaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property HoraInicioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property HoraTermoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_MatrizModuloVocacionalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_MotivoJustificacaoFaltaColumn() As TableSchema.TableColumn
        Get
            ' Index 12 is the last column added, so adding columns before it in GetTableSchema
            ' would shift this index.
            Return Schema.Columns(12)
        End Get
    End Property
#End Region
#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names that every property passes to GetColumnValue and
    ''' SetColumnValue, so each name here must match a ColumnName in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_MatriculaFalta As String = "PK_MatriculaFalta"
        Public Shared Fk_TipoFalta As String = "FK_TipoFalta"
        Public Shared Fk_TempoLectivoTurma As String = "FK_TempoLectivoTurma"
        Public Shared DataFalta As String = "DataFalta"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared Fk_LinhaMatricula As String = "FK_LinhaMatricula"
        Public Shared HoraInicio As String = "HoraInicio"
        Public Shared HoraTermo As String = "HoraTermo"
        Public Shared Fk_MatrizModuloVocacional As String = "FK_MatrizModuloVocacional"
        Public Shared Fk_MotivoJustificacaoFalta As String = "FK_MotivoJustificacaoFalta"
    End Structure
#End Region

#Region " Shared Methods "
    ''' <summary>
    ''' Every parameter is a non-nullable value or string, so an Int32 column written here receives
    ''' the given number; passing 0 stores 0, not null. The new key is not returned to the caller.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_TipoFalta As Integer, ByVal varFk_TempoLectivoTurma As Integer, ByVal varDataFalta As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_LinhaMatricula As Integer, ByVal varHoraInicio As String, ByVal varHoraTermo As String, ByVal varFk_MatrizModuloVocacional As Integer, ByVal varFk_MotivoJustificacaoFalta As Integer)
        ' The parameterless constructor marks the record new, so the Save below inserts a row.
        Dim item As New MatriculaFaltum()

        item.Fk_TipoFalta = varFk_TipoFalta
        item.Fk_TempoLectivoTurma = varFk_TempoLectivoTurma
        item.DataFalta = varDataFalta
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.Fk_LinhaMatricula = varFk_LinhaMatricula
        item.HoraInicio = varHoraInicio
        item.HoraTermo = varHoraTermo
        item.Fk_MatrizModuloVocacional = varFk_MatrizModuloVocacional
        item.Fk_MotivoJustificacaoFalta = varFk_MotivoJustificacaoFalta

        ' Inside a web request the request user's name is used; otherwise the current thread
        ' principal's name is passed to Save.
        If HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Rewrites every column of the row whose key equals varPk_MatriculaFalta, including CreatedOn
    ''' and CreatedBy, so callers must pass the existing values of any column they do not mean to
    ''' change.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_MatriculaFalta As Integer, ByVal varFk_TipoFalta As Integer, ByVal varFk_TempoLectivoTurma As Integer, ByVal varDataFalta As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_LinhaMatricula As Integer, ByVal varHoraInicio As String, ByVal varHoraTermo As String, ByVal varFk_MatrizModuloVocacional As Integer, ByVal varFk_MotivoJustificacaoFalta As Integer)
        ' The record is built in memory without loading the row first, so no current values are
        ' read from the database.
        Dim item As New MatriculaFaltum()

        item.Pk_MatriculaFalta = varPk_MatriculaFalta
        item.Fk_TipoFalta = varFk_TipoFalta
        item.Fk_TempoLectivoTurma = varFk_TempoLectivoTurma
        item.DataFalta = varDataFalta
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.Fk_LinhaMatricula = varFk_LinhaMatricula
        item.HoraInicio = varHoraInicio
        item.HoraTermo = varHoraTermo
        item.Fk_MatrizModuloVocacional = varFk_MatrizModuloVocacional
        item.Fk_MotivoJustificacaoFalta = varFk_MotivoJustificacaoFalta
        ' Clearing IsNew makes Save update the row identified by Pk_MatriculaFalta instead of
        ' inserting a new one.
        item.IsNew = False

        If HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region
#Region "Foreign Keys"
#End Region


End Class


' <summary>
' Strongly-typed collection for the MatriculaNotasApagada class.
' </summary>
<Serializable()> _
Public Class MatriculaNotasApagadaCollection
    Inherits ActiveList(Of MatriculaNotasApagada, MatriculaNotasApagadaCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Works like MatriculaFaltumCollection.Filter: it walks backward and removes, in place, each
    ''' item that fails any Equals clause, then returns this same list.
    ''' </summary>
    Public Function Filter() As MatriculaNotasApagadaCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As MatriculaNotasApagada = Me(i)
            For Each whereClause As Where In Me.wheres
                Dim removeItem As Boolean = False
                ' The clause's ColumnName must match a public property name of
                ' MatriculaNotasApagada apart from case, since the lookup ignores case.
                Dim property_runtime As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                ' Properties without a getter are skipped, so the item stays in the list.
                If property_runtime.CanRead Then
                    Dim value As Object = property_runtime.GetValue(item, Nothing)
                    Select Case whereClause.Comparison
                        Case Comparison.Equals
                            ' As in the MatriculaFaltum filter, the clause value must be boxed as
                            ' the property's exact type for Object.Equals to match.
                            If Not Object.Equals(value, whereClause.ParameterValue) Then removeItem = True
                    End Select
                End If
                If removeItem Then
                    Me.Remove(item)
                    ' Stops testing clauses for an item that has already been removed.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class



End Namespace

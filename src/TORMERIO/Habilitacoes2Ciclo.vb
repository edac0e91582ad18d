' Maps rows of the D_Habilitacoes2Ciclo table to ActiveRecord objects through SubSonic, and adds a
' collection type that can prune loaded items in memory. The record class builds its table schema
' once, on first use, and registers it with the SubSonicProviderIdentificacao provider. Every
' typed property, the column-index accessors and the Columns name strings depend on that schema's
' 14 columns and their order. Nullable columns are read through paired properties: one returns a
' fallback value when the column is null, and its HasValue partner reports or sets nullness. The
' shared Insert and Update helpers fill a fresh record and save it under the current web or thread
' user name.
Option Explicit On
Option Strict On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Reflection
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Web

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' Strongly-typed collection for the Habilitacoes2CicloCEF class.
    ''' </summary>
    <Serializable()>
    Public Class Habilitacoes2CicloCEFCollection
        Inherits ActiveList(Of Habilitacoes2CicloCEF, Habilitacoes2CicloCEFCollection)
        ''' <summary>
        ''' Does nothing extra; the item list and the where conditions that Filter reads come from
        ''' the ActiveList base.
        ''' </summary>
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Removes from this same collection every item that fails an Equals condition in the
        ''' inherited wheres list, then returns the collection itself rather than a copy. An item
        ''' stays only if each Equals condition matches its property value. Conditions of any other
        ''' Comparison kind never cause a removal.
        ''' </summary>
        Public Function Filter() As Habilitacoes2CicloCEFCollection
            ' Walks from the last index down to 0, so removing an item only shifts positions that
            ' have already been visited and no item is skipped. With Count = 3, the indices
            ' visited are 2, 1 and 0.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Habilitacoes2CicloCEF = Me(i)
                ' Every item is tested against all conditions. The first failing condition removes
                ' it.
                For Each wh As Where In wheres
                    ' Reset for each condition; True means this condition rejects the item.
                    Dim found As Boolean = False
                    ' GetProperty is called with IgnoreCase, so each condition's ColumnName must
                    ' be spelled like a public property of the item, apart from case.
                    Dim pi As PropertyInfo = item.GetType().GetProperty(wh.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    ' A write-only property cannot be compared, so a condition on it leaves the
                    ' item alone.
                    If pi.CanRead Then
                        Dim propValue As Object = pi.GetValue(item, Nothing)
                        Select Case wh.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares by value and treats two Nothing values as
                                ' equal. A boxed Integer 5 matches a ParameterValue of Integer 5,
                                ' but not a Long 5 or the string "5", so a condition whose value
                                ' has a different runtime type removes every item.
                                If Not Object.Equals(propValue, wh.ParameterValue) Then
                                    found = True
                                End If
                                Exit Select
                        End Select
                    End If
                    ' Exit For stops testing further conditions for an item that has already been
                    ' removed, so Remove is not called twice for it.
                    If found Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returns Me so that calls can be chained; the caller's collection has already been
            ' changed in place.
            Return Me
        End Function
    End Class


    ''' <summary>
    ''' This is an ActiveRecord class wrapping the D_Habilitacoes2Ciclo table.
    ''' </summary>
    <Serializable()>
    Public Class Habilitacoes2Ciclo
        Inherits ActiveRecord(Of Habilitacoes2Ciclo)

        ''' <summary>
        ''' Creates an unsaved record. It first makes sure the shared schema exists, then applies
        ''' SetDefaults and marks the record as new, so a later Save inserts a row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            ' Comes last, so that setting defaults does not leave the record in any state other
            ' than new.
            MarkNew()
        End Sub

        ''' <summary>
        ''' With True, database defaults are forced onto the columns instead of SetDefaults. With
        ''' False, no defaults of either kind are applied. In both cases the record is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Wraps the inherited SetDefaults so that the constructors share one call site.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key. The schema must exist before LoadByKey, because
        ''' loading relies on the column list built in GetTableSchema.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            ' Defaults are set before the load, so any column the load fills replaces its default.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row whose named column equals the value. The name should be one of the Columns
        ''' strings, for example Columns.Fk_Aluno, which is "FK_Aluno".
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            ' Called after SetSQLProps for the same reason as LoadByKey.
            LoadByParam(columnName, columnValue)
        End Sub


        ''' <summary>
        ''' Shared and idempotent, because GetTableSchema builds the schema only on the first call;
        ''' each constructor can therefore call it without rebuilding anything.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Gives lazy access to the shared schema. The first read triggers SetSQLProps, and later
        ''' reads return the cached BaseSchema.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Covers static callers such as CreateQuery or the typed column accessors that run
                ' before any instance has been constructed.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the table description one column at a time. The order of the Columns.Add calls
        ''' fixes the indices 0 to 13 used by the typed column accessors further down, so adding or
        ''' moving a column here means renumbering those accessors.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' The IsSchemaInitialized guard keeps the schema from being built twice.
            If (Not IsSchemaInitialized) Then
                ' The table is bound to the SubSonicProviderIdentificacao data service, and the
                ' same provider name is used to register the schema below, so the two strings must
                ' stay identical.
                Dim lobjSchema As TableSchema.Table = New TableSchema.Table("D_Habilitacoes2Ciclo", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                ' Starts with an empty column collection that the following blocks fill in order.
                lobjSchema.Columns = New TableSchema.TableColumnCollection()
                lobjSchema.SchemaName = "dbo"

                ' Index 0 is the primary key. AutoIncrement marks it as assigned by the database
                ' on insert.
                Dim colvarPk_Habilitacoes2Ciclo As TableSchema.TableColumn = New TableSchema.TableColumn(lobjSchema)
                colvarPk_Habilitacoes2Ciclo.ColumnName = "PK_Habilitacoes2Ciclo"
                colvarPk_Habilitacoes2Ciclo.DataType = DbType.Int32
                colvarPk_Habilitacoes2Ciclo.MaxLength = 0
                colvarPk_Habilitacoes2Ciclo.AutoIncrement = True
                colvarPk_Habilitacoes2Ciclo.IsNullable = False
                colvarPk_Habilitacoes2Ciclo.IsPrimaryKey = True
                colvarPk_Habilitacoes2Ciclo.IsForeignKey = False
                colvarPk_Habilitacoes2Ciclo.IsReadOnly = False
                lobjSchema.Columns.Add(colvarPk_Habilitacoes2Ciclo)

                ' Index 1. This column and the rest allow nulls, which is why their properties
                ' come with HasValue companions.
                Dim colvarFk_Aluno As TableSchema.TableColumn = New TableSchema.TableColumn(lobjSchema)
                colvarFk_Aluno.ColumnName = "FK_Aluno"
                colvarFk_Aluno.DataType = DbType.Int32
                colvarFk_Aluno.MaxLength = 0
                colvarFk_Aluno.AutoIncrement = False
                colvarFk_Aluno.IsNullable = True
                colvarFk_Aluno.IsPrimaryKey = False
                colvarFk_Aluno.IsForeignKey = False
                colvarFk_Aluno.IsReadOnly = False
                lobjSchema.Columns.Add(colvarFk_Aluno)

                Dim colvarFk_NivelEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(lobjSchema)
                colvarFk_NivelEscolar.ColumnName = "FK_NivelEscolar"
                colvarFk_NivelEscolar.DataType = DbType.Int32
                colvarFk_NivelEscolar.MaxLength = 0
                colvarFk_NivelEscolar.AutoIncrement = False
                colvarFk_NivelEscolar.IsNullable = True
                colvarFk_NivelEscolar.IsPrimaryKey = False
                colvarFk_NivelEscolar.IsForeignKey = False
                colvarFk_NivelEscolar.IsReadOnly = False
                lobjSchema.Columns.Add(colvarFk_NivelEscolar)

                Dim colvarFk_Curriculo As TableSchema.TableColumn = New TableSchema.TableColumn(lobjSchema)
                colvarFk_Curriculo.ColumnName = "FK_Curriculo"
                colvarFk_Curriculo.DataType = DbType.Int32
                colvarFk_Curriculo.MaxLength = 0
                colvarFk_Curriculo.AutoIncrement = False
                colvarFk_Curriculo.IsNullable = True
                colvarFk_Curriculo.IsPrimaryKey = False
                colvarFk_Curriculo.IsForeignKey = False
                colvarFk_Curriculo.IsReadOnly = False
                lobjSchema.Columns.Add(colvarFk_Curriculo)

                ' Index 4. MaxLength 255 and AnsiString describe the size and the non-Unicode text
                ' type for this column.
                Dim colvarNomeCurriculo As TableSchema.TableColumn = New TableSchema.TableColumn(lobjSchema)
                colvarNomeCurriculo.ColumnName = "NomeCurriculo"
                colvarNomeCurriculo.DataType = DbType.AnsiString
                colvarNomeCurriculo.MaxLength = 255
                colvarNomeCurriculo.AutoIncrement = False
                colvarNomeCurriculo.IsNullable = True
                colvarNomeCurriculo.IsPrimaryKey = False
                colvarNomeCurriculo.IsForeignKey = False
                colvarNomeCurriculo.IsReadOnly = False
                lobjSchema.Columns.Add(colvarNomeCurriculo)

                ' Indices 5 to 8 alternate between an Int32 column and a 50-character AnsiString
                ' column.
                Dim colvarAnoLect5Ano As TableSchema.TableColumn = New TableSchema.TableColumn(lobjSchema)
                colvarAnoLect5Ano.ColumnName = "AnoLect5Ano"
                colvarAnoLect5Ano.DataType = DbType.Int32
                colvarAnoLect5Ano.MaxLength = 0
                colvarAnoLect5Ano.AutoIncrement = False
                colvarAnoLect5Ano.IsNullable = True
                colvarAnoLect5Ano.IsPrimaryKey = False
                colvarAnoLect5Ano.IsForeignKey = False
                colvarAnoLect5Ano.IsReadOnly = False
                lobjSchema.Columns.Add(colvarAnoLect5Ano)

                Dim colvarAnoLect5AnoTexto As TableSchema.TableColumn = New TableSchema.TableColumn(lobjSchema)
                colvarAnoLect5AnoTexto.ColumnName = "AnoLect5AnoTexto"
                colvarAnoLect5AnoTexto.DataType = DbType.AnsiString
                colvarAnoLect5AnoTexto.MaxLength = 50
                colvarAnoLect5AnoTexto.AutoIncrement = False
                colvarAnoLect5AnoTexto.IsNullable = True
                colvarAnoLect5AnoTexto.IsPrimaryKey = False
                colvarAnoLect5AnoTexto.IsForeignKey = False
                colvarAnoLect5AnoTexto.IsReadOnly = False
                lobjSchema.Columns.Add(colvarAnoLect5AnoTexto)

                Dim colvarAnoLect6Ano As TableSchema.TableColumn = New TableSchema.TableColumn(lobjSchema)
                colvarAnoLect6Ano.ColumnName = "AnoLect6Ano"
                colvarAnoLect6Ano.DataType = DbType.Int32
                colvarAnoLect6Ano.MaxLength = 0
                colvarAnoLect6Ano.AutoIncrement = False
                colvarAnoLect6Ano.IsNullable = True
                colvarAnoLect6Ano.IsPrimaryKey = False
                colvarAnoLect6Ano.IsForeignKey = False
                colvarAnoLect6Ano.IsReadOnly = False
                lobjSchema.Columns.Add(colvarAnoLect6Ano)

                Dim colvarAnoLect6AnoTexto As TableSchema.TableColumn = New TableSchema.TableColumn(lobjSchema)
                colvarAnoLect6AnoTexto.ColumnName = "AnoLect6AnoTexto"
                colvarAnoLect6AnoTexto.DataType = DbType.AnsiString
                colvarAnoLect6AnoTexto.MaxLength = 50
                colvarAnoLect6AnoTexto.AutoIncrement = False
                colvarAnoLect6AnoTexto.IsNullable = True
                colvarAnoLect6AnoTexto.IsPrimaryKey = False
                colvarAnoLect6AnoTexto.IsForeignKey = False
                colvarAnoLect6AnoTexto.IsReadOnly = False
                lobjSchema.Columns.Add(colvarAnoLect6AnoTexto)

                ' Index 9 is the only Boolean column; its null case is read back as False.
                Dim colvarRegistoManual As TableSchema.TableColumn = New TableSchema.TableColumn(lobjSchema)
                colvarRegistoManual.ColumnName = "RegistoManual"
                colvarRegistoManual.DataType = DbType.Boolean
                colvarRegistoManual.MaxLength = 0
                colvarRegistoManual.AutoIncrement = False
                colvarRegistoManual.IsNullable = True
                colvarRegistoManual.IsPrimaryKey = False
                colvarRegistoManual.IsForeignKey = False
                colvarRegistoManual.IsReadOnly = False
                lobjSchema.Columns.Add(colvarRegistoManual)

                ' Indices 10 to 13 hold the audit columns: CreatedOn, CreatedBy, ModifiedOn and
                ' ModifiedBy, in that order.
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(lobjSchema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                lobjSchema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(lobjSchema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                lobjSchema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(lobjSchema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                lobjSchema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(lobjSchema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                lobjSchema.Columns.Add(colvarModifiedBy)

                ' BaseSchema is assigned before the provider registration, so Schema returns it
                ' from this point on.
                BaseSchema = lobjSchema
                'Add this TableSchema to the Schemas collection
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_Habilitacoes2Ciclo", lobjSchema)
            End If
        End Sub


        ''' <summary>
        ''' Returns a SubSonic Query over this table. Reading Schema here also builds the schema if
        ''' no instance has done so yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function


#Region "Properties"
        ''' <summary>
        ''' The serialized XML attribute names match the property names, which differ in letter case
        ''' from the database column names, for example "PK_Habilitacoes2Ciclo".
        ''' </summary>
        <XmlAttribute("Pk_Habilitacoes2Ciclo")>
        Public Property Pk_Habilitacoes2Ciclo() As Integer
            Get
                ' Read as a plain Integer with no null fallback, since the key column is not
                ' nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_Habilitacoes2Ciclo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Habilitacoes2Ciclo, value)
            End Set
        End Property

        ''' <summary>
        ''' Returns 0 when the column is null, so 0 cannot be told apart from null here; use
        ''' Fk_AlunoHasValue for that.
        ''' </summary>
        <XmlAttribute("Fk_Aluno")>
        Public Property Fk_Aluno() As Integer
            Get
                ' Read as Integer? so that a database null survives until the HasValue check.
                Dim retval As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
                If Not retval.HasValue Then
                    Return 0
                End If
                Return CInt(retval.Value)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Aluno, value)
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML, so serializing only writes the value property, where a null appears
        ''' as 0.
        ''' </summary>
        <XmlIgnore>
        Public Property Fk_AlunoHasValue() As Boolean
            Get
                Dim retval As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
                If retval.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' Reads the current value first, so that setting True on a column that already
                ' holds a value keeps that value.
                Dim retval As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
                ' False clears the column to null. True sets it to 0 only when it is null: a null
                ' Fk_Aluno becomes 0, while a stored 42 stays 42.
                If Not value Then
                    SetColumnValue(Columns.Fk_Aluno, Nothing)
                ElseIf value And retval Is Nothing Then
                    SetColumnValue(Columns.Fk_Aluno, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Follows the same null-to-0 rule as Fk_Aluno.
        ''' </summary>
        <XmlAttribute("Fk_NivelEscolar")>
        Public Property Fk_NivelEscolar() As Integer
            Get
                Dim retval As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_NivelEscolar)
                If Not retval.HasValue Then
                    Return 0
                End If
                Return CInt(retval.Value)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_NivelEscolar, value)
            End Set
        End Property

        <XmlIgnore>
        Public Property Fk_NivelEscolarHasValue() As Boolean
            Get
                Dim retval As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_NivelEscolar)
                If retval.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim retval As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_NivelEscolar)
                If Not value Then
                    SetColumnValue(Columns.Fk_NivelEscolar, Nothing)
                ElseIf value And retval Is Nothing Then
                    SetColumnValue(Columns.Fk_NivelEscolar, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Curriculo")>
        Public Property Fk_Curriculo() As Integer
            Get
                Dim retval As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Curriculo)
                If Not retval.HasValue Then
                    Return 0
                End If
                Return CInt(retval.Value)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Curriculo, value)
            End Set
        End Property

        <XmlIgnore>
        Public Property Fk_CurriculoHasValue() As Boolean
            Get
                Dim retval As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Curriculo)
                If retval.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim retval As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Curriculo)
                If Not value Then
                    SetColumnValue(Columns.Fk_Curriculo, Nothing)
                ElseIf value And retval Is Nothing Then
                    SetColumnValue(Columns.Fk_Curriculo, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' String columns have no HasValue companion. A database null is returned as whatever
        ''' GetColumnValue(Of String) yields for it.
        ''' </summary>
        <XmlAttribute("NomeCurriculo")>
        Public Property NomeCurriculo() As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeCurriculo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NomeCurriculo, value)
            End Set
        End Property

        ''' <summary>
        ''' Null reads as 0, as with the FK columns; AnoLect5AnoHasValue tells the two apart.
        ''' </summary>
        <XmlAttribute("AnoLect5Ano")>
        Public Property AnoLect5Ano() As Integer
            Get
                Dim retval As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLect5Ano)
                If Not retval.HasValue Then
                    Return 0
                End If
                Return CInt(retval.Value)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoLect5Ano, value)
            End Set
        End Property

        <XmlIgnore>
        Public Property AnoLect5AnoHasValue() As Boolean
            Get
                Dim retval As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLect5Ano)
                If retval.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim retval As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLect5Ano)
                If Not value Then
                    SetColumnValue(Columns.AnoLect5Ano, Nothing)
                ElseIf value And retval Is Nothing Then
                    SetColumnValue(Columns.AnoLect5Ano, 0)
                End If
            End Set
        End Property

        <XmlAttribute("AnoLect5AnoTexto")>
        Public Property AnoLect5AnoTexto() As String
            Get
                Return GetColumnValue(Of String)(Columns.AnoLect5AnoTexto)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.AnoLect5AnoTexto, value)
            End Set
        End Property

        <XmlAttribute("AnoLect6Ano")>
        Public Property AnoLect6Ano() As Integer
            Get
                Dim retval As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLect6Ano)
                If Not retval.HasValue Then
                    Return 0
                End If
                Return CInt(retval.Value)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoLect6Ano, value)
            End Set
        End Property

        <XmlIgnore>
        Public Property AnoLect6AnoHasValue() As Boolean
            Get
                Dim retval As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLect6Ano)
                If retval.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim retval As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLect6Ano)
                If Not value Then
                    SetColumnValue(Columns.AnoLect6Ano, Nothing)
                ElseIf value And retval Is Nothing Then
                    SetColumnValue(Columns.AnoLect6Ano, 0)
                End If
            End Set
        End Property

        <XmlAttribute("AnoLect6AnoTexto")>
        Public Property AnoLect6AnoTexto() As String
            Get
                Return GetColumnValue(Of String)(Columns.AnoLect6AnoTexto)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.AnoLect6AnoTexto, value)
            End Set
        End Property

        ''' <summary>
        ''' A null RegistoManual reads as False, the same as a stored False; RegistoManualHasValue
        ''' distinguishes them.
        ''' </summary>
        <XmlAttribute("RegistoManual")>
        Public Property RegistoManual() As Boolean
            Get
                ' Boolean? keeps the null case visible to the HasValue check.
                Dim retval As Boolean? = GetColumnValue(Of Boolean?)(Columns.RegistoManual)
                If Not retval.HasValue Then
                    Return False
                End If
                Return retval.Value
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.RegistoManual, value)
            End Set
        End Property

        <XmlIgnore>
        Public Property RegistoManualHasValue() As Boolean
            Get
                Dim retval As Boolean? = GetColumnValue(Of Boolean?)(Columns.RegistoManual)
                If retval.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim retval As Boolean? = GetColumnValue(Of Boolean?)(Columns.RegistoManual)
                If Not value Then
                    SetColumnValue(Columns.RegistoManual, Nothing)
                ElseIf value And retval Is Nothing Then
                    ' Setting RegistoManualHasValue to True on a null column stores False as the
                    ' placeholder value.
                    SetColumnValue(Columns.RegistoManual, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null CreatedOn reads as 1 January 1900. The HasValue setter also stores that same date
        ''' as its placeholder, so a stored placeholder and a null column read back the same.
        ''' </summary>
        <XmlAttribute("CreatedOn")>
        Public Property CreatedOn() As Date
            Get
                Dim retval As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not retval.HasValue Then
                    ' A new DateTime is built on each read; the fallback is never cached.
                    Return New DateTime(1900, 1, 1)
                End If
                Return retval.Value
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore>
        Public Property CreatedOnHasValue() As Boolean
            Get
                Dim retval As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If retval.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim retval As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And retval Is Nothing Then
                    ' This placeholder date is the same one the getter returns, so turning
                    ' HasValue on does not change what CreatedOn reads.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")>
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Follows the same 1900-01-01 null rule as CreatedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")>
        Public Property ModifiedOn() As Date
            Get
                Dim retval As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not retval.HasValue Then
                    Return New DateTime(1900, 1, 1)
                End If
                Return retval.Value
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore>
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Dim retval As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If retval.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim retval As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And retval Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")>
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property
#End Region


        ''' <summary>
        ''' Creates and saves a new row in one call. Each nullable column is given a value, because
        ''' the Integer, Boolean and DateTime parameters cannot carry a null; passing 0 stores 0,
        ''' not null.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Aluno As Integer, varFk_NivelEscolar As Integer, varFk_Curriculo As Integer, varNomeCurriculo As String, varAnoLect5Ano As Integer, varAnoLect5AnoTexto As String, varAnoLect6Ano As Integer, varAnoLect6AnoTexto As String, varRegistoManual As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            ' The parameterless constructor sets defaults and marks the record as new, so Save
            ' inserts rather than updates.
            Dim item As Habilitacoes2Ciclo = New Habilitacoes2Ciclo()
            item.Fk_Aluno = varFk_Aluno
            item.Fk_NivelEscolar = varFk_NivelEscolar
            item.Fk_Curriculo = varFk_Curriculo
            item.NomeCurriculo = varNomeCurriculo
            item.AnoLect5Ano = varAnoLect5Ano
            item.AnoLect5AnoTexto = varAnoLect5AnoTexto
            item.AnoLect6Ano = varAnoLect6Ano
            item.AnoLect6AnoTexto = varAnoLect6AnoTexto
            item.RegistoManual = varRegistoManual
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            ' Inside a web request, the user name for Save comes from the HTTP context. Otherwise
            ' it comes from the current thread's principal, for example in a service or test run.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites an existing row by key without reading it first. Every column is assigned
        ''' from the arguments, so to keep a column's current value the caller has to pass that
        ''' value back in.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_Habilitacoes2Ciclo As Integer, ByVal varFk_Aluno As Integer, varFk_NivelEscolar As Integer, varFk_Curriculo As Integer, varNomeCurriculo As String, varAnoLect5Ano As Integer, varAnoLect5AnoTexto As String, varAnoLect6Ano As Integer, varAnoLect6AnoTexto As String, varRegistoManual As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            ' Starts from a new record, not a loaded one, so no database read happens before the
            ' save.
            Dim item As Habilitacoes2Ciclo = New Habilitacoes2Ciclo()
            item.Pk_Habilitacoes2Ciclo = varPk_Habilitacoes2Ciclo
            item.Fk_Aluno = varFk_Aluno
            item.Fk_NivelEscolar = varFk_NivelEscolar
            item.Fk_Curriculo = varFk_Curriculo
            item.NomeCurriculo = varNomeCurriculo
            item.AnoLect5Ano = varAnoLect5Ano
            item.AnoLect5AnoTexto = varAnoLect5AnoTexto
            item.AnoLect6Ano = varAnoLect6Ano
            item.AnoLect6AnoTexto = varAnoLect6AnoTexto
            item.RegistoManual = varRegistoManual
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            ' Clearing IsNew is what makes Save write to the existing row identified by
            ' Pk_Habilitacoes2Ciclo instead of inserting one.
            item.IsNew = False
            ' Resolves the saving user the same way as Insert.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


#Region "Typed Columns"
        ''' <summary>
        ''' Each typed accessor reads a column by its position in Schema.Columns. The index must
        ''' match the order in which GetTableSchema added the columns; here index 0 is
        ''' PK_Habilitacoes2Ciclo.
        ''' </summary>
        Public Shared ReadOnly Property Pk_Habilitacoes2CicloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property


        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is FK_Aluno, the second column added.
                Return Schema.Columns(1)
            End Get
        End Property


        Public Shared ReadOnly Property Fk_NivelEscolarColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property


        Public Shared ReadOnly Property Fk_CurriculoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property


        Public Shared ReadOnly Property NomeCurriculoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property


        Public Shared ReadOnly Property AnoLect5AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property


        Public Shared ReadOnly Property AnoLect5AnoTextoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property


        Public Shared ReadOnly Property AnoLect6AnoColumn() As TableSchema.TableColumn
            Get
                ' Index 7 is AnoLect6Ano, added after AnoLect5AnoTexto at index 6.
                Return Schema.Columns(7)
            End Get
        End Property


        Public Shared ReadOnly Property AnoLect6AnoTextoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property


        Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property


        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property


        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property


        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property


        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 13 is the last column added, ModifiedBy.
                Return Schema.Columns(13)
            End Get
        End Property


#End Region

#Region "String Columns"
        ''' <summary>
        ''' Holds the exact database column names for use with GetColumnValue, SetColumnValue,
        ''' LoadByParam and query building. Each string must equal the ColumnName set in
        ''' GetTableSchema.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic Structure needs at least one non-shared member variable, and this
            ''' field provides it; all the other members are shared.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' The member name differs in letter case from its value. Filter's case-insensitive
            ''' property lookup therefore matches the column name "PK_Habilitacoes2Ciclo" to the
            ''' Pk_Habilitacoes2Ciclo property.
            ''' </summary>
            Public Shared Pk_Habilitacoes2Ciclo As String = "PK_Habilitacoes2Ciclo"
            Public Shared Fk_Aluno As String = "FK_Aluno"
            Public Shared Fk_NivelEscolar As String = "FK_NivelEscolar"
            Public Shared Fk_Curriculo As String = "FK_Curriculo"
            Public Shared NomeCurriculo As String = "NomeCurriculo"
            Public Shared AnoLect5Ano As String = "AnoLect5Ano"
            Public Shared AnoLect5AnoTexto As String = "AnoLect5AnoTexto"
            Public Shared AnoLect6Ano As String = "AnoLect6Ano"
            Public Shared AnoLect6AnoTexto As String = "AnoLect6AnoTexto"
            Public Shared RegistoManual As String = "RegistoManual"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region


    End Class

End Namespace

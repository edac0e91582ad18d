' Maps the S_CandidaturasAgregado table through SubSonic with two types: a collection that can
' prune loaded rows in memory, and an ActiveRecord row type with typed properties, shared Insert
' and Update helpers and column metadata. The table schema is built only once, by GetTableSchema,
' then kept in BaseSchema and registered with the SubSonicProviderGallerex provider. Every
' constructor, the Schema property and CreateQuery go through that step before touching data. Row
' values are read and written by column name through GetColumnValue and SetColumnValue, using the
' strings held in the Columns structure. Nullable columns appear as plain value types that read
' back 0 or a year-1900 date when null, each paired with a HasValue property that exposes or sets
' the null state.
#Region "   Using directives "

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Common
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic

#End Region


Namespace LorroTix.DALSASE

    '''<summary>
    ''' A class which represents the S_CandidaturasAgregado table in the GalmelioGallerex Schema.
    ''' </summary>
    <Serializable()> _
    Public Class CandidaturasAgregadoCollection
        Inherits ActiveList(Of CandidaturasAgregado, CandidaturasAgregadoCollection)

        ''' <summary>
        ''' Removes rows from this already-loaded list, in place, when they fail one of the
        ''' collection's Where conditions, then returns the same instance so calls can be chained.
        ''' Each condition is matched by reflection against the public instance property whose name
        ''' equals the Where column name, so a condition only applies when the column name matches a
        ''' property of CandidaturasAgregado.
        ''' </summary>
        Public Function Filter() As CandidaturasAgregadoCollection

            ' Walks backwards so that removing the current row does not shift the indexes still to
            ' be visited; with three rows, i runs 2, 1, 0, and removing index 1 leaves index 0
            ' where it was.
            For i As Integer = Me.Count - 1 To 0 Step -1

                Dim item As CandidaturasAgregado = Me(i)

                ' Conditions are tested in order, and the first failing one removes the row and
                ' stops the remaining checks for it, since the row is already gone.
                For Each w As Where In Me.wheres
                    Dim remove As Boolean = False
                    ' IgnoreCase lets the database column name PK_CandidaturaAgregado find the
                    ' property Pk_CandidaturaAgregado, and FK_Candidatura find Fk_Candidatura.
                    Dim prop As PropertyInfo = item.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)

                        ' Only Equals is evaluated; any other comparison leaves remove at False,
                        ' so a condition of that kind never drops a row here.
                        Select Case w.Comparison

                            Case Comparison.Equals
                                ' Object.Equals compares the boxed values, so type and value must
                                ' both agree: an Integer property holding 5 tested against a Long
                                ' parameter of 5 counts as different and removes the row, while
                                ' Nothing against Nothing counts as equal.
                                If Object.Equals(val, w.ParameterValue) = False Then
                                    remove = True
                                End If
                                Exit Select


                        End Select
                    End If


                    If remove = True Then
                        ' Exit For leaves only the Where loop; the outer loop carries on with the
                        ' next lower index.
                        Me.Remove(item)
                        Exit For
                    End If
                Next

            Next
            Return Me
        End Function
    End Class

    '''<summary>
    ''' This is an ActiveRecord class which wraps the S_CandidaturasAgregado table.
    '''</summary>
    <Serializable()> _
    Public Class CandidaturasAgregado
        Inherits ActiveRecord(Of CandidaturasAgregado)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates a new, unsaved row with the class defaults applied; SetSQLProps runs first so
        ''' the shared table schema exists before defaults are set and the row is marked new.
        ''' </summary>
        Public Sub New()
            Me.SetSQLProps()
            InitSetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' With True, applies the database column defaults through ForceDefaults instead of the
        ''' class defaults; with False, no defaults are applied at all before the row is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            Me.SetSQLProps()
            If useDatabaseDefaults Then
                Me.ForceDefaults()
            End If
            Me.MarkNew()
        End Sub

        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary-key value; the schema is built and the class defaults
        ''' applied before LoadByKey runs.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row matching one column and value, for example by passing Columns.Nome and a
        ''' name; the schema is built and defaults applied before LoadByParam runs.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            Me.LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Makes sure the shared schema is built; every constructor and the Schema property call
        ''' it, and repeat calls do no work because GetTableSchema checks IsSchemaInitialized.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor   "

        ''' <summary>
        ''' Builds the schema on first access, so shared members such as CreateQuery and the
        ''' ...Column accessors work even before any instance has been constructed.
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
        ''' Builds the table description and publishes it, only when IsSchemaInitialized is False;
        ''' the table is bound to the SubSonicProviderGallerex data provider and the dbo schema.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("S_CandidaturasAgregado", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                ' The order of the Columns.Add calls below fixes the positions that the shared
                ' ...Column accessors read, from 0 for the key to 12 for ModifiedBy, so inserting
                ' or reordering a column here shifts every later index.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_CandidaturaAgregado As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_CandidaturaAgregado.ColumnName = "PK_CandidaturaAgregado"
                colvarPk_CandidaturaAgregado.DataType = DbType.Int32
                colvarPk_CandidaturaAgregado.MaxLength = 0
                ' The key is generated by the database (AutoIncrement), which is why Insert never
                ' assigns it, and it is the only column marked not nullable.
                colvarPk_CandidaturaAgregado.AutoIncrement = True
                colvarPk_CandidaturaAgregado.IsNullable = False
                colvarPk_CandidaturaAgregado.IsPrimaryKey = True
                colvarPk_CandidaturaAgregado.IsForeignKey = False
                colvarPk_CandidaturaAgregado.IsReadOnly = False
                schema.Columns.Add(colvarPk_CandidaturaAgregado)

                Dim colvarFk_Candidatura As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Candidatura.ColumnName = "FK_Candidatura"
                colvarFk_Candidatura.DataType = DbType.Int32
                colvarFk_Candidatura.MaxLength = 0
                colvarFk_Candidatura.AutoIncrement = False
                colvarFk_Candidatura.IsNullable = True
                colvarFk_Candidatura.IsPrimaryKey = False
                colvarFk_Candidatura.IsForeignKey = False
                colvarFk_Candidatura.IsReadOnly = False
                schema.Columns.Add(colvarFk_Candidatura)

                Dim colvarFk_Parentesco As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Parentesco.ColumnName = "FK_Parentesco"
                colvarFk_Parentesco.DataType = DbType.Int32
                colvarFk_Parentesco.MaxLength = 0
                colvarFk_Parentesco.AutoIncrement = False
                colvarFk_Parentesco.IsNullable = True
                colvarFk_Parentesco.IsPrimaryKey = False
                colvarFk_Parentesco.IsForeignKey = False
                colvarFk_Parentesco.IsReadOnly = False
                schema.Columns.Add(colvarFk_Parentesco)

                Dim colvarNome As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNome.ColumnName = "Nome"
                ' AnsiString with MaxLength 255 describes a non-Unicode text column of at most 255
                ' characters; the CreatedBy and ModifiedBy columns further down are limited to 50.
                colvarNome.DataType = DbType.AnsiString
                colvarNome.MaxLength = 255
                colvarNome.AutoIncrement = False
                colvarNome.IsNullable = True
                colvarNome.IsPrimaryKey = False
                colvarNome.IsForeignKey = False
                colvarNome.IsReadOnly = False
                schema.Columns.Add(colvarNome)

                Dim colvarNumProcessoIrmao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNumProcessoIrmao.ColumnName = "NumProcessoIrmao"
                colvarNumProcessoIrmao.DataType = DbType.Int32
                colvarNumProcessoIrmao.MaxLength = 0
                colvarNumProcessoIrmao.AutoIncrement = False
                colvarNumProcessoIrmao.IsNullable = True
                colvarNumProcessoIrmao.IsPrimaryKey = False
                colvarNumProcessoIrmao.IsForeignKey = False
                colvarNumProcessoIrmao.IsReadOnly = False
                schema.Columns.Add(colvarNumProcessoIrmao)

                Dim colvarRAnualSujeitoIRS As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarRAnualSujeitoIRS.ColumnName = "RAnualSujeitoIRS"
                ' The four amount columns are declared as Double, so values read from or written
                ' to them carry binary floating-point rounding.
                colvarRAnualSujeitoIRS.DataType = DbType.Double
                colvarRAnualSujeitoIRS.MaxLength = 0
                colvarRAnualSujeitoIRS.AutoIncrement = False
                colvarRAnualSujeitoIRS.IsNullable = True
                colvarRAnualSujeitoIRS.IsPrimaryKey = False
                colvarRAnualSujeitoIRS.IsForeignKey = False
                colvarRAnualSujeitoIRS.IsReadOnly = False
                schema.Columns.Add(colvarRAnualSujeitoIRS)

                Dim colvarRAnualNaoSujeitoIRS As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarRAnualNaoSujeitoIRS.ColumnName = "RAnualNaoSujeitoIRS"
                colvarRAnualNaoSujeitoIRS.DataType = DbType.Double
                colvarRAnualNaoSujeitoIRS.MaxLength = 0
                colvarRAnualNaoSujeitoIRS.AutoIncrement = False
                colvarRAnualNaoSujeitoIRS.IsNullable = True
                colvarRAnualNaoSujeitoIRS.IsPrimaryKey = False
                colvarRAnualNaoSujeitoIRS.IsForeignKey = False
                colvarRAnualNaoSujeitoIRS.IsReadOnly = False
                schema.Columns.Add(colvarRAnualNaoSujeitoIRS)

                Dim colvarDeducoesColecta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDeducoesColecta.ColumnName = "DeducoesColecta"
                colvarDeducoesColecta.DataType = DbType.Double
                colvarDeducoesColecta.MaxLength = 0
                colvarDeducoesColecta.AutoIncrement = False
                colvarDeducoesColecta.IsNullable = True
                colvarDeducoesColecta.IsPrimaryKey = False
                colvarDeducoesColecta.IsForeignKey = False
                colvarDeducoesColecta.IsReadOnly = False
                schema.Columns.Add(colvarDeducoesColecta)

                Dim colvarColectaLiquida As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarColectaLiquida.ColumnName = "ColectaLiquida"
                colvarColectaLiquida.DataType = DbType.Double
                colvarColectaLiquida.MaxLength = 0
                colvarColectaLiquida.AutoIncrement = False
                colvarColectaLiquida.IsNullable = True
                colvarColectaLiquida.IsPrimaryKey = False
                colvarColectaLiquida.IsForeignKey = False
                colvarColectaLiquida.IsReadOnly = False
                schema.Columns.Add(colvarColectaLiquida)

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

                ' BaseSchema is what the Schema property hands out, and the provider registration
                ' under the table name lets later queries by that name find the same description.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("S_CandidaturasAgregado", schema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a SubSonic Query bound to this table, building the schema first through Schema
        ''' if it does not exist yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' Read directly as Int32 with no null fallback, which matches the key column being
        ''' declared not nullable.
        ''' </summary>
        <XmlAttribute("Pk_CandidaturaAgregado")> _
        Public Property Pk_CandidaturaAgregado() As Int32
            Get
                Return GetColumnValue(Of Int32)(Columns.Pk_CandidaturaAgregado)
            End Get
            Set(ByVal value As Int32)
                SetColumnValue(Columns.Pk_CandidaturaAgregado, value)
            End Set
        End Property

        ''' <summary>
        ''' A null database value reads back as 0, so a stored 0 and a null look the same here;
        ''' Fk_CandidaturaHasValue tells them apart. Assigning any value, including 0, stores a
        ''' non-null value.
        ''' </summary>
        <XmlAttribute("Fk_Candidatura")> _
        Public Property Fk_Candidatura() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Candidatura)
                Return If(result Is Nothing, 0, result.Value)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Candidatura, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports whether the column holds a value. Setting False writes Nothing to the column;
        ''' setting True writes 0 only when the column is currently null, so an existing value is
        ''' kept. Example: null then True gives 0; 42 then True stays 42; 42 then False gives null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_CandidaturaHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Candidatura) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Candidatura)
                If value = False Then
                    SetColumnValue(Columns.Fk_Candidatura, Nothing)
                Else
                    If value And val Is Nothing Then
                        SetColumnValue(Columns.Fk_Candidatura, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same null handling as Fk_Candidatura: null reads back as 0, and Fk_ParentescoHasValue
        ''' distinguishes the two.
        ''' </summary>
        <XmlAttribute("Fk_Parentesco")> _
        Public Property Fk_Parentesco() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Parentesco)
                Return If(result Is Nothing, 0, result.Value)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Parentesco, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting False clears the column to null; setting True fills a null column with 0 and
        ''' leaves an existing value untouched.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_ParentescoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Parentesco) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Parentesco)
                If value = False Then
                    SetColumnValue(Columns.Fk_Parentesco, Nothing)
                Else
                    If value And val Is Nothing Then
                        SetColumnValue(Columns.Fk_Parentesco, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' The string is returned as stored, so a null column comes back as Nothing rather than an
        ''' empty string.
        ''' </summary>
        <XmlAttribute("Nome")> _
        Public Property Nome() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nome)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nome, value)
            End Set
        End Property

        ''' <summary>
        ''' Null reads back as 0; NumProcessoIrmaoHasValue shows whether the 0 is real.
        ''' </summary>
        <XmlAttribute("NumProcessoIrmao")> _
        Public Property NumProcessoIrmao() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumProcessoIrmao)
                Return If(result Is Nothing, 0, result.Value)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NumProcessoIrmao, value)
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as the other HasValue properties: False clears to null, True writes 0 only
        ''' into a null column.
        ''' </summary>
        <XmlIgnore()> _
        Public Property NumProcessoIrmaoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.NumProcessoIrmao) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumProcessoIrmao)
                If value = False Then
                    SetColumnValue(Columns.NumProcessoIrmao, Nothing)
                Else
                    If value And val Is Nothing Then
                        SetColumnValue(Columns.NumProcessoIrmao, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Null reads back as 0.0, so a stored zero amount and a missing one look alike here;
        ''' RAnualSujeitoIRSHasValue tells them apart.
        ''' </summary>
        <XmlAttribute("RAnualSujeitoIRS")> _
        Public Property RAnualSujeitoIRS() As Double
            Get
                Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RAnualSujeitoIRS)
                Return If(result Is Nothing, 0.0, result.Value)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.RAnualSujeitoIRS, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting False clears the amount to null; setting True puts 0 into a null column and
        ''' keeps any existing amount.
        ''' </summary>
        <XmlIgnore()> _
        Public Property RAnualSujeitoIRSHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.RAnualSujeitoIRS) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RAnualSujeitoIRS)
                If value = False Then
                    SetColumnValue(Columns.RAnualSujeitoIRS, Nothing)
                Else
                    If value And val Is Nothing Then
                        SetColumnValue(Columns.RAnualSujeitoIRS, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Null reads back as 0.0; check RAnualNaoSujeitoIRSHasValue to see whether a value is
        ''' stored.
        ''' </summary>
        <XmlAttribute("RAnualNaoSujeitoIRS")> _
        Public Property RAnualNaoSujeitoIRS() As Double
            Get
                Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RAnualNaoSujeitoIRS)
                Return If(result Is Nothing, 0.0, result.Value)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.RAnualNaoSujeitoIRS, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null column stores 0; an amount already present is left as is, and
        ''' False clears it to null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property RAnualNaoSujeitoIRSHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.RAnualNaoSujeitoIRS) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RAnualNaoSujeitoIRS)
                If value = False Then
                    SetColumnValue(Columns.RAnualNaoSujeitoIRS, Nothing)
                Else
                    If value And val Is Nothing Then
                        SetColumnValue(Columns.RAnualNaoSujeitoIRS, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Null reads back as 0.0; DeducoesColectaHasValue distinguishes a stored zero from no
        ''' value.
        ''' </summary>
        <XmlAttribute("DeducoesColecta")> _
        Public Property DeducoesColecta() As Double
            Get
                Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DeducoesColecta)
                Return If(result Is Nothing, 0.0, result.Value)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.DeducoesColecta, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting False clears the column; setting True fills only a null column with 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DeducoesColectaHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.DeducoesColecta) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DeducoesColecta)
                If value = False Then
                    SetColumnValue(Columns.DeducoesColecta, Nothing)
                Else
                    If value And val Is Nothing Then
                        SetColumnValue(Columns.DeducoesColecta, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Null reads back as 0.0; ColectaLiquidaHasValue shows whether an amount is stored.
        ''' </summary>
        <XmlAttribute("ColectaLiquida")> _
        Public Property ColectaLiquida() As Double
            Get
                Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ColectaLiquida)
                Return If(result Is Nothing, 0.0, result.Value)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ColectaLiquida, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null column stores 0, keeping any existing amount; False clears it to
        ''' null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ColectaLiquidaHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.ColectaLiquida) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ColectaLiquida)
                If value = False Then
                    SetColumnValue(Columns.ColectaLiquida, Nothing)
                Else
                    If value And val Is Nothing Then
                        SetColumnValue(Columns.ColectaLiquida, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null date reads back as the fixed year-1900 value built here rather than
        ''' DateTime.MinValue, so callers comparing dates should check CreatedOnHasValue first.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                Return If(result Is Nothing, New DateTime(1900, 1, 1), result.Value)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null column stores that same year-1900 value, after which this
        ''' property reads True even though CreatedOn returns exactly what it returned while the
        ''' column was null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If value = False Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                Else
                    If value And val Is Nothing Then
                        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Returned as stored; a null column comes back as Nothing.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' A null date reads back as the year-1900 value, the same fallback CreatedOn uses;
        ''' ModifiedOnHasValue tells the cases apart.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                Return If(result Is Nothing, New DateTime(1900, 1, 1), result.Value)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting False clears the date; setting True fills only a null column with the year-1900
        ''' value and leaves a real date untouched.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If value = False Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                Else
                    If value And val Is Nothing Then
                        SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Returned as stored; a null column comes back as Nothing.
        ''' </summary>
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

#Region "Foreign Keys"

#End Region

#Region "ActiveRecord Support Methods"


        ''' <summary>
        ''' Builds a new row from every non-key column and saves it in one call, leaving the key to
        ''' the database. Because every parameter is a plain value type or string, each nullable
        ''' numeric and date column is written non-null: passing 0 stores 0, not null.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Candidatura As Integer, ByVal varFk_Parentesco As Integer, ByVal varNome As String, ByVal varNumProcessoIrmao As Integer, ByVal varRAnualSujeitoIRS As Double, ByVal varRAnualNaoSujeitoIRS As Double, ByVal varDeducoesColecta As Double, ByVal varColectaLiquida As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New CandidaturasAgregado()

            item.Fk_Candidatura = varFk_Candidatura

            item.Fk_Parentesco = varFk_Parentesco

            item.Nome = varNome

            item.NumProcessoIrmao = varNumProcessoIrmao

            item.RAnualSujeitoIRS = varRAnualSujeitoIRS

            item.RAnualNaoSujeitoIRS = varRAnualNaoSujeitoIRS

            item.DeducoesColecta = varDeducoesColecta

            item.ColectaLiquida = varColectaLiquida

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy


            ' Inside an ASP.NET request the user name given to Save comes from the request's user;
            ' outside one it comes from the current thread's principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


        ''' <summary>
        ''' Writes all columns of the row whose key is varPk_CandidaturaAgregado without reading it
        ''' first, so each column, including CreatedOn and CreatedBy, is replaced by the argument
        ''' given; callers must pass current values for any column they mean to keep.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_CandidaturaAgregado As Integer, ByVal varFk_Candidatura As Integer, ByVal varFk_Parentesco As Integer, ByVal varNome As String, ByVal varNumProcessoIrmao As Integer, ByVal varRAnualSujeitoIRS As Double, ByVal varRAnualNaoSujeitoIRS As Double, ByVal varDeducoesColecta As Double, ByVal varColectaLiquida As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New CandidaturasAgregado()

            item.Pk_CandidaturaAgregado = varPk_CandidaturaAgregado


            item.Fk_Candidatura = varFk_Candidatura

            item.Fk_Parentesco = varFk_Parentesco

            item.Nome = varNome

            item.NumProcessoIrmao = varNumProcessoIrmao

            item.RAnualSujeitoIRS = varRAnualSujeitoIRS

            item.RAnualNaoSujeitoIRS = varRAnualNaoSujeitoIRS

            item.DeducoesColecta = varDeducoesColecta

            item.ColectaLiquida = varColectaLiquida

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Clearing IsNew makes Save treat the object as an existing row identified by the key
            ' just assigned, taking the update path rather than inserting a new row.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' These shared accessors index Schema.Columns by position, relying on the Add order in
        ''' GetTableSchema; position 0 is the key column.
        ''' </summary>
        Public Shared ReadOnly Property Pk_CandidaturaAgregadoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_CandidaturaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ParentescoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property NumProcessoIrmaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property RAnualSujeitoIRSColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property RAnualNaoSujeitoIRSColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property DeducoesColectaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ColectaLiquidaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        ''' <summary>
        ''' Position 12 is the last column added in GetTableSchema, so a column appended there would
        ''' sit at 13.
        ''' </summary>
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names used as keys for GetColumnValue and SetColumnValue; the
        ''' values use the table's upper-case PK_ and FK_ prefixes while the matching properties are
        ''' spelled Pk_ and Fk_.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Pk_CandidaturaAgregado As String = "PK_CandidaturaAgregado"
            Public Shared Fk_Candidatura As String = "FK_Candidatura"
            Public Shared Fk_Parentesco As String = "FK_Parentesco"
            Public Shared Nome As String = "Nome"
            Public Shared NumProcessoIrmao As String = "NumProcessoIrmao"
            Public Shared RAnualSujeitoIRS As String = "RAnualSujeitoIRS"
            Public Shared RAnualNaoSujeitoIRS As String = "RAnualNaoSujeitoIRS"
            Public Shared DeducoesColecta As String = "DeducoesColecta"
            Public Shared ColectaLiquida As String = "ColectaLiquida"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"

        End Structure

#End Region


    End Class
End Namespace

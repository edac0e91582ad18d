' Maps one row of the dbo.VencRemunVariavel table to an object through SubSonic's ActiveRecord
' base. Each row holds IDs, a year and month, two parallel sets of hour, rate, maximum-rate and
' total figures (the second set suffixed R), and audit name and date columns. A shared table
' schema is built once and registered with the named provider before any instance loads, saves or
' queries. Nullable columns are exposed as plain values with zero or 1900-01-01 standing in for
' NULL, plus companion HasValue flags that read and write the NULL state. Shared Insert and Update
' methods build a record from parameters and save it under the current user's name.
Option Strict Off
Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization
#Region "Included Namespaces"
#End Region

Namespace LorroTix.DALVENC
    ''' <summary>
    ''' ActiveRecord class which wraps the VencRemunVariavel table.
    ''' </summary>
    <Serializable()> _
    Public Class VencRemunVariavel
        Inherits ActiveRecord(Of VencRemunVariavel)
        #Region " .ctors and Default Settings "
        
        ''' <summary>
        ''' Creates an unsaved record whose fields carry the defaults applied by SetDefaults. The
        ''' schema must be set up first because defaults and later saves both read column metadata
        ''' from it. MarkNew makes the next Save insert rather than update.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub
        
        ''' <summary>
        ''' Lets the caller choose whether ForceDefaults applies database defaults. Unlike the
        ''' parameterless constructor, this one never calls SetDefaults, so with False the record
        ''' starts with no defaults at all. It is still marked new, so saving it inserts a row.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub
        
        ''' <summary>
        ''' Wraps the base SetDefaults so that each loading constructor applies defaults the same
        ''' way before loading data.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub
        
        ''' <summary>
        ''' Loads an existing row by primary key. Defaults are applied first and then overwritten by
        ''' whatever LoadByKey reads, so only columns the load does not fill keep their default
        ''' values. The constructor does not call MarkNew, so whether the record counts as new after
        ''' a failed lookup depends on LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub
        
        ''' <summary>
        ''' Loads a row by matching one column against a value. Pass the name from the Columns
        ''' structure, for example Columns.Mes, so it matches a column registered in the schema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub
        
        ''' <summary>
        ''' Runs first in every constructor so that the shared schema exists before any instance
        ''' reads or writes a column. It is also called lazily from Schema, so static access works
        ''' without constructing an instance.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
        
        #End Region
        
        #Region " Schema and Query Accessor  "
        ''' <summary>
        ''' Shared entry point to the table metadata, used by CreateQuery and by every typed column
        ''' accessor below. If the schema has not been built yet, it is built on first read, so
        ''' callers never see Nothing here unless GetTableSchema itself fails to assign it.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Handles a static caller that reaches the schema before any constructor has run.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property
        
        ''' <summary>
        ''' Builds the column list for the table and stores it in BaseSchema, then registers it with
        ''' the provider. Guarded by IsSchemaInitialized, so repeated calls do nothing once the
        ''' schema exists. The order of the Add calls fixes each column's index, and the typed
        ''' column properties at the end of the class depend on that order.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tbl As TableSchema.Table = New TableSchema.Table("VencRemunVariavel", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                tbl.Columns = New TableSchema.TableColumnCollection()
                tbl.SchemaName = "dbo"
                'columns
                
                Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                ' ID is the only primary key and is auto-incremented. Insert therefore never sets
                ' it, and Update sets it so the save can target the right row.
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                colvarId.AutoIncrement = True
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False
                tbl.Columns.Add(colvarId)
                
                ' IDVencimento, IDFuncionario, AnoCivil and Mes are nullable Int32 columns with no
                ' key flags in this schema, so any link to other tables is not declared here.
                Dim colvarIDVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarIDVencimento.ColumnName = "IDVencimento"
                colvarIDVencimento.DataType = DbType.Int32
                colvarIDVencimento.MaxLength = 0
                colvarIDVencimento.AutoIncrement = False
                colvarIDVencimento.IsNullable = True
                colvarIDVencimento.IsPrimaryKey = False
                colvarIDVencimento.IsForeignKey = False
                colvarIDVencimento.IsReadOnly = False
                tbl.Columns.Add(colvarIDVencimento)
                
                Dim colvarIDFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarIDFuncionario.ColumnName = "IDFuncionario"
                colvarIDFuncionario.DataType = DbType.Int32
                colvarIDFuncionario.MaxLength = 0
                colvarIDFuncionario.AutoIncrement = False
                colvarIDFuncionario.IsNullable = True
                colvarIDFuncionario.IsPrimaryKey = False
                colvarIDFuncionario.IsForeignKey = False
                colvarIDFuncionario.IsReadOnly = False
                tbl.Columns.Add(colvarIDFuncionario)
                
                Dim colvarAnoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarAnoCivil.ColumnName = "AnoCivil"
                colvarAnoCivil.DataType = DbType.Int32
                colvarAnoCivil.MaxLength = 0
                colvarAnoCivil.AutoIncrement = False
                colvarAnoCivil.IsNullable = True
                colvarAnoCivil.IsPrimaryKey = False
                colvarAnoCivil.IsForeignKey = False
                colvarAnoCivil.IsReadOnly = False
                tbl.Columns.Add(colvarAnoCivil)
                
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
                
                ' NumHoras and the other hour, rate and total columns are Double. MaxLength 0
                ' means no length limit is recorded for these numeric types.
                Dim colvarNumHoras As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarNumHoras.ColumnName = "NumHoras"
                colvarNumHoras.DataType = DbType.Double
                colvarNumHoras.MaxLength = 0
                colvarNumHoras.AutoIncrement = False
                colvarNumHoras.IsNullable = True
                colvarNumHoras.IsPrimaryKey = False
                colvarNumHoras.IsForeignKey = False
                colvarNumHoras.IsReadOnly = False
                tbl.Columns.Add(colvarNumHoras)
                
                Dim colvarValorHora As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarValorHora.ColumnName = "ValorHora"
                colvarValorHora.DataType = DbType.Double
                colvarValorHora.MaxLength = 0
                colvarValorHora.AutoIncrement = False
                colvarValorHora.IsNullable = True
                colvarValorHora.IsPrimaryKey = False
                colvarValorHora.IsForeignKey = False
                colvarValorHora.IsReadOnly = False
                tbl.Columns.Add(colvarValorHora)
                
                Dim colvarValorHoraMaximo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarValorHoraMaximo.ColumnName = "ValorHoraMaximo"
                colvarValorHoraMaximo.DataType = DbType.Double
                colvarValorHoraMaximo.MaxLength = 0
                colvarValorHoraMaximo.AutoIncrement = False
                colvarValorHoraMaximo.IsNullable = True
                colvarValorHoraMaximo.IsPrimaryKey = False
                colvarValorHoraMaximo.IsForeignKey = False
                colvarValorHoraMaximo.IsReadOnly = False
                tbl.Columns.Add(colvarValorHoraMaximo)
                
                Dim colvarTotal As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarTotal.ColumnName = "Total"
                colvarTotal.DataType = DbType.Double
                colvarTotal.MaxLength = 0
                colvarTotal.AutoIncrement = False
                colvarTotal.IsNullable = True
                colvarTotal.IsPrimaryKey = False
                colvarTotal.IsForeignKey = False
                colvarTotal.IsReadOnly = False
                tbl.Columns.Add(colvarTotal)
                
                ' Columns suffixed R mirror NumHoras, ValorHora, ValorHoraMaximo and Total one for
                ' one, with the same type and nullability. Each pair is stored independently, and
                ' nothing in this class computes one figure from another.
                Dim colvarNumHorasR As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarNumHorasR.ColumnName = "NumHorasR"
                colvarNumHorasR.DataType = DbType.Double
                colvarNumHorasR.MaxLength = 0
                colvarNumHorasR.AutoIncrement = False
                colvarNumHorasR.IsNullable = True
                colvarNumHorasR.IsPrimaryKey = False
                colvarNumHorasR.IsForeignKey = False
                colvarNumHorasR.IsReadOnly = False
                tbl.Columns.Add(colvarNumHorasR)
                
                Dim colvarValorHoraR As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarValorHoraR.ColumnName = "ValorHoraR"
                colvarValorHoraR.DataType = DbType.Double
                colvarValorHoraR.MaxLength = 0
                colvarValorHoraR.AutoIncrement = False
                colvarValorHoraR.IsNullable = True
                colvarValorHoraR.IsPrimaryKey = False
                colvarValorHoraR.IsForeignKey = False
                colvarValorHoraR.IsReadOnly = False
                tbl.Columns.Add(colvarValorHoraR)
                
                Dim colvarValorHoraMaximoR As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarValorHoraMaximoR.ColumnName = "ValorHoraMaximoR"
                colvarValorHoraMaximoR.DataType = DbType.Double
                colvarValorHoraMaximoR.MaxLength = 0
                colvarValorHoraMaximoR.AutoIncrement = False
                colvarValorHoraMaximoR.IsNullable = True
                colvarValorHoraMaximoR.IsPrimaryKey = False
                colvarValorHoraMaximoR.IsForeignKey = False
                colvarValorHoraMaximoR.IsReadOnly = False
                tbl.Columns.Add(colvarValorHoraMaximoR)
                
                Dim colvarTotalR As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarTotalR.ColumnName = "TotalR"
                colvarTotalR.DataType = DbType.Double
                colvarTotalR.MaxLength = 0
                colvarTotalR.AutoIncrement = False
                colvarTotalR.IsNullable = True
                colvarTotalR.IsPrimaryKey = False
                colvarTotalR.IsForeignKey = False
                colvarTotalR.IsReadOnly = False
                tbl.Columns.Add(colvarTotalR)
                
                ' Audit dates are nullable DateTime. The date properties below map NULL to
                ' 1900-01-01 when read.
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
                
                ' The By columns are AnsiString with a 100-character limit. A longer name passed
                ' to Insert or Update is not trimmed here, so the length limit is left to the
                ' provider or the database.
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 100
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
                colvarModifiedBy.MaxLength = 100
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
                colvarDeletedBy.MaxLength = 100
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                tbl.Columns.Add(colvarDeletedBy)
                
                ' BaseSchema is assigned only after all 19 columns are added, so a caller that
                ' sees a non-Nothing schema sees the complete column list.
                BaseSchema = tbl
                ' Registers the table under the same provider name used above to build it. Queries
                ' that go through this provider can then resolve "VencRemunVariavel" to this
                ' schema.
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencRemunVariavel", tbl)
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a SubSonic Query bound to this table. Reading Schema here builds the schema
        ''' first if nothing else has done so yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
        
        #End Region
        
        #Region " Props "
        
        ''' <summary>
        ''' Serialized as an XML attribute. Read as a non-nullable Integer because the ID column is
        ''' declared not nullable.
        ''' </summary>
        <XmlAttribute("Id")> _
        Public Property Id() As Integer
            Get
                ' Column access goes through the base class by name, with the name taken from
                ' Columns so the string matches the schema's ColumnName.
                Return GetColumnValue(Of Integer)(Columns.Id)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Id, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Reads NULL as 0, so a stored 0 and NULL look the same through this property.
        ''' IDVencimentoHasValue tells them apart.
        ''' </summary>
        <XmlAttribute("IDVencimento")> _
        Public Property IDVencimento() As Integer
            Get
                ' The value is read as Nullable(Of Integer) so that a NULL column does not fail
                ' conversion. The Integer result is then chosen below.
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.IDVencimento, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Excluded from XML, so serializing a record with NULL IDVencimento writes
        ''' IDVencimento="0" and the NULL state is lost on a round trip.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IDVencimentoHasValue() As Boolean
            Get
                ' Returns True when the column holds any value, including 0. It returns False only
                ' when the column is NULL.
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Setting False writes NULL. Setting True on a NULL column writes 0. Setting True
                ' on a column that already has a value leaves it unchanged, so for a stored 12,
                ' IDVencimentoHasValue = True keeps 12.
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
                ' Exit Property stops here after writing NULL, so the check below only runs when
                ' value is True.
                If Not value Then
                    SetColumnValue(Columns.IDVencimento, Nothing)
                    Exit Property
                End If
                ' At this point value is True, so the condition reduces to the column still being
                ' NULL.
                If value And Not val.HasValue Then
                    SetColumnValue(Columns.IDVencimento, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same NULL-as-0 rule as IDVencimento. Use IDFuncionarioHasValue to tell a
        ''' NULL from an actual 0.
        ''' </summary>
        <XmlAttribute("IDFuncionario")> _
        Public Property IDFuncionario() As Integer
            Get
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.IDFuncionario, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property IDFuncionarioHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario)
                If Not value Then
                    SetColumnValue(Columns.IDFuncionario, Nothing)
                    Exit Property
                End If
                If value And Not val.HasValue Then
                    SetColumnValue(Columns.IDFuncionario, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' A NULL AnoCivil reads as 0, so year checks that compare against 0 cannot tell a missing
        ''' year from a stored 0 without AnoCivilHasValue.
        ''' </summary>
        <XmlAttribute("AnoCivil")> _
        Public Property AnoCivil() As Integer
            Get
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoCivil, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property AnoCivilHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
                If Not value Then
                    SetColumnValue(Columns.AnoCivil, Nothing)
                    Exit Property
                End If
                If value And Not val.HasValue Then
                    SetColumnValue(Columns.AnoCivil, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Mes is stored as a plain Int32 with no range check here. Values outside 1 to 12 are
        ''' accepted by this property, and NULL reads as 0.
        ''' </summary>
        <XmlAttribute("Mes")> _
        Public Property Mes() As Integer
            Get
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Mes, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property MesHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Mes) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
                If Not value Then
                    SetColumnValue(Columns.Mes, Nothing)
                    Exit Property
                End If
                If value And Not val.HasValue Then
                    SetColumnValue(Columns.Mes, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Double columns follow the same pattern. For example, a NULL NumHoras reads 0 and
        ''' NumHorasHasValue reads False. After NumHorasHasValue = True, the column holds 0 and the
        ''' flag reads True.
        ''' </summary>
        <XmlAttribute("NumHoras")> _
        Public Property NumHoras() As Double
            Get
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumHoras)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.NumHoras, value)
            End Set
        End Property
        
        ''' <summary>
        ''' The setter writes 0 only when the column is NULL, so it never overwrites an existing
        ''' figure such as 7.5.
        ''' </summary>
        <XmlIgnore()> _
        Public Property NumHorasHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Double))(Columns.NumHoras) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumHoras)
                If Not value Then
                    SetColumnValue(Columns.NumHoras, Nothing)
                    Exit Property
                End If
                If value And Not val.HasValue Then
                    SetColumnValue(Columns.NumHoras, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ValorHora is read independently of NumHoras and Total. This class neither multiplies nor
        ''' caps rates, so any relation among these figures is the caller's to keep.
        ''' </summary>
        <XmlAttribute("ValorHora")> _
        Public Property ValorHora() As Double
            Get
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorHora)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorHora, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property ValorHoraHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Double))(Columns.ValorHora) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorHora)
                If Not value Then
                    SetColumnValue(Columns.ValorHora, Nothing)
                    Exit Property
                End If
                If value And Not val.HasValue Then
                    SetColumnValue(Columns.ValorHora, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ValorHoraMaximo is stored and returned as given. No property here clamps ValorHora
        ''' against it.
        ''' </summary>
        <XmlAttribute("ValorHoraMaximo")> _
        Public Property ValorHoraMaximo() As Double
            Get
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorHoraMaximo)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorHoraMaximo, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property ValorHoraMaximoHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Double))(Columns.ValorHoraMaximo) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorHoraMaximo)
                If Not value Then
                    SetColumnValue(Columns.ValorHoraMaximo, Nothing)
                    Exit Property
                End If
                If value And Not val.HasValue Then
                    SetColumnValue(Columns.ValorHoraMaximo, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Total is a stored column, not computed from hours and rate in this class. Setting
        ''' NumHoras or ValorHora does not change it.
        ''' </summary>
        <XmlAttribute("Total")> _
        Public Property Total() As Double
            Get
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Total)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Total, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property TotalHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Total) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Total)
                If Not value Then
                    SetColumnValue(Columns.Total, Nothing)
                    Exit Property
                End If
                If value And Not val.HasValue Then
                    SetColumnValue(Columns.Total, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same NULL-as-0 reading as NumHoras, for the R set of figures.
        ''' </summary>
        <XmlAttribute("NumHorasR")> _
        Public Property NumHorasR() As Double
            Get
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumHorasR)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.NumHorasR, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property NumHorasRHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Double))(Columns.NumHorasR) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumHorasR)
                If Not value Then
                    SetColumnValue(Columns.NumHorasR, Nothing)
                    Exit Property
                End If
                If value And Not val.HasValue Then
                    SetColumnValue(Columns.NumHorasR, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' NULL reads as 0. Pair with ValorHoraRHasValue when a stored 0 must be told apart from a
        ''' missing value.
        ''' </summary>
        <XmlAttribute("ValorHoraR")> _
        Public Property ValorHoraR() As Double
            Get
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorHoraR)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorHoraR, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property ValorHoraRHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Double))(Columns.ValorHoraR) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorHoraR)
                If Not value Then
                    SetColumnValue(Columns.ValorHoraR, Nothing)
                    Exit Property
                End If
                If value And Not val.HasValue Then
                    SetColumnValue(Columns.ValorHoraR, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Stored and returned unchanged, and never compared against ValorHoraR here.
        ''' </summary>
        <XmlAttribute("ValorHoraMaximoR")> _
        Public Property ValorHoraMaximoR() As Double
            Get
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorHoraMaximoR)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorHoraMaximoR, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property ValorHoraMaximoRHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Double))(Columns.ValorHoraMaximoR) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorHoraMaximoR)
                If Not value Then
                    SetColumnValue(Columns.ValorHoraMaximoR, Nothing)
                    Exit Property
                End If
                If value And Not val.HasValue Then
                    SetColumnValue(Columns.ValorHoraMaximoR, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' TotalR is a stored column that no R-set setter updates, mirroring Total.
        ''' </summary>
        <XmlAttribute("TotalR")> _
        Public Property TotalR() As Double
            Get
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalR)
                If Not val.HasValue Then
                    Return 0
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TotalR, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property TotalRHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Double))(Columns.TotalR) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalR)
                If Not value Then
                    SetColumnValue(Columns.TotalR, Nothing)
                    Exit Property
                End If
                If value And Not val.HasValue Then
                    SetColumnValue(Columns.TotalR, 0)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' NULL reads as 1900-01-01 rather than Date.MinValue. A caller testing for an unset date
        ''' should use CreatedOnHasValue, because a genuine 1900-01-01 looks the same.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As Date
            Get
                Dim val As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
                If Not val.HasValue Then
                    ' The fallback date is built on each read, and the same value is used by every
                    ' date property and HasValue setter in this class.
                    Return New Date(1900, 1, 1)
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Excluded from XML, so a NULL CreatedOn serializes as the 1900-01-01 fallback.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                    Exit Property
                End If
                If value And Not val.HasValue Then
                    ' Marking the date as present on a NULL column stores 1900-01-01, the same
                    ' value the getter returns for NULL, so the read value does not change while
                    ' the stored value goes from NULL to a real date.
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property
        
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Returns whatever the base holds for the column, which may be Nothing for a NULL
                ' or unset column.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Same 1900-01-01 fallback as CreatedOn. Check ModifiedOnHasValue before treating the date
        ''' as real.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As Date
            Get
                Dim val As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
                If Not val.HasValue Then
                    Return New Date(1900, 1, 1)
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                    Exit Property
                End If
                If value And Not val.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' String audit column, returned as stored, including Nothing.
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
        
        ''' <summary>
        ''' Same fallback rule. A NULL DeletedOn reads as 1900-01-01 and DeletedOnHasValue reads
        ''' False, so a check on DeletedOn alone cannot show whether a deletion date was recorded.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As Date
            Get
                Dim val As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
                If Not val.HasValue Then
                    Return New Date(1900, 1, 1)
                Else
                    Return val.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property
        
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim val As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                    Exit Property
                End If
                If value And Not val.HasValue Then
                    SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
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
        
        #Region " Columns Struct "
        ''' <summary>
        ''' Holds the column names as shared strings so that properties, LoadByParam callers and
        ''' query code all use the same spelling as the schema's ColumnName values.
        ''' </summary>
        Public Structure Columns
            
            ''' <summary>
            ''' A Visual Basic Structure must declare at least one instance field. The shared
            ''' strings below are the members callers use.
            ''' </summary>
            Dim x As Integer
            
            ''' <summary>
            ''' The names are Public Shared fields, not constants, so code anywhere can reassign
            ''' them. Property access would then look up a different column.
            ''' </summary>
            Public Shared Id As String = "ID"
            Public Shared IDVencimento As String = "IDVencimento"
            Public Shared IDFuncionario As String = "IDFuncionario"
            Public Shared AnoCivil As String = "AnoCivil"
            Public Shared Mes As String = "Mes"
            Public Shared NumHoras As String = "NumHoras"
            Public Shared ValorHora As String = "ValorHora"
            Public Shared ValorHoraMaximo As String = "ValorHoraMaximo"
            Public Shared Total As String = "Total"
            Public Shared NumHorasR As String = "NumHorasR"
            Public Shared ValorHoraR As String = "ValorHoraR"
            Public Shared ValorHoraMaximoR As String = "ValorHoraMaximoR"
            Public Shared TotalR As String = "TotalR"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
        End Structure
        #End Region
        
        
        #Region " Shared Insert "
        ''' <summary>
        ''' Inserts one row from a full set of values. ID is omitted because the database assigns
        ''' it. All parameters are non-nullable, so every nullable column is written with a value
        ''' and none can be left NULL through this method. For example, DeletedOn receives whatever
        ''' Date the caller passes, which is never NULL.
        ''' </summary>
        Public Shared Sub Insert(ByVal varIDVencimento As Integer, ByVal varIDFuncionario As Integer, ByVal varAnoCivil As Integer, ByVal varMes As Integer, ByVal varNumHoras As Double, ByVal varValorHora As Double, ByVal varValorHoraMaximo As Double, ByVal varTotal As Double, ByVal varNumHorasR As Double, ByVal varValorHoraR As Double, ByVal varValorHoraMaximoR As Double, ByVal varTotalR As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
            ' The parameterless constructor applies defaults and marks the record new, so Save
            ' below inserts. Each assignment afterwards overrides a default.
            Dim item As New VencRemunVariavel()
            
            ' Each property setter writes the plain value, which also makes the matching HasValue
            ' flag read True after the save.
            item.IDVencimento = varIDVencimento
            
            item.IDFuncionario = varIDFuncionario
            
            item.AnoCivil = varAnoCivil
            
            item.Mes = varMes
            
            item.NumHoras = varNumHoras
            
            item.ValorHora = varValorHora
            
            item.ValorHoraMaximo = varValorHoraMaximo
            
            item.Total = varTotal
            
            item.NumHorasR = varNumHorasR
            
            item.ValorHoraR = varValorHoraR
            
            item.ValorHoraMaximoR = varValorHoraMaximoR
            
            item.TotalR = varTotalR
            
            item.CreatedOn = varCreatedOn
            
            item.CreatedBy = varCreatedBy
            
            item.ModifiedOn = varModifiedOn
            
            item.ModifiedBy = varModifiedBy
            
            item.DeletedOn = varDeletedOn
            
            item.DeletedBy = varDeletedBy
            
            ' Picks the acting user's name. Inside a web request it comes from the request's user.
            ' Otherwise it comes from the thread's principal, so desktop or background callers
            ' need Thread.CurrentPrincipal to carry an identity.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Outside a web request the name comes from the thread principal, which is
                ' whatever identity the hosting process has set on this thread.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        
        #End Region
        
        #Region " Shared Update "
        ''' <summary>
        ''' Overwrites an existing row identified by varId with every value passed. The row is not
        ''' read first, so each column, including the Created audit fields, takes the parameter
        ''' value. A caller that wants to keep a field must pass its current value.
        ''' </summary>
        Public Shared Sub Update(ByVal varId As Integer, ByVal varIDVencimento As Integer, ByVal varIDFuncionario As Integer, ByVal varAnoCivil As Integer, ByVal varMes As Integer, ByVal varNumHoras As Double, ByVal varValorHora As Double, ByVal varValorHoraMaximo As Double, ByVal varTotal As Double, ByVal varNumHorasR As Double, ByVal varValorHoraR As Double, ByVal varValorHoraMaximoR As Double, ByVal varTotalR As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
            ' A fresh instance is used instead of loading by key. The constructor marks it new,
            ' and IsNew is reset below after all fields are set.
            Dim item As New VencRemunVariavel()
            
            ' The primary key must be set so that the save targets the existing row with this ID.
            item.Id = varId
            
            item.IDVencimento = varIDVencimento
            
            item.IDFuncionario = varIDFuncionario
            
            item.AnoCivil = varAnoCivil
            
            item.Mes = varMes
            
            item.NumHoras = varNumHoras
            
            item.ValorHora = varValorHora
            
            item.ValorHoraMaximo = varValorHoraMaximo
            
            item.Total = varTotal
            
            item.NumHorasR = varNumHorasR
            
            item.ValorHoraR = varValorHoraR
            
            item.ValorHoraMaximoR = varValorHoraMaximoR
            
            item.TotalR = varTotalR
            
            item.CreatedOn = varCreatedOn
            
            item.CreatedBy = varCreatedBy
            
            item.ModifiedOn = varModifiedOn
            
            item.ModifiedBy = varModifiedBy
            
            item.DeletedOn = varDeletedOn
            
            item.DeletedBy = varDeletedBy
            
            ' Clearing IsNew makes Save follow the update path rather than the insert path that
            ' MarkNew set up in the constructor.
            item.IsNew = False
            
            ' The acting user is resolved the same way as in Insert. A web request's user takes
            ' precedence over the thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        #End Region
        
        
        #Region " Typed Columns "
        
        ''' <summary>
        ''' Typed column accessors return schema columns by position. Each index depends on the Add
        ''' order in GetTableSchema: ID is added first, so it is index 0. Inserting, removing or
        ''' reordering a column there shifts every later index here.
        ''' </summary>
        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                ' Reading Schema builds the schema if needed, so this accessor works before any
                ' instance is created.
                Return Schema.Columns(0)
            End Get
        End Property
        
        Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        Public Shared ReadOnly Property NumHorasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorHoraColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorHoraMaximoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
        Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn
            Get
                ' Index 8 is Total because eight columns, ID through ValorHoraMaximo, are added
                ' before it.
                Return Schema.Columns(8)
            End Get
        End Property
        
        Public Shared ReadOnly Property NumHorasRColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorHoraRColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorHoraMaximoRColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        
        Public Shared ReadOnly Property TotalRColumn() As TableSchema.TableColumn
            Get
                ' Index 12 is TotalR, the last of the R set, which follows the eight columns
                ' before Total, Total itself, and NumHorasR, ValorHoraR and ValorHoraMaximoR.
                Return Schema.Columns(12)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property
        
        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property
        
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                ' Index 18 is the nineteenth and last column added. Any column appended to the
                ' schema would take index 19 and need its own accessor.
                Return Schema.Columns(18)
            End Get
        End Property
        
        #End Region
        
    End Class
End Namespace

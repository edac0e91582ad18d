' Maps the dbo table M_MovimentoEncargoProdutoArmazem to a SubSonic active record and a matching
' list type. Each record constructor first makes sure the shared table schema is built and
' registered with the SubSonicProviderGallerex provider. It then either marks the row as new or
' loads it by key or by column. Typed properties read and write column values through the database
' names held in the Columns structure, and HasValue companions control database nulls. Shared
' Insert and Update build a record from plain arguments and save it under the current user's name,
' while the list's Filter prunes already loaded records in memory against its equality conditions.
Option Strict On
Option Explicit On

Imports SubSonic
Imports SubSonic.Utilities
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE


    ''' <summary>
    ''' Collection class for [M_MovimentoEncargoProdutoArmazem].
    ''' </summary>
    <Serializable()> _
    Public Class MovimentoEncargoProdutoArmazemCollection
        Inherits SubSonic.ActiveList(Of MovimentoEncargoProdutoArmazem, MovimentoEncargoProdutoArmazemCollection)

        ''' <summary>
        ''' Empty parameterless constructor; all list state lives in the SubSonic base type.
        ''' </summary>
        Sub New()
        End Sub

        ''' <summary>
        ''' Removes, in place, every loaded record that fails any Equals condition in the inherited
        ''' wheres list, comparing through the record's public properties rather than querying the
        ''' database again.
        ''' </summary>
        Public Function Filter() As MovimentoEncargoProdutoArmazemCollection

            ' Walks from the last index down to 0 so that removing the current record never shifts
            ' the indexes still to be visited; with Count = 0 the loop body never runs.
            For i As Integer = (Me.Count - 1) To 0 Step -1
                Dim record As MovimentoEncargoProdutoArmazem = Me(i)

                ' A record is kept unless some condition sets doRemove, so a list with no
                ' conditions comes back unchanged.
                For Each condition As Where In wheres
                    Dim doRemove = False
                    ' The lookup ignores case, so a condition named with the database spelling
                    ' "PK_MovimentoEncargoProdutoArmazem" still finds the property
                    ' Pk_MovimentoEncargoProdutoArmazem.
                    Dim prop = record.GetType().GetProperty(condition.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    ' A condition whose column has no readable public property is skipped and
                    ' cannot remove the record.
                    If prop IsNot Nothing AndAlso prop.CanRead Then
                        Dim val = prop.GetValue(record, Nothing)
                        ' Only Comparison.Equals is acted on; conditions with any other comparison
                        ' never remove a record here.
                        Select Case condition.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals compares the property's boxed value, so a null
                                ' Fk_Armazem is read as 0 and matches a condition value of 0,
                                ' while an Integer 5 and a Long 5 differ by type and cause
                                ' removal.
                                If Not Object.Equals(val, condition.ParameterValue) Then doRemove = True
                        End Select
                    End If

                    If doRemove Then
                        Me.Remove(record)
                        ' Once one condition fails, the record is gone and its remaining
                        ' conditions are not checked.
                        Exit For
                    End If
                Next


            Next

            ' Returns the same instance it pruned, not a copy, so callers holding the list see the
            ' removals.
            Return Me
        End Function

    End Class


    ''' <summary>
    ''' This is an ActiveRecord class which wraps the [M_MovimentoEncargoProdutoArmazem] table.
    ''' </summary>
    <Serializable()> _
    Public Partial Class MovimentoEncargoProdutoArmazem
        Inherits SubSonic.ActiveRecord(Of MovimentoEncargoProdutoArmazem)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds a blank record: the schema is ensured first, then the defaults from SetDefaults
        ''' are applied, then the record is marked new so that Save inserts it.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Passing True applies ForceDefaults instead of SetDefaults; passing False applies no
        ''' defaults at all. Either way, the record is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Thin wrapper so the loading constructors and the parameterless one share the same
        ''' default step.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Defaults are set before the load, so any column the load does not fill keeps its default
        ''' value.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the record whose named column equals the given value; the name should be a
        ''' database column name such as those in Columns.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor calls this first, so the schema and provider registration exist before
        ''' any default, load or save touches columns.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Builds the schema on first access if no constructor has run yet; shared query helpers
        ''' such as CreateQuery depend on this.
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
        ''' Creates the table description once per type, listing its eleven columns, and publishes
        ''' it both as BaseSchema and in the provider's schema registry.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' The guard keeps repeated constructor calls from rebuilding the column list or
            ' re-registering the schema.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table
                ' Every query and save for this table goes through the "SubSonicProviderGallerex"
                ' provider.
                schema = New TableSchema.Table("M_MovimentoEncargoProdutoArmazem", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                ' A fresh column collection is required before any Add; the columns are appended
                ' in the order below.
                schema.Columns = New TableSchema.TableColumnCollection
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkMovimentoEncargoProdutoArmazem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Identity primary key: AutoIncrement means the database supplies the value, which
                ' is why Insert never assigns it.
                colvarPkMovimentoEncargoProdutoArmazem.ColumnName = "PK_MovimentoEncargoProdutoArmazem"
                colvarPkMovimentoEncargoProdutoArmazem.DataType = DbType.Int32
                colvarPkMovimentoEncargoProdutoArmazem.MaxLength = 0
                colvarPkMovimentoEncargoProdutoArmazem.AutoIncrement = True
                colvarPkMovimentoEncargoProdutoArmazem.IsNullable = False
                colvarPkMovimentoEncargoProdutoArmazem.IsPrimaryKey = True
                colvarPkMovimentoEncargoProdutoArmazem.IsForeignKey = False
                colvarPkMovimentoEncargoProdutoArmazem.IsReadOnly = False
                ' Added first, so it sits at index 0, which
                ' Pk_MovimentoEncargoProdutoArmazemColumn reads; every later Add fixes the index
                ' used by the matching shared Column property.
                schema.Columns.Add(colvarPkMovimentoEncargoProdutoArmazem)

                Dim colvarFkMovimentoProdutoEncargo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkMovimentoProdutoEncargo.ColumnName = "FK_MovimentoProdutoEncargo"
                colvarFkMovimentoProdutoEncargo.DataType = DbType.Int32
                colvarFkMovimentoProdutoEncargo.MaxLength = 0
                colvarFkMovimentoProdutoEncargo.AutoIncrement = False
                colvarFkMovimentoProdutoEncargo.IsNullable = True
                colvarFkMovimentoProdutoEncargo.IsPrimaryKey = False
                colvarFkMovimentoProdutoEncargo.IsForeignKey = False
                colvarFkMovimentoProdutoEncargo.IsReadOnly = False
                schema.Columns.Add(colvarFkMovimentoProdutoEncargo)

                Dim colvarQuantidade As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarQuantidade.ColumnName = "Quantidade"
                colvarQuantidade.DataType = DbType.Double
                colvarQuantidade.MaxLength = 0
                colvarQuantidade.AutoIncrement = False
                colvarQuantidade.IsNullable = True
                colvarQuantidade.IsPrimaryKey = False
                colvarQuantidade.IsForeignKey = False
                colvarQuantidade.IsReadOnly = False
                schema.Columns.Add(colvarQuantidade)

                Dim colvarFkArmazem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkArmazem.ColumnName = "FK_Armazem"
                colvarFkArmazem.DataType = DbType.Int32
                colvarFkArmazem.MaxLength = 0
                colvarFkArmazem.AutoIncrement = False
                colvarFkArmazem.IsNullable = True
                colvarFkArmazem.IsPrimaryKey = False
                colvarFkArmazem.IsForeignKey = False
                colvarFkArmazem.IsReadOnly = False
                schema.Columns.Add(colvarFkArmazem)

                Dim colvarCodArmazemProgramaExterno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCodArmazemProgramaExterno.ColumnName = "CodArmazemProgramaExterno"
                ' AnsiString with a MaxLength of 100 describes a non-Unicode column of at most 100
                ' characters.
                colvarCodArmazemProgramaExterno.DataType = DbType.AnsiString
                colvarCodArmazemProgramaExterno.MaxLength = 100
                colvarCodArmazemProgramaExterno.AutoIncrement = False
                colvarCodArmazemProgramaExterno.IsNullable = True
                colvarCodArmazemProgramaExterno.IsPrimaryKey = False
                colvarCodArmazemProgramaExterno.IsForeignKey = False
                colvarCodArmazemProgramaExterno.IsReadOnly = False
                schema.Columns.Add(colvarCodArmazemProgramaExterno)

                Dim colvarErroProgramaExterno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarErroProgramaExterno.ColumnName = "ErroProgramaExterno"
                colvarErroProgramaExterno.DataType = DbType.AnsiString
                ' The longest text column, described as holding up to 8000 non-Unicode characters.
                colvarErroProgramaExterno.MaxLength = 8000
                colvarErroProgramaExterno.AutoIncrement = False
                colvarErroProgramaExterno.IsNullable = True
                colvarErroProgramaExterno.IsPrimaryKey = False
                colvarErroProgramaExterno.IsForeignKey = False
                colvarErroProgramaExterno.IsReadOnly = False
                schema.Columns.Add(colvarErroProgramaExterno)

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

                Dim colvarFkRelacaoNecessidadeProduto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkRelacaoNecessidadeProduto.ColumnName = "FK_RelacaoNecessidadeProduto"
                colvarFkRelacaoNecessidadeProduto.DataType = DbType.Int32
                colvarFkRelacaoNecessidadeProduto.MaxLength = 0
                colvarFkRelacaoNecessidadeProduto.AutoIncrement = False
                colvarFkRelacaoNecessidadeProduto.IsNullable = True
                colvarFkRelacaoNecessidadeProduto.IsPrimaryKey = False
                colvarFkRelacaoNecessidadeProduto.IsForeignKey = False
                colvarFkRelacaoNecessidadeProduto.IsReadOnly = False
                schema.Columns.Add(colvarFkRelacaoNecessidadeProduto)

                ' Setting BaseSchema marks the schema as initialized, so later calls to
                ' GetTableSchema skip the whole block.
                BaseSchema = schema
                ' Registers the schema under the table name with the same named provider that the
                ' Table was created against.
                DataService.Providers("SubSonicProviderGallerex").AddSchema("M_MovimentoEncargoProdutoArmazem", schema)
            End If
        End Sub

        ''' <summary>
        ''' Starts a SubSonic query over this table, built from the lazily created schema.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

        ''' <summary>
        ''' Serialized as an XML attribute; the key is read as a plain Integer with no HasValue
        ''' companion, because the column is not nullable.
        ''' </summary>
        <XmlAttribute("Pk_MovimentoEncargoProdutoArmazem")>
        Public Property Pk_MovimentoEncargoProdutoArmazem() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_MovimentoEncargoProdutoArmazem)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_MovimentoEncargoProdutoArmazem, value)
            End Set
        End Property

        <XmlAttribute("Fk_MovimentoProdutoEncargo")>
        Public Property Fk_MovimentoProdutoEncargo() As Integer
            Get
                ' A database null is read as 0, so use Fk_MovimentoProdutoEncargoHasValue to tell
                ' a null apart from a stored 0.
                Return GetColumnValue(Of Integer?)(Columns.Fk_MovimentoProdutoEncargo).GetValueOrDefault
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_MovimentoProdutoEncargo, value)
            End Set
        End Property

        ''' <summary>
        ''' Reads whether the column holds a value; writing False stores a database null, and
        ''' writing True only fills in 0 when the column is currently null.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_MovimentoProdutoEncargoHasValue() As Boolean
            Get
                If (GetColumnValue(Of Integer?)(Columns.Fk_MovimentoProdutoEncargo)).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' Setting True when a value already exists leaves that value untouched; for
                ' example, 7 stays 7 rather than becoming 0.
                Dim x = GetColumnValue(Of Integer?)(Columns.Fk_MovimentoProdutoEncargo)
                If Not Value Then
                    SetColumnValue(Columns.Fk_MovimentoProdutoEncargo, Nothing)
                ElseIf Value And Not x.HasValue Then
                    SetColumnValue(Columns.Fk_MovimentoProdutoEncargo, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Quantidade")>
        Public Property Quantidade() As Double
            Get
                ' A null quantity is read as 0.0, which is indistinguishable from a real zero
                ' without QuantidadeHasValue.
                Return GetColumnValue(Of Double?)(Columns.Quantidade).GetValueOrDefault
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Quantidade, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property QuantidadeHasValue() As Boolean
            Get
                If (GetColumnValue(Of Double?)(Columns.Quantidade)).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                Dim x = GetColumnValue(Of Double?)(Columns.Quantidade)
                If Not Value Then
                    SetColumnValue(Columns.Quantidade, Nothing)
                ElseIf Value And Not x.HasValue Then
                    SetColumnValue(Columns.Quantidade, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Armazem")>
        Public Property Fk_Armazem() As Integer
            Get
                ' A null warehouse key is read as 0.
                Return GetColumnValue(Of Integer?)(Columns.Fk_Armazem).GetValueOrDefault
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Armazem, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property Fk_ArmazemHasValue() As Boolean
            Get
                If (GetColumnValue(Of Integer?)(Columns.Fk_Armazem)).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                Dim x = GetColumnValue(Of Integer?)(Columns.Fk_Armazem)
                If Not Value Then
                    SetColumnValue(Columns.Fk_Armazem, Nothing)
                ElseIf Value And Not x.HasValue Then
                    SetColumnValue(Columns.Fk_Armazem, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CodArmazemProgramaExterno")>
        Public Property CodArmazemProgramaExterno() As String
            Get
                ' Returned as stored, with no default substituted, unlike the numeric and date
                ' properties.
                Return GetColumnValue(Of String)(Columns.CodArmazemProgramaExterno)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CodArmazemProgramaExterno, value)
            End Set
        End Property

        <XmlAttribute("ErroProgramaExterno")>
        Public Property ErroProgramaExterno() As String
            Get
                Return GetColumnValue(Of String)(Columns.ErroProgramaExterno)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ErroProgramaExterno, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")>
        Public Property CreatedOn() As DateTime
            Get
                ' A null creation date is read as 1 January 1900, the same value the HasValue
                ' setter writes when it is switched on.
                Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property CreatedOnHasValue() As Boolean
            Get
                If (GetColumnValue(Of DateTime?)(Columns.CreatedOn)).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                Dim x = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not Value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf Value And Not x.HasValue Then
                    ' The placeholder date stored when CreatedOnHasValue is set to True on a null
                    ' column.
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

        <XmlAttribute("ModifiedOn")>
        Public Property ModifiedOn() As DateTime
            Get
                ' A null modification date is likewise read as 1 January 1900.
                Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If (GetColumnValue(Of DateTime?)(Columns.ModifiedOn)).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                Dim x = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not Value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf Value And Not x.HasValue Then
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

        <XmlAttribute("Fk_RelacaoNecessidadeProduto")>
        Public Property Fk_RelacaoNecessidadeProduto() As Integer
            Get
                ' A null key is read as 0.
                Return GetColumnValue(Of Integer?)(Columns.Fk_RelacaoNecessidadeProduto).GetValueOrDefault
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_RelacaoNecessidadeProduto, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property Fk_RelacaoNecessidadeProdutoHasValue() As Boolean
            Get
                If (GetColumnValue(Of Integer?)(Columns.Fk_RelacaoNecessidadeProduto)).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                Dim x = GetColumnValue(Of Integer?)(Columns.Fk_RelacaoNecessidadeProduto)
                If Not Value Then
                    SetColumnValue(Columns.Fk_RelacaoNecessidadeProduto, Nothing)
                ElseIf Value And Not x.HasValue Then
                    SetColumnValue(Columns.Fk_RelacaoNecessidadeProduto, 0)
                End If
            End Set
        End Property

#Region "Inserts and Updates"

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_MovimentoProdutoEncargo As Integer, ByVal varQuantidade As Double, ByVal varFk_Armazem As Integer, ByVal varCodArmazemProgramaExterno As String, ByVal varErroProgramaExterno As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_RelacaoNecessidadeProduto As Integer)
            ' Starts from a new record with SetDefaults applied. Because every typed setter writes
            ' a non-null value, the nullable numeric and date columns are saved with the values
            ' passed in, so a 0 argument is stored as 0, not as null.
            Dim item As New MovimentoEncargoProdutoArmazem()

            item.Fk_MovimentoProdutoEncargo = varFk_MovimentoProdutoEncargo
            item.Quantidade = varQuantidade
            item.Fk_Armazem = varFk_Armazem
            item.CodArmazemProgramaExterno = varCodArmazemProgramaExterno
            item.ErroProgramaExterno = varErroProgramaExterno
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.Fk_RelacaoNecessidadeProduto = varFk_RelacaoNecessidadeProduto

            ' The audit user name comes from the web request's user when there is an HTTP context,
            ' and otherwise from the current thread's principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_MovimentoEncargoProdutoArmazem As Integer, ByVal varFk_MovimentoProdutoEncargo As Integer, ByVal varQuantidade As Double, ByVal varFk_Armazem As Integer, ByVal varCodArmazemProgramaExterno As String, ByVal varErroProgramaExterno As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_RelacaoNecessidadeProduto As Integer)
            ' Builds a detached record rather than loading the row first, so every column is
            ' overwritten with the arguments given, including the creation fields.
            Dim item As New MovimentoEncargoProdutoArmazem()

            item.Pk_MovimentoEncargoProdutoArmazem = varPk_MovimentoEncargoProdutoArmazem
            item.Fk_MovimentoProdutoEncargo = varFk_MovimentoProdutoEncargo
            item.Quantidade = varQuantidade
            item.Fk_Armazem = varFk_Armazem
            item.CodArmazemProgramaExterno = varCodArmazemProgramaExterno
            item.ErroProgramaExterno = varErroProgramaExterno
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.Fk_RelacaoNecessidadeProduto = varFk_RelacaoNecessidadeProduto
            ' Marking the record as not new makes Save treat it as an existing row, identified by
            ' the primary key set above, instead of inserting it.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Shared Query Accessor"

        Public Shared ReadOnly Property Pk_MovimentoEncargoProdutoArmazemColumn As TableSchema.TableColumn
            Get
                ' Index 0 matches the first column added in GetTableSchema.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_MovimentoProdutoEncargoColumn As TableSchema.TableColumn
            Get
                ' Index 1 is FK_MovimentoProdutoEncargo, the second column added.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property QuantidadeColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ArmazemColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property CodArmazemProgramaExternoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property ErroProgramaExternoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_RelacaoNecessidadeProdutoColumn As TableSchema.TableColumn
            Get
                ' Index 10 is FK_RelacaoNecessidadeProduto, the last column added; adding or
                ' reordering columns requires renumbering all of these properties.
                Return Schema.Columns(10)
            End Get
        End Property

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Holds the database column names used by every property getter and setter; they differ
        ''' from the property names only in letter case, such as FK_ against Fk_.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' Visual Basic requires a structure to declare at least one instance member, and this
            ''' field satisfies that rule.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_MovimentoEncargoProdutoArmazem As String = "PK_MovimentoEncargoProdutoArmazem"
            Public Shared Fk_MovimentoProdutoEncargo As String = "FK_MovimentoProdutoEncargo"
            Public Shared Quantidade As String = "Quantidade"
            Public Shared Fk_Armazem As String = "FK_Armazem"
            Public Shared CodArmazemProgramaExterno As String = "CodArmazemProgramaExterno"
            Public Shared ErroProgramaExterno As String = "ErroProgramaExterno"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared Fk_RelacaoNecessidadeProduto As String = "FK_RelacaoNecessidadeProduto"
        End Structure

#End Region

    End Class

End Namespace

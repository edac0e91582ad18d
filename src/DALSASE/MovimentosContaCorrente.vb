' Maps one row of the dbo.S_MovimentosContaCorrente table onto a SubSonic ActiveRecord. The table
' schema is built once and registered with the SubSonicProviderGallerex provider. Every typed
' property then reads or writes its column through GetColumnValue and SetColumnValue, keyed by the
' name strings in the Columns structure. Each constructor first makes sure the schema exists, then
' either prepares a new unsaved record or loads an existing row. Nullable columns appear as plain
' values with a fallback, plus a companion HasValue flag. The shared Insert and Update helpers
' build a record from flat arguments and save it under the current user name.
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
    ''' <summary>
    ''' Table: S_MovimentosContaCorrente
    ''' Primary Key: Pk_MovimentosContaCorrente
    ''' </summary>
    <Serializable()> _
    Public Class MovimentosContaCorrente
        Inherits ActiveRecord(Of MovimentosContaCorrente)
#Region "Default Settings"
        ''' <summary>
        ''' Prepares a new record. The schema comes first so column lookups work, then the class
        ''' defaults, then MarkNew so that a later Save inserts a row instead of updating one.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls SetDefaults. When
        ''' useDatabaseDefaults is True it calls ForceDefaults instead; otherwise the columns start
        ''' with no values. The record is still marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Single route through which the other constructors apply the class defaults before
        ''' loading or marking new.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key. Defaults are applied before LoadByKey runs, and
        ''' MarkNew is not called here because the object stands for a row that already exists.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Same as the key constructor, but it loads by matching columnName to columnValue.
        ''' columnName is expected to be one of the database names held in Columns.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor calls this first. It may run many times, because GetTableSchema does
        ''' nothing once IsSchemaInitialized is true.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region

#Region "Schema Accessor"
        ''' <summary>
        ''' Builds the schema on first shared access, so CreateQuery and the typed column accessors
        ''' work before any instance has been constructed. It returns BaseSchema, which
        ''' GetTableSchema fills in.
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
        ''' Builds the column list once for the type; later calls skip the whole block.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tbl As TableSchema.Table = New TableSchema.Table("S_MovimentosContaCorrente", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                tbl.Columns = New TableSchema.TableColumnCollection()
                tbl.SchemaName = "dbo"
                'columns

                Dim colvarPkMovimentosContaCorrente As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarPkMovimentosContaCorrente.ColumnName = "PK_MovimentosContaCorrente"
                colvarPkMovimentosContaCorrente.DataType = DbType.Int32
                colvarPkMovimentosContaCorrente.MaxLength = 0
                ' AutoIncrement together with IsPrimaryKey leaves the key to the database on
                ' insert, which is why the Insert helper never sets it.
                colvarPkMovimentosContaCorrente.AutoIncrement = True
                colvarPkMovimentosContaCorrente.IsNullable = False
                colvarPkMovimentosContaCorrente.IsPrimaryKey = True
                colvarPkMovimentosContaCorrente.IsForeignKey = False
                colvarPkMovimentosContaCorrente.IsReadOnly = False
                tbl.Columns.Add(colvarPkMovimentosContaCorrente)

                Dim colvarFkCandidatura As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFkCandidatura.ColumnName = "FK_Candidatura"
                colvarFkCandidatura.DataType = DbType.Int32
                colvarFkCandidatura.MaxLength = 0
                colvarFkCandidatura.AutoIncrement = False
                ' Nullable, which is why the Fk_Candidatura property needs a fallback value and a
                ' HasValue companion; every other column except the key is also nullable.
                colvarFkCandidatura.IsNullable = True
                colvarFkCandidatura.IsPrimaryKey = False
                colvarFkCandidatura.IsForeignKey = False
                colvarFkCandidatura.IsReadOnly = False
                tbl.Columns.Add(colvarFkCandidatura)

                Dim colvarFkBonificacao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFkBonificacao.ColumnName = "FK_Bonificacao"
                colvarFkBonificacao.DataType = DbType.Int32
                colvarFkBonificacao.MaxLength = 0
                colvarFkBonificacao.AutoIncrement = False
                colvarFkBonificacao.IsNullable = True
                colvarFkBonificacao.IsPrimaryKey = False
                colvarFkBonificacao.IsForeignKey = False
                colvarFkBonificacao.IsReadOnly = False
                tbl.Columns.Add(colvarFkBonificacao)

                Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarData.ColumnName = "Data"
                colvarData.DataType = DbType.DateTime
                colvarData.MaxLength = 0
                colvarData.AutoIncrement = False
                colvarData.IsNullable = True
                colvarData.IsPrimaryKey = False
                colvarData.IsForeignKey = False
                colvarData.IsReadOnly = False
                tbl.Columns.Add(colvarData)

                Dim colvarValor As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarValor.ColumnName = "Valor"
                colvarValor.DataType = DbType.Double
                colvarValor.MaxLength = 0
                colvarValor.AutoIncrement = False
                colvarValor.IsNullable = True
                colvarValor.IsPrimaryKey = False
                colvarValor.IsForeignKey = False
                colvarValor.IsReadOnly = False
                tbl.Columns.Add(colvarValor)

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
                ' The two audit name columns are non-Unicode strings declared with a maximum
                ' length of 50.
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

                Dim colvarFkContaCorrenteOutraBonificacao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFkContaCorrenteOutraBonificacao.ColumnName = "FK_ContaCorrenteOutraBonificacao"
                colvarFkContaCorrenteOutraBonificacao.DataType = DbType.Int32
                colvarFkContaCorrenteOutraBonificacao.MaxLength = 0
                colvarFkContaCorrenteOutraBonificacao.AutoIncrement = False
                colvarFkContaCorrenteOutraBonificacao.IsNullable = True
                colvarFkContaCorrenteOutraBonificacao.IsPrimaryKey = False
                colvarFkContaCorrenteOutraBonificacao.IsForeignKey = False
                colvarFkContaCorrenteOutraBonificacao.IsReadOnly = False
                tbl.Columns.Add(colvarFkContaCorrenteOutraBonificacao)

                ' Schema returns BaseSchema, so it has to be assigned before the schema is
                ' registered and the method returns.
                BaseSchema = tbl
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("S_MovimentosContaCorrente", tbl)
            End If
        End Sub
#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Returns a fresh Query over this table. Going through Schema guarantees the table has
        ''' been built first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"
        <XmlAttribute("Pk_MovimentosContaCorrente")> _
        Public Property Pk_MovimentosContaCorrente() As Integer
            Get
                ' Read as a non-nullable Integer, matching the NOT NULL key column whose value the
                ' database assigns on insert.
                Return GetColumnValue(Of Integer)(Columns.Pk_MovimentosContaCorrente)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_MovimentosContaCorrente, value)
            End Set
        End Property

        <XmlAttribute("Fk_Candidatura")> _
        Public Property Fk_Candidatura() As Integer
            Get
                ' Reads the value as Integer? so a NULL column can be tested, and reports NULL as
                ' 0. A real 0 and a NULL therefore look the same here; only Fk_CandidaturaHasValue
                ' tells them apart.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Candidatura)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                ' The setter always writes a concrete value, so it cannot put NULL back; setting
                ' Fk_CandidaturaHasValue to False does that.
                SetColumnValue(Columns.Fk_Candidatura, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion flag for the nullable column, left out of XML serialization. Example: for a
        ''' row with FK_Candidatura NULL, Fk_Candidatura gives 0 and this gives False. Setting this
        ''' to True then writes 0, while setting it to False writes Nothing and clears any existing
        ''' value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_CandidaturaHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Candidatura).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim curr As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Candidatura)
                If Not value Then
                    SetColumnValue(Columns.Fk_Candidatura, Nothing)
                ElseIf value And Not curr.HasValue Then
                    SetColumnValue(Columns.Fk_Candidatura, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Bonificacao")> _
        Public Property Fk_Bonificacao() As Integer
            Get
                ' Same NULL-to-0 mapping as Fk_Candidatura; Fk_BonificacaoHasValue distinguishes a
                ' real 0.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Bonificacao)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Bonificacao, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_BonificacaoHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Bonificacao).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim curr As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Bonificacao)
                If Not value Then
                    SetColumnValue(Columns.Fk_Bonificacao, Nothing)
                ElseIf value And Not curr.HasValue Then
                    SetColumnValue(Columns.Fk_Bonificacao, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Data")> _
        Public Property Data() As DateTime
            Get
                ' A NULL date comes back as 1 January 1900. That is the same value DataHasValue =
                ' True writes into an empty column, so callers comparing against that date need
                ' DataHasValue to know whether the column was really set.
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.Data, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DataHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.Data).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim curr As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data)
                If Not value Then
                    SetColumnValue(Columns.Data, Nothing)
                ElseIf value And Not curr.HasValue Then
                    ' Fills a NULL with the same 1900-01-01 value the getter already returns. The
                    ' Data getter's result does not change; only DataHasValue flips to True.
                    SetColumnValue(Columns.Data, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("Valor")> _
        Public Property Valor() As Double
            Get
                ' Amount column. NULL reads as 0, so a movement of zero and a missing amount look
                ' the same unless ValorHasValue is checked.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.Valor)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Valor, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Valor).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim curr As Double? = GetColumnValue(Of Double?)(Columns.Valor)
                If Not value Then
                    SetColumnValue(Columns.Valor, Nothing)
                ElseIf value And Not curr.HasValue Then
                    ' Example: with Valor NULL, setting ValorHasValue to True stores 0. With Valor
                    ' at 12.5, it keeps 12.5.
                    SetColumnValue(Columns.Valor, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' Same 1900-01-01 fallback as Data; ModifiedOn below follows the same pattern.
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim curr As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not curr.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Nullable string column mapped directly, so it has neither a fallback value nor a
                ' HasValue companion; ModifiedBy is handled the same way.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim curr As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not curr.HasValue Then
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

        <XmlAttribute("Fk_ContaCorrenteOutraBonificacao")> _
        Public Property Fk_ContaCorrenteOutraBonificacao() As Integer
            Get
                ' Same NULL-to-0 mapping as the other integer columns; its HasValue companion
                ' below follows the pattern of Fk_CandidaturaHasValue.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ContaCorrenteOutraBonificacao)
                If result.HasValue Then
                    Return result.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_ContaCorrenteOutraBonificacao, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_ContaCorrenteOutraBonificacaoHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_ContaCorrenteOutraBonificacao).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim curr As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ContaCorrenteOutraBonificacao)
                If Not value Then
                    SetColumnValue(Columns.Fk_ContaCorrenteOutraBonificacao, Nothing)
                ElseIf value And Not curr.HasValue Then
                    SetColumnValue(Columns.Fk_ContaCorrenteOutraBonificacao, 0)
                End If
            End Set
        End Property

#End Region



#Region "Typed Columns"


        Public Shared ReadOnly Property Pk_MovimentosContaCorrenteColumn() As TableSchema.TableColumn
            Get
                ' Positional lookup. Index 0 is right only because the key column is the first one
                ' added in GetTableSchema.
                Return Schema.Columns(0)
            End Get
        End Property



        Public Shared ReadOnly Property Fk_CandidaturaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property



        Public Shared ReadOnly Property Fk_BonificacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property



        Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property



        Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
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



        Public Shared ReadOnly Property Fk_ContaCorrenteOutraBonificacaoColumn() As TableSchema.TableColumn
            Get
                ' Index 9 is the last column added, FK_ContaCorrenteOutraBonificacao. Each
                ' accessor in this region has to stay in step with the Add order above.
                Return Schema.Columns(9)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Column-name constants used by the properties and accepted by the column/value
        ''' constructor. The strings keep the database spelling, such as upper-case PK and FK, even
        ''' where the member names differ in case.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' Visual Basic requires a structure to declare at least one instance member; the
            ''' shared constants alone would not satisfy that.
            ''' </summary>
            Dim X As Integer

            Public Shared Pk_MovimentosContaCorrente As String = "PK_MovimentosContaCorrente"
            Public Shared Fk_Candidatura As String = "FK_Candidatura"
            Public Shared Fk_Bonificacao As String = "FK_Bonificacao"
            Public Shared Data As String = "Data"
            Public Shared Valor As String = "Valor"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared Fk_ContaCorrenteOutraBonificacao As String = "FK_ContaCorrenteOutraBonificacao"

        End Structure
#End Region

#Region "Helpers"

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Candidatura As Integer, ByVal varFk_Bonificacao As Integer, ByVal varData As DateTime, ByVal varValor As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_ContaCorrenteOutraBonificacao As Integer)
            ' The parameterless constructor applies the defaults and marks the record new, so the
            ' Save below inserts. The key is left for the database to assign.
            Dim item As New MovimentosContaCorrente()
            ' Each nullable column receives the argument as given. A caller passing 0 or an unset
            ' DateTime therefore stores that value, not NULL.
            item.Fk_Candidatura = varFk_Candidatura
            item.Fk_Bonificacao = varFk_Bonificacao
            item.Data = varData
            item.Valor = varValor
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.Fk_ContaCorrenteOutraBonificacao = varFk_ContaCorrenteOutraBonificacao

            ' The user name given to Save comes from the web request when one exists. Otherwise it
            ' comes from the thread principal, which covers callers outside ASP.NET.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_MovimentosContaCorrente As Integer, ByVal varFk_Candidatura As Integer, ByVal varFk_Bonificacao As Integer, ByVal varData As DateTime, ByVal varValor As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_ContaCorrenteOutraBonificacao As Integer)
            ' Builds a detached record instead of reading the row first, so every column is
            ' overwritten with the arguments, including CreatedOn and CreatedBy.
            Dim item As New MovimentosContaCorrente()
            item.Pk_MovimentosContaCorrente = varPk_MovimentosContaCorrente
            item.Fk_Candidatura = varFk_Candidatura
            item.Fk_Bonificacao = varFk_Bonificacao
            item.Data = varData
            item.Valor = varValor
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.Fk_ContaCorrenteOutraBonificacao = varFk_ContaCorrenteOutraBonificacao
            ' Clearing IsNew turns Save into an update of the row whose key was set above. Without
            ' it, the MarkNew from the parameterless constructor would make Save insert a new row.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


#End Region


    End Class

End Namespace

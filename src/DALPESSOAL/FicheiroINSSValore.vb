' Maps one row of the FicheiroINSSValores table, in the dbo schema and reached through the
' SubSonicProviderInovarPessoal provider, onto a SubSonic ActiveRecord object. A shared table
' definition is built on first use and registered with the provider. Every constructor builds it
' before touching column values, and the positional column accessors and CreateQuery read from it.
' Typed properties wrap the base class's GetColumnValue and SetColumnValue, turning database nulls
' into 0, False or a placeholder date, and each nullable value column has a HasValue flag beside
' it. Shared Insert and Update build a fresh object from every column value and save it under the
' current web or thread user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
    <System.Serializable()> _
    Public Partial Class FicheiroINSSValore
        Inherits ActiveRecord(Of FicheiroINSSValore)

#Region " Default Settings "

#Region " Constructors "
        ''' <summary>
        ''' Creates a blank, unsaved record. The schema is built first so the base class has the
        ''' column definitions before defaults are applied. MarkNew then flags the object so a later
        ''' Save inserts rather than updates.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Alternative blank constructor. When useDatabaseDefaults is True the base class's
        ''' ForceDefaults runs. When it is False, no default-setting call is made at all, unlike the
        ''' parameterless constructor. Either way the object is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Gives the three constructors that want the base class's SetDefaults a single shared call
        ''' point.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key. Defaults are set first and then overwritten by the
        ''' loaded values. MarkNew is not called, so the new/existing state is left to LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            ' LoadByKey comes last so the row's values replace the defaults applied just before.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row whose column columnName equals columnValue, through the base class's
        ''' LoadByParam. columnName should be one of the names in the Columns structure, for example
        ''' Columns.NumeroINSS. Like the key constructor, it does not call MarkNew.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub
#End Region


        ''' <summary>
        ''' Shared entry point that every constructor calls first. It only delegates to
        ''' GetTableSchema, whose own guard keeps repeated calls from rebuilding anything.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region


#Region " Schema "

        ''' <summary>
        ''' Shared accessor for the table definition. It builds the definition on demand, so
        ''' CreateQuery and the column accessors below can use it before any instance exists.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As SubSonic.TableSchema.Table
            Get
                ' The null test lets the first caller trigger the build. Later calls return the
                ' stored definition directly.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the table definition in four steps: create a table object tied to the
        ''' SubSonicProviderInovarPessoal data service, add 26 column definitions in a fixed order,
        ''' store the result in BaseSchema, and register it with the provider. The order of the Add
        ''' calls matters, because the shared column accessors further down fetch columns by
        ''' position: index 0 is the primary key and index 25 is ValorDescontoEntidade.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            ' The base class's IsSchemaInitialized test skips the whole build once a schema is
            ' present. Without it, every constructor's SetSQLProps call would create the columns
            ' again.
            If Not IsSchemaInitialized Then

                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("FicheiroINSSValores", SubSonic.TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                ' Starts with an empty column collection. Each block below creates a column bound
                ' to this table, sets its type and flags, and appends it.
                schema.Columns = New SubSonic.TableSchema.TableColumnCollection
                ' Database schema name the table is declared under.
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkFicheiroINSSValor As New TableSchema.TableColumn(schema)
                ' Column 0 is the primary key: a non-nullable Int32 that the database fills itself
                ' (AutoIncrement). This is why Insert never sets it and Update must.
                colvarPkFicheiroINSSValor.ColumnName = "PK_FicheiroINSSValor"
                colvarPkFicheiroINSSValor.DataType = DbType.Int32
                colvarPkFicheiroINSSValor.MaxLength = 0
                colvarPkFicheiroINSSValor.AutoIncrement = True
                colvarPkFicheiroINSSValor.IsNullable = False
                colvarPkFicheiroINSSValor.IsPrimaryKey = True
                colvarPkFicheiroINSSValor.IsForeignKey = False
                colvarPkFicheiroINSSValor.IsReadOnly = False
                schema.Columns.Add(colvarPkFicheiroINSSValor)

                ' Columns 1 to 3 are nullable Int32 values with FK_ names, but they are declared
                ' with IsForeignKey False. The schema therefore records no relationship for them,
                ' and the ForeignKey Properties region below is empty.
                Dim colvarFkFicheiroINSS As New TableSchema.TableColumn(schema)
                colvarFkFicheiroINSS.ColumnName = "FK_FicheiroINSS"
                colvarFkFicheiroINSS.DataType = DbType.Int32
                colvarFkFicheiroINSS.MaxLength = 0
                colvarFkFicheiroINSS.AutoIncrement = False
                colvarFkFicheiroINSS.IsNullable = True
                colvarFkFicheiroINSS.IsPrimaryKey = False
                colvarFkFicheiroINSS.IsForeignKey = False
                colvarFkFicheiroINSS.IsReadOnly = False
                schema.Columns.Add(colvarFkFicheiroINSS)

                Dim colvarFkVencimento As New TableSchema.TableColumn(schema)
                colvarFkVencimento.ColumnName = "FK_Vencimento"
                colvarFkVencimento.DataType = DbType.Int32
                colvarFkVencimento.MaxLength = 0
                colvarFkVencimento.AutoIncrement = False
                colvarFkVencimento.IsNullable = True
                colvarFkVencimento.IsPrimaryKey = False
                colvarFkVencimento.IsForeignKey = False
                colvarFkVencimento.IsReadOnly = False
                schema.Columns.Add(colvarFkVencimento)

                Dim colvarFkPessoal As New TableSchema.TableColumn(schema)
                colvarFkPessoal.ColumnName = "FK_Pessoal"
                colvarFkPessoal.DataType = DbType.Int32
                colvarFkPessoal.MaxLength = 0
                colvarFkPessoal.AutoIncrement = False
                colvarFkPessoal.IsNullable = True
                colvarFkPessoal.IsPrimaryKey = False
                colvarFkPessoal.IsForeignKey = False
                colvarFkPessoal.IsReadOnly = False
                schema.Columns.Add(colvarFkPessoal)

                ' AnsiString is non-Unicode text, and MaxLength 255 is the declared size.
                ' NumeroINSS uses the same type and size.
                Dim colvarNomeBeneficiario As New TableSchema.TableColumn(schema)
                colvarNomeBeneficiario.ColumnName = "NomeBeneficiario"
                colvarNomeBeneficiario.DataType = DbType.AnsiString
                colvarNomeBeneficiario.MaxLength = 255
                colvarNomeBeneficiario.AutoIncrement = False
                colvarNomeBeneficiario.IsNullable = True
                colvarNomeBeneficiario.IsPrimaryKey = False
                colvarNomeBeneficiario.IsForeignKey = False
                colvarNomeBeneficiario.IsReadOnly = False
                schema.Columns.Add(colvarNomeBeneficiario)

                ' Column 5 is a nullable Int32, whereas NumeroINSS next to it is stored as text.
                Dim colvarNumeroProcesso As New TableSchema.TableColumn(schema)
                colvarNumeroProcesso.ColumnName = "NumeroProcesso"
                colvarNumeroProcesso.DataType = DbType.Int32
                colvarNumeroProcesso.MaxLength = 0
                colvarNumeroProcesso.AutoIncrement = False
                colvarNumeroProcesso.IsNullable = True
                colvarNumeroProcesso.IsPrimaryKey = False
                colvarNumeroProcesso.IsForeignKey = False
                colvarNumeroProcesso.IsReadOnly = False
                schema.Columns.Add(colvarNumeroProcesso)

                Dim colvarNumeroINSS As New TableSchema.TableColumn(schema)
                colvarNumeroINSS.ColumnName = "NumeroINSS"
                colvarNumeroINSS.DataType = DbType.AnsiString
                colvarNumeroINSS.MaxLength = 255
                colvarNumeroINSS.AutoIncrement = False
                colvarNumeroINSS.IsNullable = True
                colvarNumeroINSS.IsPrimaryKey = False
                colvarNumeroINSS.IsForeignKey = False
                colvarNumeroINSS.IsReadOnly = False
                schema.Columns.Add(colvarNumeroINSS)

                ' Columns 7 to 10 and 22 to 25 are nullable Double values. MaxLength stays 0 for
                ' every fixed-size type in this table, since length does not apply to them.
                Dim colvarNumeroDias As New TableSchema.TableColumn(schema)
                colvarNumeroDias.ColumnName = "NumeroDias"
                colvarNumeroDias.DataType = DbType.Double
                colvarNumeroDias.MaxLength = 0
                colvarNumeroDias.AutoIncrement = False
                colvarNumeroDias.IsNullable = True
                colvarNumeroDias.IsPrimaryKey = False
                colvarNumeroDias.IsForeignKey = False
                colvarNumeroDias.IsReadOnly = False
                schema.Columns.Add(colvarNumeroDias)

                Dim colvarValorRemuneracao As New TableSchema.TableColumn(schema)
                colvarValorRemuneracao.ColumnName = "ValorRemuneracao"
                colvarValorRemuneracao.DataType = DbType.Double
                colvarValorRemuneracao.MaxLength = 0
                colvarValorRemuneracao.AutoIncrement = False
                colvarValorRemuneracao.IsNullable = True
                colvarValorRemuneracao.IsPrimaryKey = False
                colvarValorRemuneracao.IsForeignKey = False
                colvarValorRemuneracao.IsReadOnly = False
                schema.Columns.Add(colvarValorRemuneracao)

                Dim colvarValorComisaoBonus As New TableSchema.TableColumn(schema)
                colvarValorComisaoBonus.ColumnName = "ValorComisaoBonus"
                colvarValorComisaoBonus.DataType = DbType.Double
                colvarValorComisaoBonus.MaxLength = 0
                colvarValorComisaoBonus.AutoIncrement = False
                colvarValorComisaoBonus.IsNullable = True
                colvarValorComisaoBonus.IsPrimaryKey = False
                colvarValorComisaoBonus.IsForeignKey = False
                colvarValorComisaoBonus.IsReadOnly = False
                schema.Columns.Add(colvarValorComisaoBonus)

                Dim colvarValorSubFerias As New TableSchema.TableColumn(schema)
                colvarValorSubFerias.ColumnName = "ValorSubFerias"
                colvarValorSubFerias.DataType = DbType.Double
                colvarValorSubFerias.MaxLength = 0
                colvarValorSubFerias.AutoIncrement = False
                colvarValorSubFerias.IsNullable = True
                colvarValorSubFerias.IsPrimaryKey = False
                colvarValorSubFerias.IsForeignKey = False
                colvarValorSubFerias.IsReadOnly = False
                schema.Columns.Add(colvarValorSubFerias)

                ' Column 11 is a nullable Int32 code. The class attaches no meaning to its values.
                Dim colvarTipoEvento As New TableSchema.TableColumn(schema)
                colvarTipoEvento.ColumnName = "TipoEvento"
                colvarTipoEvento.DataType = DbType.Int32
                colvarTipoEvento.MaxLength = 0
                colvarTipoEvento.AutoIncrement = False
                colvarTipoEvento.IsNullable = True
                colvarTipoEvento.IsPrimaryKey = False
                colvarTipoEvento.IsForeignKey = False
                colvarTipoEvento.IsReadOnly = False
                schema.Columns.Add(colvarTipoEvento)

                ' Column 12 is a nullable DateTime. The DataEvento property reports a null here as
                ' New Date(1900, 1, 1).
                Dim colvarDataEvento As New TableSchema.TableColumn(schema)
                colvarDataEvento.ColumnName = "DataEvento"
                colvarDataEvento.DataType = DbType.DateTime
                colvarDataEvento.MaxLength = 0
                colvarDataEvento.AutoIncrement = False
                colvarDataEvento.IsNullable = True
                colvarDataEvento.IsPrimaryKey = False
                colvarDataEvento.IsForeignKey = False
                colvarDataEvento.IsReadOnly = False
                schema.Columns.Add(colvarDataEvento)

                ' Column 13 allows up to 4000 non-Unicode characters, the largest text size in the
                ' table.
                Dim colvarObservacoes As New TableSchema.TableColumn(schema)
                colvarObservacoes.ColumnName = "Observacoes"
                colvarObservacoes.DataType = DbType.AnsiString
                colvarObservacoes.MaxLength = 4000
                colvarObservacoes.AutoIncrement = False
                colvarObservacoes.IsNullable = True
                colvarObservacoes.IsPrimaryKey = False
                colvarObservacoes.IsForeignKey = False
                colvarObservacoes.IsReadOnly = False
                schema.Columns.Add(colvarObservacoes)

                ' Column 14 is a nullable Boolean, so the row can hold True, False or null. The
                ' RegistoManual property folds null into False.
                Dim colvarRegistoManual As New TableSchema.TableColumn(schema)
                colvarRegistoManual.ColumnName = "RegistoManual"
                colvarRegistoManual.DataType = DbType.Boolean
                colvarRegistoManual.MaxLength = 0
                colvarRegistoManual.AutoIncrement = False
                colvarRegistoManual.IsNullable = True
                colvarRegistoManual.IsPrimaryKey = False
                colvarRegistoManual.IsForeignKey = False
                colvarRegistoManual.IsReadOnly = False
                schema.Columns.Add(colvarRegistoManual)

                ' Columns 15 to 20 are the nullable date/name pairs CreatedOn/CreatedBy,
                ' ModifiedOn/ModifiedBy and DeletedOn/DeletedBy. Each name column is limited to
                ' 250 characters.
                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                schema.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                schema.Columns.Add(colvarDeletedBy)

                ' Column 21 is text of up to 250 characters. Its place after the date/name pairs
                ' fixes CategoriaColumn at index 21.
                Dim colvarCategoria As New TableSchema.TableColumn(schema)
                colvarCategoria.ColumnName = "Categoria"
                colvarCategoria.DataType = DbType.AnsiString
                colvarCategoria.MaxLength = 250
                colvarCategoria.AutoIncrement = False
                colvarCategoria.IsNullable = True
                colvarCategoria.IsPrimaryKey = False
                colvarCategoria.IsForeignKey = False
                colvarCategoria.IsReadOnly = False
                schema.Columns.Add(colvarCategoria)

                ' Columns 22 to 25 close the list. Their order fixes the last four column accessor
                ' indexes.
                Dim colvarTaxaFuncionario As New TableSchema.TableColumn(schema)
                colvarTaxaFuncionario.ColumnName = "TaxaFuncionario"
                colvarTaxaFuncionario.DataType = DbType.Double
                colvarTaxaFuncionario.MaxLength = 0
                colvarTaxaFuncionario.AutoIncrement = False
                colvarTaxaFuncionario.IsNullable = True
                colvarTaxaFuncionario.IsPrimaryKey = False
                colvarTaxaFuncionario.IsForeignKey = False
                colvarTaxaFuncionario.IsReadOnly = False
                schema.Columns.Add(colvarTaxaFuncionario)

                Dim colvarTaxaEntidade As New TableSchema.TableColumn(schema)
                colvarTaxaEntidade.ColumnName = "TaxaEntidade"
                colvarTaxaEntidade.DataType = DbType.Double
                colvarTaxaEntidade.MaxLength = 0
                colvarTaxaEntidade.AutoIncrement = False
                colvarTaxaEntidade.IsNullable = True
                colvarTaxaEntidade.IsPrimaryKey = False
                colvarTaxaEntidade.IsForeignKey = False
                colvarTaxaEntidade.IsReadOnly = False
                schema.Columns.Add(colvarTaxaEntidade)

                Dim colvarValorDescontoFuncionario As New TableSchema.TableColumn(schema)
                colvarValorDescontoFuncionario.ColumnName = "ValorDescontoFuncionario"
                colvarValorDescontoFuncionario.DataType = DbType.Double
                colvarValorDescontoFuncionario.MaxLength = 0
                colvarValorDescontoFuncionario.AutoIncrement = False
                colvarValorDescontoFuncionario.IsNullable = True
                colvarValorDescontoFuncionario.IsPrimaryKey = False
                colvarValorDescontoFuncionario.IsForeignKey = False
                colvarValorDescontoFuncionario.IsReadOnly = False
                schema.Columns.Add(colvarValorDescontoFuncionario)

                Dim colvarValorDescontoEntidade As New TableSchema.TableColumn(schema)
                colvarValorDescontoEntidade.ColumnName = "ValorDescontoEntidade"
                colvarValorDescontoEntidade.DataType = DbType.Double
                colvarValorDescontoEntidade.MaxLength = 0
                colvarValorDescontoEntidade.AutoIncrement = False
                colvarValorDescontoEntidade.IsNullable = True
                colvarValorDescontoEntidade.IsPrimaryKey = False
                colvarValorDescontoEntidade.IsForeignKey = False
                colvarValorDescontoEntidade.IsReadOnly = False
                schema.Columns.Add(colvarValorDescontoEntidade)


                ' BaseSchema is assigned only after all 26 columns are added, so it receives only
                ' the complete list. Once it is set, Schema stops rebuilding.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("FicheiroINSSValores", schema)
            End If
        End Sub
#End Region

#Region " Query Accessor "

        ''' <summary>
        ''' Returns a fresh SubSonic Query over this table. Going through Schema ensures the
        ''' definition exists even if no record object has been created yet.
        ''' </summary>
        Public Shared Function [CreateQuery]() As Query
            Return New Query(Schema)
        End Function

#End Region


#Region " Props "

        ''' <summary>
        ''' Primary key value, read as a plain Integer with no null handling because the column is
        ''' not nullable. Update sets it to pick the existing row.
        ''' </summary>
        <XmlAttribute("Pk_FicheiroINSSValor")> _
        Public Property [Pk_FicheiroINSSValor]() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroINSSValor)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_FicheiroINSSValor, value)
            End Set
        End Property

        ''' <summary>
        ''' Nullable column exposed as an Integer. A database null reads back as 0, so 0 alone
        ''' cannot tell null apart from a stored 0; Fk_FicheiroINSSHasValue does that. Assigning any
        ''' value, including 0, makes the column non-null.
        ''' </summary>
        <XmlAttribute("Fk_FicheiroINSS")> _
        Public Property [Fk_FicheiroINSS]() As Integer
            Get
                Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroINSS)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_FicheiroINSS, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion flag for the nullable column. The getter is True when a value is stored. The
        ''' setter has three cases: False clears the column to null, True on a null column stores 0,
        ''' and True on a column that already holds a value leaves it alone. Example: with 7 stored,
        ''' setting True keeps 7, while setting False stores null, after which Fk_FicheiroINSS reads
        ''' 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [Fk_FicheiroINSSHasValue]() As Boolean
            Get
                Return (GetColumnValue(Of Integer?)(Columns.Fk_FicheiroINSS)).HasValue
            End Get
            Set(value As Boolean)
                ' The current value is read before branching because only the null case needs
                ' filling when the flag is turned on.
                Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroINSS)
                If Not value Then
                    SetColumnValue(Columns.Fk_FicheiroINSS, Nothing)
                ElseIf value And Not v.HasValue Then
                    ' Turning the flag on gives the column a concrete 0, so it no longer holds
                    ' null.
                    SetColumnValue(Columns.Fk_FicheiroINSS, CInt(0))
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same null-to-0 read as Fk_FicheiroINSS, for column 2.
        ''' </summary>
        <XmlAttribute("Fk_Vencimento")> _
        Public Property [Fk_Vencimento]() As Integer
            Get
                Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Vencimento, value)
            End Set
        End Property

        ''' <summary>
        ''' Same three-way flag logic as Fk_FicheiroINSSHasValue: False nulls the column, True fills
        ''' a null with 0, and True keeps an existing value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [Fk_VencimentoHasValue]() As Boolean
            Get
                Return (GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)).HasValue
            End Get
            Set(value As Boolean)
                Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
                If Not value Then
                    SetColumnValue(Columns.Fk_Vencimento, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.Fk_Vencimento, CInt(0))
                End If
            End Set
        End Property
        ''' <summary>
        ''' Column 3 wrapper. Null reads as 0, and any assignment stores the given Integer.
        ''' </summary>
        <XmlAttribute("Fk_Pessoal")> _
        Public Property [Fk_Pessoal]() As Integer
            Get
                Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Pessoal, value)
            End Set
        End Property

        ''' <summary>
        ''' Flag for Fk_Pessoal. Setting True and then False returns the column to null even if it
        ''' held a value before.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [Fk_PessoalHasValue]() As Boolean
            Get
                Return (GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)).HasValue
            End Get
            Set(value As Boolean)
                Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
                If Not value Then
                    SetColumnValue(Columns.Fk_Pessoal, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.Fk_Pessoal, CInt(0))
                End If
            End Set
        End Property
        ''' <summary>
        ''' Text columns pass straight through. A database null comes back as Nothing rather than a
        ''' placeholder, so no HasValue companion is needed.
        ''' </summary>
        <XmlAttribute("NomeBeneficiario")> _
        Public Property [NomeBeneficiario]() As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeBeneficiario)
            End Get
            Set(value As String)
                SetColumnValue(Columns.NomeBeneficiario, value)
            End Set
        End Property
        ''' <summary>
        ''' Integer view of column 5. Null reads as 0, like the other numeric columns.
        ''' </summary>
        <XmlAttribute("NumeroProcesso")> _
        Public Property [NumeroProcesso]() As Integer
            Get
                Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroProcesso)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.NumeroProcesso, value)
            End Set
        End Property

        ''' <summary>
        ''' Flag for NumeroProcesso with the same rules: clear to null, fill a null with 0, or leave
        ''' a present value unchanged.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [NumeroProcessoHasValue]() As Boolean
            Get
                Return (GetColumnValue(Of Integer?)(Columns.NumeroProcesso)).HasValue
            End Get
            Set(value As Boolean)
                Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroProcesso)
                If Not value Then
                    SetColumnValue(Columns.NumeroProcesso, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.NumeroProcesso, CInt(0))
                End If
            End Set
        End Property
        ''' <summary>
        ''' String pass-through for column 6, declared with MaxLength 255 in the schema.
        ''' </summary>
        <XmlAttribute("NumeroINSS")> _
        Public Property [NumeroINSS]() As String
            Get
                Return GetColumnValue(Of String)(Columns.NumeroINSS)
            End Get
            Set(value As String)
                SetColumnValue(Columns.NumeroINSS, value)
            End Set
        End Property
        ''' <summary>
        ''' Double view of column 7. A null reads as 0, and a stored 2.5 reads as 2.5.
        ''' </summary>
        <XmlAttribute("NumeroDias")> _
        Public Property [NumeroDias]() As Double
            Get
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.NumeroDias)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(value As Double)
                SetColumnValue(Columns.NumeroDias, value)
            End Set
        End Property

        ''' <summary>
        ''' Flag for NumeroDias. It follows the same clear-or-fill rules as the Integer flags, with
        ''' 0 as the fill value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [NumeroDiasHasValue]() As Boolean
            Get
                Return (GetColumnValue(Of Double?)(Columns.NumeroDias)).HasValue
            End Get
            Set(value As Boolean)
                Dim v As Double? = GetColumnValue(Of Double?)(Columns.NumeroDias)
                If Not value Then
                    SetColumnValue(Columns.NumeroDias, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.NumeroDias, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Double view of column 8. Nulls and genuine zeros both read as 0, so
        ''' ValorRemuneracaoHasValue is needed to tell them apart.
        ''' </summary>
        <XmlAttribute("ValorRemuneracao")> _
        Public Property [ValorRemuneracao]() As Double
            Get
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.ValorRemuneracao)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorRemuneracao, value)
            End Set
        End Property

        ''' <summary>
        ''' Flag for ValorRemuneracao with the same clear-or-fill-with-0 rules.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [ValorRemuneracaoHasValue]() As Boolean
            Get
                Return (GetColumnValue(Of Double?)(Columns.ValorRemuneracao)).HasValue
            End Get
            Set(value As Boolean)
                Dim v As Double? = GetColumnValue(Of Double?)(Columns.ValorRemuneracao)
                If Not value Then
                    SetColumnValue(Columns.ValorRemuneracao, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.ValorRemuneracao, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Column 9 wrapper. The name ValorComisaoBonus, spelled with a single s, must match
        ''' exactly across the property, the Columns structure and the schema's ColumnName.
        ''' </summary>
        <XmlAttribute("ValorComisaoBonus")> _
        Public Property [ValorComisaoBonus]() As Double
            Get
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.ValorComisaoBonus)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorComisaoBonus, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [ValorComisaoBonusHasValue]() As Boolean
            Get
                Return (GetColumnValue(Of Double?)(Columns.ValorComisaoBonus)).HasValue
            End Get
            Set(value As Boolean)
                Dim v As Double? = GetColumnValue(Of Double?)(Columns.ValorComisaoBonus)
                If Not value Then
                    SetColumnValue(Columns.ValorComisaoBonus, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.ValorComisaoBonus, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Column 10 wrapper; null reads as 0.
        ''' </summary>
        <XmlAttribute("ValorSubFerias")> _
        Public Property [ValorSubFerias]() As Double
            Get
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.ValorSubFerias)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorSubFerias, value)
            End Set
        End Property

        ''' <summary>
        ''' Flag for ValorSubFerias. False stores null, True fills a null with 0, and True keeps a
        ''' present value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [ValorSubFeriasHasValue]() As Boolean
            Get
                Return (GetColumnValue(Of Double?)(Columns.ValorSubFerias)).HasValue
            End Get
            Set(value As Boolean)
                Dim v As Double? = GetColumnValue(Of Double?)(Columns.ValorSubFerias)
                If Not value Then
                    SetColumnValue(Columns.ValorSubFerias, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.ValorSubFerias, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Integer view of column 11. A null and a stored 0 both read as 0.
        ''' </summary>
        <XmlAttribute("TipoEvento")> _
        Public Property [TipoEvento]() As Integer
            Get
                Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.TipoEvento)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.TipoEvento, value)
            End Set
        End Property

        ''' <summary>
        ''' Flag for TipoEvento with the same three-way logic as the other Integer flags.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [TipoEventoHasValue]() As Boolean
            Get
                Return (GetColumnValue(Of Integer?)(Columns.TipoEvento)).HasValue
            End Get
            Set(value As Boolean)
                Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.TipoEvento)
                If Not value Then
                    SetColumnValue(Columns.TipoEvento, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.TipoEvento, CInt(0))
                End If
            End Set
        End Property
        ''' <summary>
        ''' Date view of column 12. A null reads as New Date(1900, 1, 1) rather than Date's own
        ''' default value. A genuinely stored value equal to that placeholder looks the same, so
        ''' DataEventoHasValue is the exact null test.
        ''' </summary>
        <XmlAttribute("DataEvento")> _
        Public Property [DataEvento]() As Date
            Get
                ' IIf evaluates both of its branches and returns Object. The column is therefore
                ' fetched twice and the result converted back to Date on return, with the
                ' placeholder chosen when the nullable has no value.
                Return IIf(GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEvento) Is Nothing, New Date(1900, 1, 1), GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEvento))
            End Get
            Set(value As Date)
                SetColumnValue(Columns.DataEvento, value)
            End Set
        End Property

        ''' <summary>
        ''' Flag for DataEvento. False stores null, True over a null stores the same placeholder the
        ''' getter reports, and True over a real date keeps it.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [DataEventoHasValue]() As Boolean
            Get
                Return (GetColumnValue(Of Date?)(Columns.DataEvento)).HasValue
            End Get
            Set(value As Boolean)
                Dim v As Date? = GetColumnValue(Of Date?)(Columns.DataEvento)
                If Not value Then
                    SetColumnValue(Columns.DataEvento, Nothing)
                ElseIf value And Not v.HasValue Then
                    ' Filling with the getter's own placeholder means turning the flag on does not
                    ' change what DataEvento returns; only HasValue flips to True.
                    SetColumnValue(Columns.DataEvento, New Date(1900, 1, 1))
                End If
            End Set
        End Property
        ''' <summary>
        ''' Column 13 pass-through; a null stays Nothing.
        ''' </summary>
        <XmlAttribute("Observacoes")> _
        Public Property [Observacoes]() As String
            Get
                Return GetColumnValue(Of String)(Columns.Observacoes)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Observacoes, value)
            End Set
        End Property
        ''' <summary>
        ''' Boolean view of column 14. Null reads as False, so a False result does not prove a False
        ''' was stored.
        ''' </summary>
        <XmlAttribute("RegistoManual")> _
        Public Property [RegistoManual]() As Boolean
            Get
                Dim c As Boolean? = GetColumnValue(Of Boolean?)(Columns.RegistoManual)
                If Not c.HasValue Then
                    Return False
                Else
                    Return c.Value
                End If
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.RegistoManual, value)
            End Set
        End Property

        ''' <summary>
        ''' Flag for RegistoManual. Turning it on over a null stores False, which matches what the
        ''' getter already reported.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [RegistoManualHasValue]() As Boolean
            Get
                Return (GetColumnValue(Of Boolean?)(Columns.RegistoManual)).HasValue
            End Get
            Set(value As Boolean)
                Dim v As Boolean? = GetColumnValue(Of Boolean?)(Columns.RegistoManual)
                If Not value Then
                    SetColumnValue(Columns.RegistoManual, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.RegistoManual, CBool(False))
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same placeholder rule as DataEvento. The CreatedOn, ModifiedOn and DeletedOn properties
        ''' all read a null as New Date(1900, 1, 1).
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property [CreatedOn]() As Date
            Get
                Return IIf(GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing, New Date(1900, 1, 1), GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn))
            End Get
            Set(value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Flag for CreatedOn with the same clear-or-fill-with-placeholder rules as
        ''' DataEventoHasValue.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [CreatedOnHasValue]() As Boolean
            Get
                Return (GetColumnValue(Of Date?)(Columns.CreatedOn)).HasValue
            End Get
            Set(value As Boolean)
                Dim v As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property
        ''' <summary>
        ''' Name column paired with CreatedOn; a plain string pass-through.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property [CreatedBy]() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property
        ''' <summary>
        ''' Same placeholder read as CreatedOn, for column 17.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property [ModifiedOn]() As Date
            Get
                Return IIf(GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing, New Date(1900, 1, 1), GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn))
            End Get
            Set(value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Flag for ModifiedOn. Turning it on over a null stores the placeholder date, and turning
        ''' it off stores null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [ModifiedOnHasValue]() As Boolean
            Get
                Return (GetColumnValue(Of Date?)(Columns.ModifiedOn)).HasValue
            End Get
            Set(value As Boolean)
                Dim v As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property
        ''' <summary>
        ''' Column 18 pass-through.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property [ModifiedBy]() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property
        ''' <summary>
        ''' Column 19 date, read as the placeholder when null. DeletedOnHasValue separates a null
        ''' from a stored value.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property [DeletedOn]() As Date
            Get
                Return IIf(GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing, New Date(1900, 1, 1), GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn))
            End Get
            Set(value As Date)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [DeletedOnHasValue]() As Boolean
            Get
                Return (GetColumnValue(Of Date?)(Columns.DeletedOn)).HasValue
            End Get
            Set(value As Boolean)
                Dim v As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property
        ''' <summary>
        ''' Column 20 pass-through.
        ''' </summary>
        <XmlAttribute("DeletedBy")> _
        Public Property [DeletedBy]() As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property
        ''' <summary>
        ''' Column 21 pass-through, with no placeholder applied to a null.
        ''' </summary>
        <XmlAttribute("Categoria")> _
        Public Property [Categoria]() As String
            Get
                Return GetColumnValue(Of String)(Columns.Categoria)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Categoria, value)
            End Set
        End Property
        ''' <summary>
        ''' Double view of column 22; null reads as 0.
        ''' </summary>
        <XmlAttribute("TaxaFuncionario")> _
        Public Property [TaxaFuncionario]() As Double
            Get
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.TaxaFuncionario)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(value As Double)
                SetColumnValue(Columns.TaxaFuncionario, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [TaxaFuncionarioHasValue]() As Boolean
            Get
                Return (GetColumnValue(Of Double?)(Columns.TaxaFuncionario)).HasValue
            End Get
            Set(value As Boolean)
                Dim v As Double? = GetColumnValue(Of Double?)(Columns.TaxaFuncionario)
                If Not value Then
                    SetColumnValue(Columns.TaxaFuncionario, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.TaxaFuncionario, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Double view of column 23; null reads as 0.
        ''' </summary>
        <XmlAttribute("TaxaEntidade")> _
        Public Property [TaxaEntidade]() As Double
            Get
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.TaxaEntidade)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(value As Double)
                SetColumnValue(Columns.TaxaEntidade, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [TaxaEntidadeHasValue]() As Boolean
            Get
                Return (GetColumnValue(Of Double?)(Columns.TaxaEntidade)).HasValue
            End Get
            Set(value As Boolean)
                Dim v As Double? = GetColumnValue(Of Double?)(Columns.TaxaEntidade)
                If Not value Then
                    SetColumnValue(Columns.TaxaEntidade, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.TaxaEntidade, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Double view of column 24; null reads as 0.
        ''' </summary>
        <XmlAttribute("ValorDescontoFuncionario")> _
        Public Property [ValorDescontoFuncionario]() As Double
            Get
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.ValorDescontoFuncionario)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorDescontoFuncionario, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [ValorDescontoFuncionarioHasValue]() As Boolean
            Get
                Return (GetColumnValue(Of Double?)(Columns.ValorDescontoFuncionario)).HasValue
            End Get
            Set(value As Boolean)
                Dim v As Double? = GetColumnValue(Of Double?)(Columns.ValorDescontoFuncionario)
                If Not value Then
                    SetColumnValue(Columns.ValorDescontoFuncionario, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.ValorDescontoFuncionario, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Double view of column 25, the last column; null reads as 0.
        ''' </summary>
        <XmlAttribute("ValorDescontoEntidade")> _
        Public Property [ValorDescontoEntidade]() As Double
            Get
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.ValorDescontoEntidade)
                If Not c.HasValue Then
                    Return 0
                Else
                    Return c.Value
                End If
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorDescontoEntidade, value)
            End Set
        End Property

        ''' <summary>
        ''' Flag for ValorDescontoEntidade with the same clear-or-fill-with-0 rules as the other
        ''' Double flags.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [ValorDescontoEntidadeHasValue]() As Boolean
            Get
                Return (GetColumnValue(Of Double?)(Columns.ValorDescontoEntidade)).HasValue
            End Get
            Set(value As Boolean)
                Dim v As Double? = GetColumnValue(Of Double?)(Columns.ValorDescontoEntidade)
                If Not value Then
                    SetColumnValue(Columns.ValorDescontoEntidade, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.ValorDescontoEntidade, 0)
                End If
            End Set
        End Property
#End Region

#Region " De-normalized summary properties "
#End Region

#Region " ForeignKey Properties "
#End Region

#Region " Querying "

#Region " Create "

        ''' <summary>
        ''' Adds a row from one value per column, leaving out the key, which the database generates.
        ''' Every numeric, date and Boolean parameter is a non-nullable type, so a row inserted this
        ''' way never has null in those columns; only the string arguments can be left as Nothing.
        ''' The positional parameters follow schema order, so adding or reordering a column changes
        ''' every caller.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_FicheiroINSS As Integer, ByVal varFk_Vencimento As Integer, ByVal varFk_Pessoal As Integer, ByVal varNomeBeneficiario As String, ByVal varNumeroProcesso As Integer, ByVal varNumeroINSS As String, ByVal varNumeroDias As Double, ByVal varValorRemuneracao As Double, ByVal varValorComisaoBonus As Double, ByVal varValorSubFerias As Double, ByVal varTipoEvento As Integer, ByVal varDataEvento As Date, ByVal varObservacoes As String, ByVal varRegistoManual As Boolean, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String, ByVal varCategoria As String, ByVal varTaxaFuncionario As Double, ByVal varTaxaEntidade As Double, ByVal varValorDescontoFuncionario As Double, ByVal varValorDescontoEntidade As Double)
            ' The parameterless constructor marks the object new, so the Save below inserts.
            Dim item As New FicheiroINSSValore()

            ' Each assignment goes through the typed property setter. The HasValue flags are not
            ' used here because every value is supplied.
            item.Fk_FicheiroINSS = varFk_FicheiroINSS

            item.Fk_Vencimento = varFk_Vencimento

            item.Fk_Pessoal = varFk_Pessoal

            item.NomeBeneficiario = varNomeBeneficiario

            item.NumeroProcesso = varNumeroProcesso

            item.NumeroINSS = varNumeroINSS

            item.NumeroDias = varNumeroDias

            item.ValorRemuneracao = varValorRemuneracao

            item.ValorComisaoBonus = varValorComisaoBonus

            item.ValorSubFerias = varValorSubFerias

            item.TipoEvento = varTipoEvento

            ' A Date parameter always carries a value, so DataEvento becomes non-null even when
            ' the caller passes the placeholder New Date(1900, 1, 1).
            item.DataEvento = varDataEvento

            item.Observacoes = varObservacoes

            item.RegistoManual = varRegistoManual

            ' The Created, Modified and Deleted columns are written from the caller's arguments
            ' like any other column.
            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            item.Categoria = varCategoria

            item.TaxaFuncionario = varTaxaFuncionario

            item.TaxaEntidade = varTaxaEntidade

            item.ValorDescontoFuncionario = varValorDescontoFuncionario

            item.ValorDescontoEntidade = varValorDescontoEntidade

            ' The user name comes from the web request's user when running inside an ASP.NET
            ' request, otherwise from the current thread's principal. This lets the same method
            ' run in web and non-web hosts.
            If Web.HttpContext.Current IsNot Nothing Then
                item.Save(Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region " Update "

        ''' <summary>
        ''' Overwrites an existing row without loading it first. A blank object is filled with the
        ''' key and every column value, then flagged as not new so Save updates instead of
        ''' inserting. All 25 non-key columns are written, so callers must pass current values for
        ''' fields they do not mean to change, including the Created columns.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_FicheiroINSSValor As Integer, ByVal varFk_FicheiroINSS As Integer, ByVal varFk_Vencimento As Integer, ByVal varFk_Pessoal As Integer, ByVal varNomeBeneficiario As String, ByVal varNumeroProcesso As Integer, ByVal varNumeroINSS As String, ByVal varNumeroDias As Double, ByVal varValorRemuneracao As Double, ByVal varValorComisaoBonus As Double, ByVal varValorSubFerias As Double, ByVal varTipoEvento As Integer, ByVal varDataEvento As Date, ByVal varObservacoes As String, ByVal varRegistoManual As Boolean, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String, ByVal varCategoria As String, ByVal varTaxaFuncionario As Double, ByVal varTaxaEntidade As Double, ByVal varValorDescontoFuncionario As Double, ByVal varValorDescontoEntidade As Double)
            Dim item As New FicheiroINSSValore()

            ' The key chooses which row the update applies to.
            item.Pk_FicheiroINSSValor = varPk_FicheiroINSSValor

            item.Fk_FicheiroINSS = varFk_FicheiroINSS

            item.Fk_Vencimento = varFk_Vencimento

            item.Fk_Pessoal = varFk_Pessoal

            item.NomeBeneficiario = varNomeBeneficiario

            item.NumeroProcesso = varNumeroProcesso

            item.NumeroINSS = varNumeroINSS

            item.NumeroDias = varNumeroDias

            item.ValorRemuneracao = varValorRemuneracao

            item.ValorComisaoBonus = varValorComisaoBonus

            item.ValorSubFerias = varValorSubFerias

            item.TipoEvento = varTipoEvento

            item.DataEvento = varDataEvento

            item.Observacoes = varObservacoes

            item.RegistoManual = varRegistoManual

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            item.Categoria = varCategoria

            item.TaxaFuncionario = varTaxaFuncionario

            item.TaxaEntidade = varTaxaEntidade

            item.ValorDescontoFuncionario = varValorDescontoFuncionario

            item.ValorDescontoEntidade = varValorDescontoEntidade

            ' Overrides the new flag set by the parameterless constructor. Without it, Save would
            ' insert another row, with a database-generated key, instead of updating the row named
            ' by varPk_FicheiroINSSValor.
            item.IsNew = False

            ' Same user-name source as Insert: the web request user when present, otherwise the
            ' thread principal.
            If Web.HttpContext.Current IsNot Nothing Then
                item.Save(Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#End Region

#Region " Columns "

        ''' <summary>
        ''' These shared accessors return column definitions by position, so each index must match
        ''' the order of the Add calls in GetTableSchema. Reading Schema builds the definition first
        ''' if needed.
        ''' </summary>
        Public Shared ReadOnly Property Pk_FicheiroINSSValorColumn() As TableSchema.TableColumn
            Get
                ' Index 0 is the first column added, PK_FicheiroINSSValor.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_FicheiroINSSColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property NomeBeneficiarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroProcessoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroINSSColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroDiasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ValorRemuneracaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ValorComisaoBonusColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property ValorSubFeriasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        ''' <summary>
        ''' Index 11 is TipoEvento. The indexes run from 0 to 25 with no gaps, one per column added.
        ''' </summary>
        Public Shared ReadOnly Property TipoEventoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property DataEventoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property

        Public Shared ReadOnly Property CategoriaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property

        Public Shared ReadOnly Property TaxaFuncionarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(22)
            End Get
        End Property

        Public Shared ReadOnly Property TaxaEntidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(23)
            End Get
        End Property

        Public Shared ReadOnly Property ValorDescontoFuncionarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(24)
            End Get
        End Property

        ''' <summary>
        ''' Index 25 is the last of the 26 columns.
        ''' </summary>
        Public Shared ReadOnly Property ValorDescontoEntidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(25)
            End Get
        End Property

#End Region

#Region " Columns Struct "
        ''' <summary>
        ''' Holds the database column names as shared strings, and every property above reads and
        ''' writes through them. Each must equal the ColumnName set in GetTableSchema, including the
        ''' upper-case PK_ and FK_ prefixes that differ from the member names.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, and shared
            ''' fields do not count, so this field is what lets the structure compile.
            ''' </summary>
            Dim x As Integer

            ''' <summary>
            ''' The member is spelled Pk_FicheiroINSSValor, but its value uses the schema's
            ''' spelling, PK_FicheiroINSSValor.
            ''' </summary>
            Public Shared Pk_FicheiroINSSValor As String = "PK_FicheiroINSSValor"

            ''' <summary>
            ''' Holds the upper-case FK_ spelling used by the schema, as do the next two names.
            ''' </summary>
            Public Shared Fk_FicheiroINSS As String = "FK_FicheiroINSS"

            Public Shared Fk_Vencimento As String = "FK_Vencimento"

            Public Shared Fk_Pessoal As String = "FK_Pessoal"

            Public Shared NomeBeneficiario As String = "NomeBeneficiario"

            Public Shared NumeroProcesso As String = "NumeroProcesso"

            Public Shared NumeroINSS As String = "NumeroINSS"

            Public Shared NumeroDias As String = "NumeroDias"

            Public Shared ValorRemuneracao As String = "ValorRemuneracao"

            Public Shared ValorComisaoBonus As String = "ValorComisaoBonus"

            Public Shared ValorSubFerias As String = "ValorSubFerias"

            Public Shared TipoEvento As String = "TipoEvento"

            Public Shared DataEvento As String = "DataEvento"

            Public Shared Observacoes As String = "Observacoes"

            Public Shared RegistoManual As String = "RegistoManual"

            Public Shared CreatedOn As String = "CreatedOn"

            Public Shared CreatedBy As String = "CreatedBy"

            Public Shared ModifiedOn As String = "ModifiedOn"

            Public Shared ModifiedBy As String = "ModifiedBy"

            Public Shared DeletedOn As String = "DeletedOn"

            Public Shared DeletedBy As String = "DeletedBy"

            Public Shared Categoria As String = "Categoria"

            Public Shared TaxaFuncionario As String = "TaxaFuncionario"

            Public Shared TaxaEntidade As String = "TaxaEntidade"

            Public Shared ValorDescontoFuncionario As String = "ValorDescontoFuncionario"

            ''' <summary>
            ''' Last name in the list, matching schema column 25.
            ''' </summary>
            Public Shared ValorDescontoEntidade As String = "ValorDescontoEntidade"

        End Structure

#End Region

    End Class

End Namespace

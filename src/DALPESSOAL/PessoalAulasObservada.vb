' Maps the dbo.PessoalAulasObservadas table onto a SubSonic active record, PessoalAulasObservada,
' and a typed list of those records, PessoalAulasObservadaCollection. The schema is built once and
' registered with the data provider. After that, every property read, typed column and query
' starts from the shared Schema. Nullable value columns have a plain getter that returns a
' fallback for NULL, plus a paired HasValue property that tells NULL apart from a real value.
' Shared Insert and Update take one argument per column and save under the current user's name.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Strongly-typed collection for the PessoalAulasObservada class
    ''' </summary>
    <System.Serializable()> _
    Public Class PessoalAulasObservadaCollection
        Inherits ActiveList(Of PessoalAulasObservada, PessoalAulasObservadaCollection)
        ''' <summary>
        ''' Removes in place every item that fails any of the list's inherited wheres conditions,
        ''' then returns the same list so calls can be chained. Only the Equals comparison can
        ''' remove an item; a condition with any other comparison type never removes anything. For
        ''' example, with one where on "fk_pessoal" equal to a boxed Integer 7, an item whose
        ''' Fk_Pessoal is 7 stays and one holding 3 is removed.
        ''' </summary>
        Public Function Filter() As PessoalAulasObservadaCollection
            ' Walks from the last index down to 0, so removing the current item never shifts an
            ' item that has not been visited yet into the slot just checked.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As PessoalAulasObservada = Me(i)
                ' Conditions are combined as AND: the first condition that fails decides removal,
                ' and later conditions are not evaluated for that item.
                For Each w As Where In wheres
                    Dim bRemove As Boolean = False
                    ' The condition's ColumnName is matched against a public instance property
                    ' name, ignoring case, so "fk_pessoal" finds Fk_Pessoal. Each condition's
                    ' ColumnName must name such a property, because the result is used below
                    ' without a Nothing check.
                    Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        ' Reads through the public property, not the raw column, so a NULL integer
                        ' column is compared as 0 and a NULL date as 1900-01-01. A where asking
                        ' for 0 therefore also keeps rows whose column is NULL.
                        Dim val As Object = pi.GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case Comparison.Equals
                                ' Object.Equals on boxed values also compares the runtime type, so
                                ' a stored Integer 5 does not equal a Long 5 or a String "5". The
                                ' where's ParameterValue must have the property's exact type.
                                If Not Object.Equals(val, w.ParameterValue) Then
                                    bRemove = True
                                End If
                        End Select
                    End If
                    If bRemove Then
                        Me.Remove(item)
                        ' The item is already removed, so the remaining conditions are skipped;
                        ' testing them would read a record no longer in the list.
                        Exit For
                    End If
                Next
            Next
            ' Returns Me, not a copy, so the caller's list has already lost the removed items.
            Return Me
        End Function


    End Class
    ''' <summary>
    ''' Active Record object which wraps the dbo.PessoalAulasObservadas table
    ''' </summary>
    <System.Serializable()> _
    Public Class PessoalAulasObservada
        Inherits ActiveRecord(Of PessoalAulasObservada)

        #Region ".ctors and Default Settings"


        ''' <summary>
        ''' Builds an empty record for inserting. The schema must exist before SetDefaults can
        ''' assign column defaults, and MarkNew makes a later Save insert a row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is True, ForceDefaults is used instead of SetDefaults. When it
        ''' is False, no defaults are applied at all, so the columns start unset. In both cases the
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
        ''' Only wraps SetDefaults, so all the constructors that apply defaults share one call site.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Applies defaults first and then loads the row whose primary key equals keyID. Values
        ''' read from the row overwrite the defaults. The record is not marked new here, unlike the
        ''' parameterless constructor.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by an arbitrary column instead of the key. columnName should be one of the Columns
        ''' names, such as Columns.Fk_Pessoal.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

        #Region "Schema and Query Accessor"

        ''' <summary>
        ''' Every constructor calls this before touching columns, because GetColumnValue,
        ''' SetDefaults and the load methods all depend on the table schema being registered.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Lazy accessor used by CreateQuery and all the typed column properties, so a shared
        ''' member can be used before any instance has been constructed.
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
        ''' Builds the column list once per type, guarded by IsSchemaInitialized. The order of the
        ''' Columns.Add calls fixes the indexes 0 to 13 that the typed column properties use.
        ''' Inserting, removing or reordering a column here means those indexes must change too.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tblSchema As New TableSchema.Table("PessoalAulasObservadas", TableType.Table, DataService.GetInstance("SubSonicProviderFenneZa"))
                tblSchema.Columns = New TableSchema.TableColumnCollection()
                tblSchema.SchemaName = "dbo"
                'columns

                Dim colvarPk_PessoalAulasObservada As New TableSchema.TableColumn(tblSchema)
                ' The database column name is "PK_PessoalAulasObservada" with an upper-case K,
                ' while the property is spelled Pk_. Columns.Pk_PessoalAulasObservada holds the
                ' database spelling, and that is what GetColumnValue and SetColumnValue receive.
                colvarPk_PessoalAulasObservada.ColumnName = "PK_PessoalAulasObservada"
                colvarPk_PessoalAulasObservada.DataType = DbType.Int32
                colvarPk_PessoalAulasObservada.MaxLength = 0
                ' AutoIncrement and IsPrimaryKey together mean the database assigns the key on
                ' insert. Insert never sets it, and Update needs it to identify the row.
                colvarPk_PessoalAulasObservada.AutoIncrement = True
                colvarPk_PessoalAulasObservada.IsNullable = False
                colvarPk_PessoalAulasObservada.IsPrimaryKey = True
                colvarPk_PessoalAulasObservada.IsForeignKey = False
                colvarPk_PessoalAulasObservada.IsReadOnly = False
                tblSchema.Columns.Add(colvarPk_PessoalAulasObservada)

                ' Fk_Pessoal is declared with IsForeignKey False, so nothing here links it to
                ' another table. It is nullable, which is why the property has a HasValue
                ' companion.
                Dim colvarFk_Pessoal As New TableSchema.TableColumn(tblSchema)
                colvarFk_Pessoal.ColumnName = "Fk_Pessoal"
                colvarFk_Pessoal.DataType = DbType.Int32
                colvarFk_Pessoal.MaxLength = 0
                colvarFk_Pessoal.AutoIncrement = False
                ' Every column except the key is nullable. That is why each non-string value
                ' column gets a fallback getter and a HasValue property further down.
                colvarFk_Pessoal.IsNullable = True
                colvarFk_Pessoal.IsPrimaryKey = False
                colvarFk_Pessoal.IsForeignKey = False
                colvarFk_Pessoal.IsReadOnly = False
                tblSchema.Columns.Add(colvarFk_Pessoal)

                Dim colvarDataObservacao As New TableSchema.TableColumn(tblSchema)
                colvarDataObservacao.ColumnName = "DataObservacao"
                colvarDataObservacao.DataType = DbType.DateTime
                colvarDataObservacao.MaxLength = 0
                colvarDataObservacao.AutoIncrement = False
                colvarDataObservacao.IsNullable = True
                colvarDataObservacao.IsPrimaryKey = False
                colvarDataObservacao.IsForeignKey = False
                colvarDataObservacao.IsReadOnly = False
                tblSchema.Columns.Add(colvarDataObservacao)

                Dim colvarEscalaoObservacao As New TableSchema.TableColumn(tblSchema)
                colvarEscalaoObservacao.ColumnName = "EscalaoObservacao"
                colvarEscalaoObservacao.DataType = DbType.Int32
                colvarEscalaoObservacao.MaxLength = 0
                colvarEscalaoObservacao.AutoIncrement = False
                colvarEscalaoObservacao.IsNullable = True
                colvarEscalaoObservacao.IsPrimaryKey = False
                colvarEscalaoObservacao.IsForeignKey = False
                colvarEscalaoObservacao.IsReadOnly = False
                tblSchema.Columns.Add(colvarEscalaoObservacao)

                Dim colvarDispensadoObservacao As New TableSchema.TableColumn(tblSchema)
                colvarDispensadoObservacao.ColumnName = "DispensadoObservacao"
                ' A nullable Boolean column: its getter reports NULL as False, so only
                ' DispensadoObservacaoHasValue tells NULL apart from a stored False.
                colvarDispensadoObservacao.DataType = DbType.Boolean
                colvarDispensadoObservacao.MaxLength = 0
                colvarDispensadoObservacao.AutoIncrement = False
                colvarDispensadoObservacao.IsNullable = True
                colvarDispensadoObservacao.IsPrimaryKey = False
                colvarDispensadoObservacao.IsForeignKey = False
                colvarDispensadoObservacao.IsReadOnly = False
                tblSchema.Columns.Add(colvarDispensadoObservacao)

                Dim colvarMobilizaEscalaoObservacao As New TableSchema.TableColumn(tblSchema)
                colvarMobilizaEscalaoObservacao.ColumnName = "MobilizaEscalaoObservacao"
                colvarMobilizaEscalaoObservacao.DataType = DbType.Int32
                colvarMobilizaEscalaoObservacao.MaxLength = 0
                colvarMobilizaEscalaoObservacao.AutoIncrement = False
                colvarMobilizaEscalaoObservacao.IsNullable = True
                colvarMobilizaEscalaoObservacao.IsPrimaryKey = False
                colvarMobilizaEscalaoObservacao.IsForeignKey = False
                colvarMobilizaEscalaoObservacao.IsReadOnly = False
                tblSchema.Columns.Add(colvarMobilizaEscalaoObservacao)

                Dim colvarOutrasObservacoes As New TableSchema.TableColumn(tblSchema)
                colvarOutrasObservacoes.ColumnName = "OutrasObservacoes"
                ' AnsiString with MaxLength 8000 gives a non-Unicode text column. The string
                ' properties return the stored value as is, with no fallback.
                colvarOutrasObservacoes.DataType = DbType.AnsiString
                colvarOutrasObservacoes.MaxLength = 8000
                colvarOutrasObservacoes.AutoIncrement = False
                colvarOutrasObservacoes.IsNullable = True
                colvarOutrasObservacoes.IsPrimaryKey = False
                colvarOutrasObservacoes.IsForeignKey = False
                colvarOutrasObservacoes.IsReadOnly = False
                tblSchema.Columns.Add(colvarOutrasObservacoes)

                Dim colvarCreatedOn As New TableSchema.TableColumn(tblSchema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                tblSchema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(tblSchema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                ' The three audit user-name columns, CreatedBy, ModifiedBy and DeletedBy, are
                ' AnsiString with MaxLength 250.
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(tblSchema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                tblSchema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(tblSchema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As New TableSchema.TableColumn(tblSchema)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                tblSchema.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As New TableSchema.TableColumn(tblSchema)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarDeletedBy)

                ' DataDaDispensa is added last, so it becomes index 13, which DataDaDispensaColumn
                ' relies on.
                Dim colvarDataDaDispensa As New TableSchema.TableColumn(tblSchema)
                colvarDataDaDispensa.ColumnName = "DataDaDispensa"
                colvarDataDaDispensa.DataType = DbType.DateTime
                colvarDataDaDispensa.MaxLength = 0
                colvarDataDaDispensa.AutoIncrement = False
                colvarDataDaDispensa.IsNullable = True
                colvarDataDaDispensa.IsPrimaryKey = False
                colvarDataDaDispensa.IsForeignKey = False
                colvarDataDaDispensa.IsReadOnly = False
                tblSchema.Columns.Add(colvarDataDaDispensa)

                ' Stored in BaseSchema before it is registered, so the Schema property sees it
                ' from here on. The AddSchema call that follows makes the table name resolvable
                ' for queries built later through this provider.
                BaseSchema = tblSchema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderFenneZa").AddSchema("PessoalAulasObservadas", tblSchema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a Query over this table. It goes through the Schema property, so it works even
        ''' before any instance has been created.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

        #End Region


        #Region "Props"


        ''' <summary>
        ''' XmlAttribute makes each column serialize as an attribute with the column's name, when
        ''' the record is XML-serialized.
        ''' </summary>
        <XmlAttribute("Pk_PessoalAulasObservada")> _
        Public Property Pk_PessoalAulasObservada() As Integer
            Get
                ' The key is read as a plain Integer with no NULL handling, because the key column
                ' is not nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_PessoalAulasObservada)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_PessoalAulasObservada, value)
            End Set
        End Property

        ''' <summary>
        ''' Non-nullable wrapper over a nullable column: reads yield 0 for NULL, and any assignment
        ''' stores the given value, so the setter can never write NULL. Use Fk_PessoalHasValue =
        ''' False to store NULL.
        ''' </summary>
        <XmlAttribute("Fk_Pessoal")> _
        Public Property Fk_Pessoal() As Integer
            Get
                Dim varFk_Pessoal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
                ' The column is read as Integer? so that NULL can be detected. Returning the
                ' Integer? from an Integer property unwraps it, which is safe here because
                ' HasValue was just checked.
                If Not varFk_Pessoal.HasValue Then Return 0 Else Return varFk_Pessoal
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Pessoal, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the HasValue flags out of the XML. A NULL column therefore serializes as
        ''' the getter's fallback, and reading that XML back sets the fallback as a real value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_PessoalHasValue() As Boolean
            Get
                ' True exactly when the stored column value is not NULL, whatever the value is. A
                ' stored 0 gives True, NULL gives False.
                Return If((GetColumnValue(Of Integer?)(Columns.Fk_Pessoal) Is Nothing), False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim itm As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal) 
                ' False writes NULL. True stores 0 only if the column is currently NULL, and
                ' leaves an existing value unchanged. For example, with 12 stored, setting True
                ' keeps 12; with NULL stored, setting True stores 0, which then reads back the
                ' same as the NULL fallback.
                If Not value Then SetColumnValue(Columns.Fk_Pessoal, Nothing) Else If value And (Not (itm.HasValue)) Then SetColumnValue(Columns.Fk_Pessoal, 0)        
            End Set
        End Property


        ''' <summary>
        ''' Same NULL pattern as Fk_Pessoal, but the fallback is 1 January 1900.
        ''' </summary>
        <XmlAttribute("DataObservacao")> _
        Public Property DataObservacao() As DateTime
            Get
                Dim varDataObservacao As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataObservacao)
                ' Code must test DataObservacaoHasValue to know whether a returned 1900-01-01 was
                ' really stored or stands for NULL.
                If Not varDataObservacao.HasValue Then Return New DateTime(1900, 01, 01) Else Return varDataObservacao
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataObservacao, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DataObservacaoHasValue() As Boolean
            Get
                Return If((GetColumnValue(Of DateTime?)(Columns.DataObservacao) Is Nothing), False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim itm As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataObservacao) 
                ' Setting True on a NULL column stores 1900-01-01, the same value the getter
                ' returns for NULL. Only HasValue then differs.
                If Not value Then SetColumnValue(Columns.DataObservacao, Nothing) Else If value And (Not (itm.HasValue)) Then SetColumnValue(Columns.DataObservacao, New DateTime(1900, 01, 01))        
            End Set
        End Property


        ''' <summary>
        ''' Same pattern as Fk_Pessoal: NULL reads as 0 and the setter always writes a value.
        ''' </summary>
        <XmlAttribute("EscalaoObservacao")> _
        Public Property EscalaoObservacao() As Integer
            Get
                Dim varEscalaoObservacao As Integer? = GetColumnValue(Of Integer?)(Columns.EscalaoObservacao)
                If Not varEscalaoObservacao.HasValue Then Return 0 Else Return varEscalaoObservacao
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.EscalaoObservacao, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property EscalaoObservacaoHasValue() As Boolean
            Get
                Return If((GetColumnValue(Of Integer?)(Columns.EscalaoObservacao) Is Nothing), False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim itm As Integer? = GetColumnValue(Of Integer?)(Columns.EscalaoObservacao) 
                If Not value Then SetColumnValue(Columns.EscalaoObservacao, Nothing) Else If value And (Not (itm.HasValue)) Then SetColumnValue(Columns.EscalaoObservacao, 0)        
            End Set
        End Property


        <XmlAttribute("DispensadoObservacao")> _
        Public Property DispensadoObservacao() As Boolean
            Get
                Dim varDispensadoObservacao As Boolean? = GetColumnValue(Of Boolean?)(Columns.DispensadoObservacao)
                ' NULL reads as False, so a check of DispensadoObservacao alone treats NULL and a
                ' stored False the same way.
                If Not varDispensadoObservacao.HasValue Then Return False Else Return varDispensadoObservacao
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.DispensadoObservacao, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DispensadoObservacaoHasValue() As Boolean
            Get
                Return If((GetColumnValue(Of Boolean?)(Columns.DispensadoObservacao) Is Nothing), False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim itm As Boolean? = GetColumnValue(Of Boolean?)(Columns.DispensadoObservacao) 
                ' Setting True on a NULL column stores False. After that the flag reads True,
                ' while the getter still returns False.
                If Not value Then SetColumnValue(Columns.DispensadoObservacao, Nothing) Else If value And (Not (itm.HasValue)) Then SetColumnValue(Columns.DispensadoObservacao, False)        
            End Set
        End Property


        ''' <summary>
        ''' Integer column with the same 0 fallback and HasValue pairing as EscalaoObservacao.
        ''' </summary>
        <XmlAttribute("MobilizaEscalaoObservacao")> _
        Public Property MobilizaEscalaoObservacao() As Integer
            Get
                Dim varMobilizaEscalaoObservacao As Integer? = GetColumnValue(Of Integer?)(Columns.MobilizaEscalaoObservacao)
                If Not varMobilizaEscalaoObservacao.HasValue Then Return 0 Else Return varMobilizaEscalaoObservacao
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.MobilizaEscalaoObservacao, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property MobilizaEscalaoObservacaoHasValue() As Boolean
            Get
                Return If((GetColumnValue(Of Integer?)(Columns.MobilizaEscalaoObservacao) Is Nothing), False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim itm As Integer? = GetColumnValue(Of Integer?)(Columns.MobilizaEscalaoObservacao) 
                If Not value Then SetColumnValue(Columns.MobilizaEscalaoObservacao, Nothing) Else If value And (Not (itm.HasValue)) Then SetColumnValue(Columns.MobilizaEscalaoObservacao, 0)        
            End Set
        End Property


        ''' <summary>
        ''' String columns have no fallback and no HasValue property. Whatever GetColumnValue(Of
        ''' String) yields for NULL is passed through unchanged.
        ''' </summary>
        <XmlAttribute("OutrasObservacoes")> _
        Public Property OutrasObservacoes() As String
            Get
                Return GetColumnValue(Of String)(Columns.OutrasObservacoes)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.OutrasObservacoes, value)
            End Set
        End Property

        ''' <summary>
        ''' CreatedOn, ModifiedOn and DeletedOn all share the 1900-01-01 fallback and HasValue
        ''' pattern of DataObservacao.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim varCreatedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not varCreatedOn.HasValue Then Return New DateTime(1900, 01, 01) Else Return varCreatedOn
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return If((GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing), False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim itm As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn) 
                If Not value Then SetColumnValue(Columns.CreatedOn, Nothing) Else If value And (Not (itm.HasValue)) Then SetColumnValue(Columns.CreatedOn, New DateTime(1900, 01, 01))        
            End Set
        End Property


        ''' <summary>
        ''' Audit user name, passed straight through. Insert and Update overwrite it with their
        ''' argument.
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

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim varModifiedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not varModifiedOn.HasValue Then Return New DateTime(1900, 01, 01) Else Return varModifiedOn
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return If((GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing), False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim itm As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn) 
                If Not value Then SetColumnValue(Columns.ModifiedOn, Nothing) Else If value And (Not (itm.HasValue)) Then SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 01, 01))        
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

        ''' <summary>
        ''' DeletedOn and DeletedBy are ordinary columns here. No code shown reads them to hide rows
        ''' or to change what Delete does.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim varDeletedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                If Not varDeletedOn.HasValue Then Return New DateTime(1900, 01, 01) Else Return varDeletedOn
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                Return If((GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing), False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim itm As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn) 
                If Not value Then SetColumnValue(Columns.DeletedOn, Nothing) Else If value And (Not (itm.HasValue)) Then SetColumnValue(Columns.DeletedOn, New DateTime(1900, 01, 01))        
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

        ''' <summary>
        ''' Last column, with the same 1900-01-01 fallback and HasValue pattern as the other date
        ''' columns.
        ''' </summary>
        <XmlAttribute("DataDaDispensa")> _
        Public Property DataDaDispensa() As DateTime
            Get
                Dim varDataDaDispensa As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataDaDispensa)
                If Not varDataDaDispensa.HasValue Then Return New DateTime(1900, 01, 01) Else Return varDataDaDispensa
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataDaDispensa, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DataDaDispensaHasValue() As Boolean
            Get
                Return If((GetColumnValue(Of DateTime?)(Columns.DataDaDispensa) Is Nothing), False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim itm As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataDaDispensa) 
                If Not value Then SetColumnValue(Columns.DataDaDispensa, Nothing) Else If value And (Not (itm.HasValue)) Then SetColumnValue(Columns.DataDaDispensa, New DateTime(1900, 01, 01))        
            End Set
        End Property

        #End Region

        #Region "Inserts and Updates"

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Overloads Shared Sub Insert(varFk_Pessoal As Integer,varDataObservacao As DateTime,varEscalaoObservacao As Integer,varDispensadoObservacao As Boolean,varMobilizaEscalaoObservacao As Integer,varOutrasObservacoes As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String,varDataDaDispensa As DateTime)
            ' The parameterless constructor applies defaults and marks the record new, so Save
            ' inserts and the database generates the key. Every nullable value column is then
            ' assigned a value below, so this method cannot insert NULL for them; set the HasValue
            ' properties on an instance instead.
            Dim item As New PessoalAulasObservada()
            item.Fk_Pessoal = varFk_Pessoal
            item.DataObservacao = varDataObservacao
            item.EscalaoObservacao = varEscalaoObservacao
            item.DispensadoObservacao = varDispensadoObservacao
            item.MobilizaEscalaoObservacao = varMobilizaEscalaoObservacao
            item.OutrasObservacoes = varOutrasObservacoes
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy
            item.DataDaDispensa = varDataDaDispensa
    
            ' The name passed to Save comes from the web request's user when running inside
            ' ASP.NET, and from the thread's principal otherwise, such as in a service or a test.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Overloads Shared Sub Update(varPk_PessoalAulasObservada As Integer,varFk_Pessoal As Integer,varDataObservacao As DateTime,varEscalaoObservacao As Integer,varDispensadoObservacao As Boolean,varMobilizaEscalaoObservacao As Integer,varOutrasObservacoes As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String,varDataDaDispensa As DateTime)
            ' Builds a fresh instance instead of loading the row, so every column is overwritten
            ' with the arguments given. For example, passing 1900-01-01 for DeletedOn writes that
            ' date rather than keeping or clearing what was stored.
            Dim item As New PessoalAulasObservada()
            ' The key must be set so that Save can target the existing row.
            item.Pk_PessoalAulasObservada = varPk_PessoalAulasObservada
            item.Fk_Pessoal = varFk_Pessoal
            item.DataObservacao = varDataObservacao
            item.EscalaoObservacao = varEscalaoObservacao
            item.DispensadoObservacao = varDispensadoObservacao
            item.MobilizaEscalaoObservacao = varMobilizaEscalaoObservacao
            item.OutrasObservacoes = varOutrasObservacoes
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy
            item.DataDaDispensa = varDataDaDispensa
       
            ' IsNew is cleared after the assignments, because the constructor marked the record
            ' new. Without this, Save would insert a second row instead of updating the one with
            ' varPk_PessoalAulasObservada.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        #End Region

        #Region "Typed Columns"


        ''' <summary>
        ''' Each typed column reads Schema.Columns by position, so index 0 is valid only while the
        ''' key is the first column added in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_PessoalAulasObservadaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property


        ''' <summary>
        ''' Index 1 follows the add order: key, Fk_Pessoal, DataObservacao, and so on up to
        ''' DataDaDispensa at 13.
        ''' </summary>
        Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property


        Public Shared ReadOnly Property DataObservacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property


        Public Shared ReadOnly Property EscalaoObservacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property


        Public Shared ReadOnly Property DispensadoObservacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property


        Public Shared ReadOnly Property MobilizaEscalaoObservacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property


        Public Shared ReadOnly Property OutrasObservacoesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property


        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property


        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property


        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property


        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property


        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property


        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        ''' <summary>
        ''' Index 13 is the last column added. A column appended later in GetTableSchema would take
        ''' index 14.
        ''' </summary>
        Public Shared ReadOnly Property DataDaDispensaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property


        #End Region

        #Region "Columns Struct"
        ''' <summary>
        ''' Shared string fields holding the database column names, used as keys for GetColumnValue
        ''' and SetColumnValue and available to callers building queries by name.
        ''' </summary>
        Public Structure Columns
    
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member. This field
            ''' satisfies that rule, since all the other members are Shared.
            ''' </summary>
            Dim x as Integer
    
            ''' <summary>
            ''' The value is "PK_" with an upper-case K, to match the database column rather than
            ''' the property spelling.
            ''' </summary>
            Public Shared Pk_PessoalAulasObservada As String = "PK_PessoalAulasObservada"
            Public Shared Fk_Pessoal As String = "Fk_Pessoal"
            Public Shared DataObservacao As String = "DataObservacao"
            Public Shared EscalaoObservacao As String = "EscalaoObservacao"
            Public Shared DispensadoObservacao As String = "DispensadoObservacao"
            Public Shared MobilizaEscalaoObservacao As String = "MobilizaEscalaoObservacao"
            Public Shared OutrasObservacoes As String = "OutrasObservacoes"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
            Public Shared DataDaDispensa As String = "DataDaDispensa"
    

        End Structure

        #End Region

    End Class

End Namespace

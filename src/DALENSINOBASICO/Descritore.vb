' Maps one row of the dbo.CA_Descritores table to an object through SubSonic's ActiveRecord base.
' A shared, lazily built schema describes the seven columns and is registered with the
' SubSonicProviderEnsinoBasico provider. Every constructor builds that schema first, and the typed
' properties, the index-based column accessors and CreateQuery all read through it. Values are
' held in the base record by column name, and the nullable dates appear as DateTime plus a
' HasValue flag. Shared Insert and Update fill a fresh instance and save it under the current web
' or thread user name.
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO

    <Serializable()> _
    Public Class Descritore
        Inherits SubSonic.ActiveRecord(Of Descritore)


#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record; the schema is built before SetDefaults runs, and MarkNew
        ''' flags the instance so a later Save inserts it.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Alternative new-record constructor that skips SetDefaults entirely; ForceDefaults runs
        ''' only when useDatabaseDefaults is True, so passing False applies neither defaults
        ''' routine.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Defaults are applied before LoadByKey, so values from the row with primary key keyID are
        ''' set over them.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName is a table column name such as one of the strings in Columns; the first step
        ''' still builds the schema so the name can be resolved.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region


#Region "Schema and Query Accessor"

        Public Shared ReadOnly Property Schema As SubSonic.TableSchema.Table
            Get
                ' Lets shared accessors such as the column properties and CreateQuery work before
                ' any instance has been constructed.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()
            ' IsSchemaInitialized guards the body, so the table definition and its provider
            ' registration are produced only when the base reports no schema yet.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As New TableSchema.Table("CA_Descritores", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns

                Dim colvarPk_Descritor As New TableSchema.TableColumn(schemaTable)
                ' Columns are added in a fixed order that the index-based accessors in the Columns
                ' Struct region depend on: Pk_Descritor is 0, then Fk_Conteudo 1, Descricao 2,
                ' CreatedOn 3, CreatedBy 4, ModifiedOn 5, ModifiedBy 6.
                colvarPk_Descritor.ColumnName = "Pk_Descritor"
                colvarPk_Descritor.DataType = DbType.Int32
                colvarPk_Descritor.MaxLength = 0
                ' The key is generated by the database, which is why Insert never assigns
                ' Pk_Descritor and Update receives it as an argument.
                colvarPk_Descritor.AutoIncrement = True
                colvarPk_Descritor.IsNullable = False
                colvarPk_Descritor.IsPrimaryKey = True
                colvarPk_Descritor.IsForeignKey = False
                colvarPk_Descritor.IsReadOnly = False
                schemaTable.Columns.Add(colvarPk_Descritor)

                Dim colvarFk_Conteudo As New TableSchema.TableColumn(schemaTable)
                colvarFk_Conteudo.ColumnName = "Fk_Conteudo"
                colvarFk_Conteudo.DataType = DbType.Int32
                colvarFk_Conteudo.MaxLength = 0
                colvarFk_Conteudo.AutoIncrement = False
                colvarFk_Conteudo.IsNullable = False
                colvarFk_Conteudo.IsPrimaryKey = False
                ' Fk_Conteudo is declared as a required Int32 with IsForeignKey False, so this
                ' schema records no relation to another table.
                colvarFk_Conteudo.IsForeignKey = False
                colvarFk_Conteudo.IsReadOnly = False
                schemaTable.Columns.Add(colvarFk_Conteudo)

                Dim colvarDescricao As New TableSchema.TableColumn(schemaTable)
                colvarDescricao.ColumnName = "Descricao"
                colvarDescricao.DataType = DbType.AnsiString
                ' Descricao is a nullable AnsiString of up to 500 characters, while CreatedBy and
                ' ModifiedBy below allow 50.
                colvarDescricao.MaxLength = 500
                colvarDescricao.AutoIncrement = False
                colvarDescricao.IsNullable = True
                colvarDescricao.IsPrimaryKey = False
                colvarDescricao.IsForeignKey = False
                colvarDescricao.IsReadOnly = False
                schemaTable.Columns.Add(colvarDescricao)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                ' The four audit columns are nullable, which is what CreatedOnHasValue and
                ' ModifiedOnHasValue expose.
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedBy)

                ' BaseSchema has to be set before the provider registration so that the Schema
                ' property and the index accessors return this table.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_Descritores", schemaTable)
            End If
        End Sub

#End Region


#Region "Query Accessor"
        Public Shared Function CreateQuery() As Query
            ' Reading Schema builds the table definition when needed, so a query can be created
            ' without constructing a record.
            Return New Query(Schema)
        End Function
#End Region


#Region "Primary Key and Public Properties"
        ' Primary Key
        <System.Xml.Serialization.XmlAttribute("Pk_Descritor")> _
        Public Property Pk_Descritor As Integer
            Get
                ' Values are stored and read in the base record by the strings in Columns, so each
                ' string must equal the ColumnName set in GetTableSchema.
                Return MyBase.GetColumnValue(Of Integer)(Columns.Pk_Descritor)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_Descritor, value)
            End Set
        End Property


        <System.Xml.Serialization.XmlAttribute("Fk_Conteudo")> _
        Public Property Fk_Conteudo As Integer
            Get
                Return MyBase.GetColumnValue(Of Integer)(Columns.Fk_Conteudo)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Conteudo, value)
            End Set
        End Property


        <System.Xml.Serialization.XmlAttribute("Descricao")> _
        Public Property Descricao As String
            Get
                Return MyBase.GetColumnValue(Of String)(Columns.Descricao)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Descricao, value)
            End Set
        End Property


        <System.Xml.Serialization.XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As System.DateTime
            Get
                Dim resultValue As System.DateTime
                ' A null CreatedOn reads back as 1 January 1900, so a stored 1900-01-01 and a
                ' missing date look the same here; CreatedOnHasValue tells them apart.
                Dim temp As System.DateTime? = MyBase.GetColumnValue(Of System.DateTime?)(Columns.CreatedOn)
                If temp.HasValue = False Then
                    resultValue = New System.DateTime(1900, 1, 1)
                Else
                    resultValue = temp.Value
                End If
                Return resultValue
            End Get
            Set(value As System.DateTime)
                ' Setting any DateTime, even 1900-01-01, stores a real value, after which
                ' CreatedOnHasValue reads True.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property CreatedOnHasValue As Boolean
            Get
                If MyBase.GetColumnValue(Of System.DateTime?)(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' False clears the column to Nothing. True fills in 1900-01-01 only when the
                ' column is empty, so setting True on a record that already has a date leaves that
                ' date unchanged.
                Dim val As System.DateTime? = MyBase.GetColumnValue(Of System.DateTime?)(Columns.CreatedOn)
                If value = False Then
                    MyBase.SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And val.HasValue = False Then
                    MyBase.SetColumnValue(Columns.CreatedOn, New System.DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        <System.Xml.Serialization.XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String
            Get
                Return MyBase.GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property


        <System.Xml.Serialization.XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As System.DateTime
            Get
                Dim resultValue As System.DateTime
                ' Same null-to-1900-01-01 mapping as CreatedOn; read ModifiedOnHasValue to detect
                ' a missing date.
                Dim temp As System.DateTime? = MyBase.GetColumnValue(Of System.DateTime?)(Columns.ModifiedOn)
                If temp.HasValue = False Then
                    resultValue = New System.DateTime(1900, 1, 1)
                Else
                    resultValue = temp.Value
                End If
                Return resultValue
            End Get
            Set(value As System.DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property ModifiedOnHasValue As Boolean
            Get
                If MyBase.GetColumnValue(Of System.DateTime?)(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Mirrors CreatedOnHasValue: False clears ModifiedOn, and True writes 1900-01-01
                ' only when the column is empty.
                Dim val As System.DateTime? = MyBase.GetColumnValue(Of System.DateTime?)(Columns.ModifiedOn)
                If value = False Then
                    MyBase.SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And val.HasValue = False Then
                    MyBase.SetColumnValue(Columns.ModifiedOn, New System.DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        <System.Xml.Serialization.XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy As String
            Get
                Return MyBase.GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property


#End Region



#Region "Typed Insert/Update"

        ''' <summary>
        ''' Creates and saves one new row from typed values while the database generates the key.
        ''' Because both dates arrive as plain DateTime, this path always stores a date and cannot
        ''' leave either column null.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Conteudo As Integer, ByVal varDescricao As String, ByVal varCreatedOn As System.DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As System.DateTime, ByVal varModifiedBy As String)

            Dim item As New Descritore()

            item.Fk_Conteudo = varFk_Conteudo
            item.Descricao = varDescricao
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy


            ' Under ASP.NET the name passed to Save is the request user's; outside a web request
            ' it is the current thread principal's name.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites every column of the row with key varPk_Descritor from the arguments. Callers
        ''' must therefore pass current values for anything they mean to keep, including the Created
        ''' audit fields.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_Descritor As Integer, ByVal varFk_Conteudo As Integer, ByVal varDescricao As String, ByVal varCreatedOn As System.DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As System.DateTime, ByVal varModifiedBy As String)
            Dim item As New Descritore()

            item.Pk_Descritor = varPk_Descritor
            item.Fk_Conteudo = varFk_Conteudo
            item.Descricao = varDescricao
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' The instance came from the new-record constructor, which called MarkNew; clearing
            ' IsNew makes Save update the existing row instead of inserting one.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


#End Region

#Region "Columns Struct"
        Public Shared ReadOnly Property Pk_DescritorColumn() As TableSchema.TableColumn
            Get
                ' Index-based, so it depends on add order in GetTableSchema: Columns(0) is
                ' Pk_Descritor as the first add, and Columns(2) is Descricao as the third;
                ' reordering the adds would shift every accessor.
                Return Schema.Columns(0)
            End Get
        End Property
        Public Shared ReadOnly Property Fk_ConteudoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        ''' <summary>
        ''' Column-name strings used by the typed properties and usable with the column-name
        ''' constructor.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member; this field meets
            ''' that rule and is not read anywhere here.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' Each string must match the ColumnName given in GetTableSchema exactly, since the
            ''' base record is keyed by it.
            ''' </summary>
            Public Shared Pk_Descritor As String = "Pk_Descritor"
            Public Shared Fk_Conteudo As String = "Fk_Conteudo"
            Public Shared Descricao As String = "Descricao"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"


        End Structure

#End Region
    End Class
End Namespace

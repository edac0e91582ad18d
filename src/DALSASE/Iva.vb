' Maps the D_IVA table, which holds a rate value with a description and creation and modification
' stamps, to Iva objects through SubSonic's ActiveRecord base, and supplies IvaCollection as a
' typed list of them. Iva builds its table schema once, registers it with the
' SubSonicProviderGallerex provider, and exposes it through Schema, CreateQuery and position-based
' column accessors. Its properties read and write values by the database names in Columns, with
' the IVA column exposed as the IvaX property. IvaCollection.Filter works on a list that is
' already filled: it removes items in memory by checking each item's property values against the
' list's where conditions.
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE

    ''' <summary>
    ''' Strongly-typed collection for the Iva class.
    ''' </summary>
    <Serializable()> _
    Public Class IvaCollection
        Inherits ActiveList(Of Iva, IvaCollection)

        ''' <summary>
        ''' Applies the collection's stored where conditions in memory rather than in SQL: each item
        ''' whose property fails an Equals condition is removed, and the same instance is returned
        ''' so calls can be chained.
        ''' </summary>
        Public Function Filter() As IvaCollection

            ' Walks from the end so that removing an item does not shift the indexes still to be
            ' visited; with three items, removing index 2 leaves indexes 1 and 0 in place.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Iva = Me(i)
                ' Conditions are checked in turn, and the first one that fails removes the item.
                For Each colWhere As SubSonic.Where In Me.wheres
                    ' Reset for each condition; only a failed Equals check sets it.
                    Dim bRemove As Boolean = False
                    ' ColumnName is looked up as a property name on Iva, ignoring case, so a
                    ' condition only matches when it names an Iva property apart from case.
                    Dim val As System.Reflection.PropertyInfo = item.GetType().GetProperty(colWhere.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    ' A column named like its class, such as IVA, is the property IvaX.
                    If val Is Nothing Then val = item.GetType().GetProperty(colWhere.ColumnName & "X", System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If val.CanRead Then
                        Dim propertyValue As Object = val.GetValue(item, Nothing)
                        ' Only Equals is acted on; a condition with any other comparison keeps the
                        ' item.
                        Select Case colWhere.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals compares type as well as value. IvaX returns a
                                ' Double, so a condition value of Integer 23 does not equal 23.0
                                ' and the item is removed, while a Double 23.0 keeps it.
                                If Not Object.Equals(propertyValue, colWhere.ParameterValue) Then
                                    bRemove = True
                                End If
                        End Select
                    End If
                    If bRemove Then
                        ' Removal is by item; Exit For then skips the remaining conditions for an
                        ' item that is already gone.
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' The list itself is returned, already changed, not a copy.
            Return Me

        End Function

    End Class

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the D_IVA table.
    ''' </summary>
    <Serializable()> _
    Public Class Iva
        Inherits ActiveRecord(Of Iva)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Unsaved record: the schema comes first, then the base defaults, then MarkNew so that
        ''' Save inserts.
        ''' </summary>
        Public Sub New()

            SetSQLProps()
            InitSetDefaults()
            MarkNew()

        End Sub

        ''' <summary>
        ''' ForceDefaults replaces SetDefaults when requested; otherwise no default step runs before
        ''' MarkNew.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        Private Sub InitSetDefaults()
            Me.SetDefaults()
        End Sub


        ''' <summary>
        ''' Loads by the PK_IVA value once the schema and defaults are in place; MarkNew is not
        ''' called.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)

            SetSQLProps()

            InitSetDefaults()

            LoadByKey(keyID)

        End Sub

        ''' <summary>
        ''' Loads the row whose named column, for example Columns.DescricaoIVA, equals columnValue.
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

#Region "Schema and Query Accessors"

        ''' <summary>
        ''' Builds the schema on first read, so static callers can use it before any Iva exists.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table

            Get

                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If

                Return BaseSchema

            End Get

        End Property

        Private Shared Sub GetTableSchema()

            ' Built and registered with the provider once; later calls skip the whole block.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("D_IVA", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                ' The order of the Add calls fixes the indexes used by the typed column accessors:
                ' PK_IVA is 0 and ModifiedBy is 6.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkIva As New TableSchema.TableColumn(schema)
                colvarPkIva.ColumnName = "PK_IVA"
                colvarPkIva.DataType = DbType.Int32
                colvarPkIva.MaxLength = 0
                colvarPkIva.AutoIncrement = True
                colvarPkIva.IsNullable = False
                colvarPkIva.IsPrimaryKey = True
                colvarPkIva.IsForeignKey = False
                colvarPkIva.IsReadOnly = False
                schema.Columns.Add(colvarPkIva)

                ' A nullable Double; the IvaX property reads NULL as 0.0, so only IvaXHasValue
                ' tells a missing rate from a zero one.
                Dim colvarIva As New TableSchema.TableColumn(schema)
                colvarIva.ColumnName = "IVA"
                colvarIva.DataType = DbType.Double
                colvarIva.MaxLength = 0
                colvarIva.AutoIncrement = False
                colvarIva.IsNullable = True
                colvarIva.IsPrimaryKey = False
                colvarIva.IsForeignKey = False
                colvarIva.IsReadOnly = False
                schema.Columns.Add(colvarIva)

                Dim colvarDescricaoIVA As New TableSchema.TableColumn(schema)
                colvarDescricaoIVA.ColumnName = "DescricaoIVA"
                colvarDescricaoIVA.DataType = DbType.AnsiString
                colvarDescricaoIVA.MaxLength = 255
                colvarDescricaoIVA.AutoIncrement = False
                colvarDescricaoIVA.IsNullable = True
                colvarDescricaoIVA.IsPrimaryKey = False
                colvarDescricaoIVA.IsForeignKey = False
                colvarDescricaoIVA.IsReadOnly = False
                schema.Columns.Add(colvarDescricaoIVA)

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
                colvarCreatedBy.MaxLength = 50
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
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                ' The provider name used in the registration must match the "SubSonicProviderGallerex"
                ' given to DataService.GetInstance.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("D_IVA", schema)
            End If

        End Sub

        ''' <summary>
        ''' Starts a SubSonic Query on D_IVA; reading Schema builds the schema first if needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query

            Return New Query(Schema)

        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' Serialized as Pk_Iva but stored under the column PK_IVA.
        ''' </summary>
        <XmlAttribute("Pk_Iva")> _
        Public Property Pk_Iva() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Iva)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Iva, value)
            End Set
        End Property

        ''' <summary>
        ''' Serialized as IvaX although the column is IVA; Columns.IvaX supplies the column name.
        ''' </summary>
        <XmlAttribute("IvaX")> _
        Public Property IvaX() As Double
            Get
                Return If(GetColumnValue(Of Double?)(Columns.IvaX), 0.0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.IvaX, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property IvaXHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.IvaX) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' False stores NULL. True stores 0 only on a NULL column and keeps a stored rate,
                ' such as 23, unchanged.
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.IvaX)
                If Not value Then
                    SetColumnValue(Columns.IvaX, Nothing)
                Else
                    If value And temp Is Nothing Then
                        SetColumnValue(Columns.IvaX, 0)
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("DescricaoIVA")> _
        Public Property DescricaoIVA() As String
            Get
                Return GetColumnValue(Of String)(Columns.DescricaoIVA)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DescricaoIVA, value)
            End Set
        End Property

        ''' <summary>
        ''' A NULL column reads as the fixed DateTime built below; CreatedOnHasValue tells it apart
        ''' from a stored value.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return CType(GetColumnValue(Of DateTime?)(Columns.CreatedOn), DateTime)
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' True on a NULL column stores the same fixed DateTime the getter returns; False
                ' clears the column to NULL.
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                Else
                    If value And temp Is Nothing Then
                        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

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
        ''' Same NULL handling as CreatedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return CType(GetColumnValue(Of DateTime?)(Columns.ModifiedOn), DateTime)
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Same rules as CreatedOnHasValue, applied to ModifiedOn.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                Else
                    If value And temp Is Nothing Then
                        SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                    End If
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

#End Region


        ' no foreign key tables defined (0)


        '''<summary>
        ''' Inserts a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Insert(ByVal varIvaX As Double, ByVal varDescricaoIVA As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' A fresh instance is marked new, so Save inserts; PK_IVA is left to the
            ' auto-increment column.
            Dim item As New Iva()

            ' All columns are written, so a rate of 0 is saved as 0, not NULL.
            item.IvaX = varIvaX

            item.DescricaoIVA = varDescricaoIVA

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The saving user name comes from the web request when there is one, and from the
            ' thread principal otherwise.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        '''<summary>
        ''' Updates a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Update(ByVal varPk_Iva As Integer, ByVal varIvaX As Double, ByVal varDescricaoIVA As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' Unloaded instance: every column of the row is overwritten by the arguments, the
            ' audit columns included.
            Dim item As New Iva()

            item.Pk_Iva = varPk_Iva

            item.IvaX = varIvaX

            item.DescricaoIVA = varDescricaoIVA

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Clearing IsNew after construction makes Save update the row with varPk_Iva instead
            ' of inserting a new one.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


#Region "Typed Columns"


        ''' <summary>
        ''' Index 0 is correct only while PK_IVA is the first column added.
        ''' </summary>
        Public Shared ReadOnly Property Pk_IvaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property


        ''' <summary>
        ''' Index 1 is the IVA column, which the IvaX property wraps.
        ''' </summary>
        Public Shared ReadOnly Property IvaXColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property


        ''' <summary>
        ''' Index 2 is DescricaoIVA; the audit columns follow at 3 to 6.
        ''' </summary>
        Public Shared ReadOnly Property DescricaoIVAColumn() As TableSchema.TableColumn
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


        ''' <summary>
        ''' Index 6, the last of the seven columns.
        ''' </summary>
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Database column names used by the properties; Pk_Iva maps to PK_IVA and IvaX maps to
        ''' IVA.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' Visual Basic requires at least one instance member in a structure; this field is
            ''' that member.
            ''' </summary>
            Dim x As Integer

            Public Shared Pk_Iva As String = "PK_IVA"

            ''' <summary>
            ''' Property IvaX is backed by the column IVA.
            ''' </summary>
            Public Shared IvaX As String = "IVA"

            Public Shared DescricaoIVA As String = "DescricaoIVA"

            Public Shared CreatedOn As String = "CreatedOn"

            Public Shared CreatedBy As String = "CreatedBy"

            Public Shared ModifiedOn As String = "ModifiedOn"

            Public Shared ModifiedBy As String = "ModifiedBy"

        End Structure

#End Region


    End Class

End Namespace

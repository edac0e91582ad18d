' Maps the dbo.S_CandidaturasNEE table to a SubSonic ActiveRecord entity and to a list type for
' it. The schema is built once in GetTableSchema, stored in the shared BaseSchema and registered
' with the SubSonicProviderGallerex provider. Every constructor, the Schema property and
' CreateQuery go through SetSQLProps, so the schema exists before any column is read or written.
' Typed properties read and write through GetColumnValue and SetColumnValue, keyed by the names in
' the Columns structure; they turn database NULL into a fixed default and have a HasValue
' companion for the null state. The shared Insert and Update helpers fill a fresh instance and
' save it under the current user name, and the collection's Filter prunes rows that are already
' loaded, in memory.
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Linq
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
    ''' <summary>
    ''' Controlled collection class for CandidaturasNEE
    ''' </summary>
    <Serializable()> _
    Public Class CandidaturasNEECollection
        Inherits ActiveList(Of CandidaturasNEE, CandidaturasNEECollection)
        ''' <summary>
        ''' Adds no setup of its own; the rows and the where clauses come from the ActiveList base.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Removes, in memory, each loaded row that fails an Equals clause in the inherited wheres
        ''' list. It returns the same instance rather than a copy, so callers see the list change in
        ''' place. Clauses with any other comparison never remove a row, and with no clauses nothing
        ''' is removed.
        ''' </summary>
        Public Function Filter() As CandidaturasNEECollection

            ' Walks from the last index down to 0, so removing the current row only shifts rows
            ' already visited; a forward loop would skip the row after each removal. An empty list
            ' gives Count - 1 = -1, and the body never runs.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As CandidaturasNEE = Me(i)
                For Each w As SubSonic.Where In Me.wheres
                    Dim remove As Boolean = False
                    ' Looks the property up by the clause's column name, ignoring case. Schema
                    ' names such as PK_CandidaturaNEE differ only in letter case from properties
                    ' such as Pk_CandidaturaNEE.
                    Dim propInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If propInfo.CanRead Then
                        ' The value comes from the typed property, not the raw column. A NULL
                        ' Fk_Candidatura therefore reads as 0 here, and a clause value of 0 keeps
                        ' rows whose column is NULL.
                        Dim val As Object = propInfo.GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals also compares the boxed types. An Integer 5 from
                                ' the row does not equal a Long 5 in the clause, so the clause
                                ' value must have the property's type.
                                If Not Object.Equals(val, w.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    ' The first failing clause removes the row. Exit For then leaves the clause
                    ' loop, because the row is gone and later clauses have nothing left to decide.
                    If remove Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function


    End Class

    ''' <summary>
    ''' An ActiveRecord class which can be used as a quick CRUD grid for CandidaturasNEE
    ''' </summary>
    <Serializable()> _
    Public Class CandidaturasNEE
        Inherits ActiveRecord(Of CandidaturasNEE)
#Region " Constructors "

        ''' <summary>
        ''' Ensures the shared schema before anything touches the columns, then applies defaults
        ''' through SetDefaults. MarkNew then flags the row as new, so saving it inserts.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Skips SetDefaults. When useDatabaseDefaults is True, ForceDefaults runs instead; when it
        ''' is False, no default step runs before MarkNew.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Wraps the inherited SetDefaults so that the three constructors that apply defaults share
        ''' one call.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key after the defaults are applied, so the loaded
        ''' values overwrite them. MarkNew is not called on this path.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row by a single column match. columnName is expected to be one of the names in
        ''' the Columns structure, such as Columns.Fk_Candidatura.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Single entry point for schema setup. It is Protected Shared, so constructors and shared
        ''' members can both call it without an instance.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region " Schema and Query Accessor  "
        ''' <summary>
        ''' Builds the schema on first access, so shared callers such as CreateQuery and the typed
        ''' column properties work before any instance has been constructed.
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
        ''' IsSchemaInitialized makes this do nothing after the first run, so the column list is
        ''' created and registered once rather than on every construction.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("S_CandidaturasNEE", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkCandidaturaNEE As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Columns are added in a fixed order, from index 0 to 9. The typed column
                ' properties further down read them by that index, so reordering or inserting an
                ' Add call shifts what each of them returns.
                colvarPkCandidaturaNEE.ColumnName = "PK_CandidaturaNEE"
                colvarPkCandidaturaNEE.DataType = DbType.Int32
                colvarPkCandidaturaNEE.MaxLength = 0
                ' Only the primary key is auto-increment and non-nullable; every other column
                ' below accepts NULL.
                colvarPkCandidaturaNEE.AutoIncrement = True
                colvarPkCandidaturaNEE.IsNullable = False
                colvarPkCandidaturaNEE.IsPrimaryKey = True
                colvarPkCandidaturaNEE.IsForeignKey = False
                colvarPkCandidaturaNEE.IsReadOnly = False
                schema.Columns.Add(colvarPkCandidaturaNEE)

                Dim colvarFkCandidatura As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkCandidatura.ColumnName = "FK_Candidatura"
                colvarFkCandidatura.DataType = DbType.Int32
                colvarFkCandidatura.MaxLength = 0
                colvarFkCandidatura.AutoIncrement = False
                colvarFkCandidatura.IsNullable = True
                colvarFkCandidatura.IsPrimaryKey = False
                colvarFkCandidatura.IsForeignKey = False
                colvarFkCandidatura.IsReadOnly = False
                schema.Columns.Add(colvarFkCandidatura)

                Dim colvarBeneficiaMaterialEspecifico As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarBeneficiaMaterialEspecifico.ColumnName = "BeneficiaMaterialEspecifico"
                colvarBeneficiaMaterialEspecifico.DataType = DbType.Boolean
                colvarBeneficiaMaterialEspecifico.MaxLength = 0
                colvarBeneficiaMaterialEspecifico.AutoIncrement = False
                colvarBeneficiaMaterialEspecifico.IsNullable = True
                colvarBeneficiaMaterialEspecifico.IsPrimaryKey = False
                colvarBeneficiaMaterialEspecifico.IsForeignKey = False
                colvarBeneficiaMaterialEspecifico.IsReadOnly = False
                schema.Columns.Add(colvarBeneficiaMaterialEspecifico)

                Dim colvarDescricaoMaterial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDescricaoMaterial.ColumnName = "DescricaoMaterial"
                ' AnsiString with MaxLength 255 describes a non-Unicode text column of at most 255
                ' characters.
                colvarDescricaoMaterial.DataType = DbType.AnsiString
                colvarDescricaoMaterial.MaxLength = 255
                colvarDescricaoMaterial.AutoIncrement = False
                colvarDescricaoMaterial.IsNullable = True
                colvarDescricaoMaterial.IsPrimaryKey = False
                colvarDescricaoMaterial.IsForeignKey = False
                colvarDescricaoMaterial.IsReadOnly = False
                schema.Columns.Add(colvarDescricaoMaterial)

                Dim colvarCodTransporteME As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCodTransporteME.ColumnName = "CodTransporteME"
                colvarCodTransporteME.DataType = DbType.Int32
                colvarCodTransporteME.MaxLength = 0
                colvarCodTransporteME.AutoIncrement = False
                colvarCodTransporteME.IsNullable = True
                colvarCodTransporteME.IsPrimaryKey = False
                colvarCodTransporteME.IsForeignKey = False
                colvarCodTransporteME.IsReadOnly = False
                schema.Columns.Add(colvarCodTransporteME)

                Dim colvarDescricaoTransporte As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDescricaoTransporte.ColumnName = "DescricaoTransporte"
                colvarDescricaoTransporte.DataType = DbType.AnsiString
                colvarDescricaoTransporte.MaxLength = 255
                colvarDescricaoTransporte.AutoIncrement = False
                colvarDescricaoTransporte.IsNullable = True
                colvarDescricaoTransporte.IsPrimaryKey = False
                colvarDescricaoTransporte.IsForeignKey = False
                colvarDescricaoTransporte.IsReadOnly = False
                schema.Columns.Add(colvarDescricaoTransporte)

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
                ' The audit name columns allow up to 50 characters, while the two description
                ' columns allow 255.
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


                ' BaseSchema is assigned before the provider registration, so the Schema property
                ' sees the table as built from this point on.
                BaseSchema = schema
                ' Add this table to the schema collection
                DataService.Providers("SubSonicProviderGallerex").AddSchema("S_CandidaturasNEE", schema)
            End If
        End Sub

        Public Shared Function CreateQuery() As Query
            ' Each call returns a new Query over the shared schema, so conditions added to one
            ' query do not carry over to the next.
            Return New Query(Schema)
        End Function
#End Region

#Region " Props "

        ''' <summary>
        ''' The XML attribute uses the property spelling, not the database spelling
        ''' PK_CandidaturaNEE. The key is read as a plain Integer, with no null handling.
        ''' </summary>
        <XmlAttribute("Pk_CandidaturaNEE")> _
        Public Property Pk_CandidaturaNEE() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_CandidaturaNEE)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_CandidaturaNEE, value)
            End Set
        End Property

        <XmlAttribute("Fk_Candidatura")> _
        Public Property Fk_Candidatura() As Integer
            Get
                ' A NULL column reads as 0, so a stored 0 cannot be told apart from NULL here;
                ' Fk_CandidaturaHasValue gives the difference.
                Dim theValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Candidatura)
                If Not theValue.HasValue Then
                    Return 0
                Else
                    Return theValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' The setter always stores a real value, so assigning 0 writes 0, not NULL.
                SetColumnValue(Columns.Fk_Candidatura, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion flag, kept out of XML serialization. Reading it reports whether the column
        ''' holds a value. Setting it False writes NULL. Setting it True writes 0 only when the
        ''' column is NULL, and leaves an existing value such as 42 untouched.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_CandidaturaHasValue() As Boolean
            Get
                Dim theValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Candidatura)
                If theValue.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim theValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Candidatura)
                If Not value Then
                    SetColumnValue(Columns.Fk_Candidatura, Nothing)
                ElseIf value And Not theValue.HasValue Then
                    SetColumnValue(Columns.Fk_Candidatura, 0)
                End If
            End Set
        End Property

        <XmlAttribute("BeneficiaMaterialEspecifico")> _
        Public Property BeneficiaMaterialEspecifico() As Boolean
            Get
                ' NULL reads as False, the same as a stored False;
                ' BeneficiaMaterialEspecificoHasValue tells them apart.
                Dim theValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.BeneficiaMaterialEspecifico)
                If Not theValue.HasValue Then
                    Return False
                Else
                    Return theValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.BeneficiaMaterialEspecifico, value)
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as Fk_CandidaturaHasValue, except that False is written when the flag is
        ''' set True on a NULL column.
        ''' </summary>
        <XmlIgnore()> _
        Public Property BeneficiaMaterialEspecificoHasValue() As Boolean
            Get
                Dim theValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.BeneficiaMaterialEspecifico)
                If theValue.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim theValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.BeneficiaMaterialEspecifico)
                If Not value Then
                    SetColumnValue(Columns.BeneficiaMaterialEspecifico, Nothing)
                ElseIf value And Not theValue.HasValue Then
                    SetColumnValue(Columns.BeneficiaMaterialEspecifico, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' String columns have no HasValue companion, because a String property can itself hold
        ''' Nothing.
        ''' </summary>
        <XmlAttribute("DescricaoMaterial")> _
        Public Property DescricaoMaterial() As String
            Get
                Return GetColumnValue(Of String)(Columns.DescricaoMaterial)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DescricaoMaterial, value)
            End Set
        End Property

        <XmlAttribute("CodTransporteME")> _
        Public Property CodTransporteME() As Integer
            Get
                ' As with Fk_Candidatura, NULL reads as 0, and CodTransporteMEHasValue separates
                ' the two cases.
                Dim theValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodTransporteME)
                If Not theValue.HasValue Then
                    Return 0
                Else
                    Return theValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.CodTransporteME, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CodTransporteMEHasValue() As Boolean
            Get
                Dim theValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodTransporteME)
                If theValue.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim theValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodTransporteME)
                If Not value Then
                    SetColumnValue(Columns.CodTransporteME, Nothing)
                ElseIf value And Not theValue.HasValue Then
                    SetColumnValue(Columns.CodTransporteME, 0)
                End If
            End Set
        End Property

        <XmlAttribute("DescricaoTransporte")> _
        Public Property DescricaoTransporte() As String
            Get
                Return GetColumnValue(Of String)(Columns.DescricaoTransporte)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DescricaoTransporte, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' A NULL date reads as the fixed placeholder date built here, not as
                ' DateTime.MinValue. Reading a NULL CreatedOn and assigning it back therefore
                ' stores that placeholder instead of NULL.
                Dim theValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not theValue.HasValue Then
                    Return New System.DateTime(1900, 1, 1)
                Else
                    Return theValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting this True on a NULL CreatedOn writes the same placeholder date the getter
        ''' already returns. The getter's result does not change, but the column stops being NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Dim theValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If theValue.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim theValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not theValue.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New System.DateTime(1900, 1, 1))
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

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' ModifiedOn follows the same placeholder-date rule as CreatedOn.
                Dim theValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not theValue.HasValue Then
                    Return New System.DateTime(1900, 1, 1)
                Else
                    Return theValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Dim theValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If theValue.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim theValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not theValue.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New System.DateTime(1900, 1, 1))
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

#Region " Helper Functions "

        ''' <summary>
        ''' Creates and saves a new row in one call. Every setter here writes a real value, so the
        ''' nullable Integer, Boolean and date columns are stored as 0, False or the given date,
        ''' never as NULL. To store NULL, use an instance and its HasValue properties.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Candidatura As Integer,ByVal varBeneficiaMaterialEspecifico As Boolean,ByVal varDescricaoMaterial As String,ByVal varCodTransporteME As Integer,ByVal varDescricaoTransporte As String,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String)
            Dim item As New CandidaturasNEE()

            item.Fk_Candidatura = varFk_Candidatura

            item.BeneficiaMaterialEspecifico = varBeneficiaMaterialEspecifico

            item.DescricaoMaterial = varDescricaoMaterial

            item.CodTransporteME = varCodTransporteME

            item.DescricaoTransporte = varDescricaoTransporte

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The saving user name comes from the web request when one is active, and from the
            ' thread's principal otherwise, so the helper also runs outside ASP.NET.
            If (HttpContext.Current IsNot Nothing) Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Writes every column of the row with key varPk_CandidaturaNEE without reading it first.
        ''' The values passed, including CreatedOn and CreatedBy, are written over the stored ones,
        ''' so callers must pass the existing values to keep them.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_CandidaturaNEE As Integer,ByVal varFk_Candidatura As Integer,ByVal varBeneficiaMaterialEspecifico As Boolean,ByVal varDescricaoMaterial As String,ByVal varCodTransporteME As Integer,ByVal varDescricaoTransporte As String,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String)
            Dim item As New CandidaturasNEE()

            item.Pk_CandidaturaNEE = varPk_CandidaturaNEE

            item.Fk_Candidatura = varFk_Candidatura

            item.BeneficiaMaterialEspecifico = varBeneficiaMaterialEspecifico

            item.DescricaoMaterial = varDescricaoMaterial

            item.CodTransporteME = varCodTransporteME

            item.DescricaoTransporte = varDescricaoTransporte

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' New() called MarkNew, so IsNew is reset here. Without it, Save would insert a new
            ' row instead of updating the one with this key.
            item.IsNew = False
            If (HttpContext.Current IsNot Nothing) Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


#End Region

#Region " Typed Columns "

        Public Shared ReadOnly Property Pk_CandidaturaNEEColumn() As TableSchema.TableColumn
            Get
                ' Column 0 is the primary key; each index in this region follows the Add order in
                ' GetTableSchema.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_CandidaturaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property BeneficiaMaterialEspecificoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoMaterialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property CodTransporteMEColumn() As TableSchema.TableColumn
            Get
                ' Index 4 is CodTransporteME because it was the fifth column added.
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoTransporteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

#End Region

#Region " Columns Struct "
        ''' <summary>
        ''' Holds the database column names that every property accessor uses as keys, and that
        ''' callers can pass to LoadByParam. They use the schema spelling, such as FK_Candidatura,
        ''' not the property spelling.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' Visual Basic requires a Structure to declare at least one instance member, and this
            ''' field meets that rule; the names below are all Shared.
            ''' </summary>
            Dim x As Integer

            Public Shared Pk_CandidaturaNEE As String = "PK_CandidaturaNEE"
            Public Shared Fk_Candidatura As String = "FK_Candidatura"
            Public Shared BeneficiaMaterialEspecifico As String = "BeneficiaMaterialEspecifico"
            Public Shared DescricaoMaterial As String = "DescricaoMaterial"
            Public Shared CodTransporteME As String = "CodTransporteME"
            Public Shared DescricaoTransporte As String = "DescricaoTransporte"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region

    End Class

End Namespace

' Maps the dbo table VencimentosDescontosSegSocial to SubSonic ActiveRecord objects, and provides
' a list type that can filter records already loaded in memory. The record class builds its table
' schema once, on first construction or on first read of Schema, and registers it with the data
' provider. Every constructor, typed column accessor and query depends on that schema. Column
' values are held by the base record and reached through the name strings in the Columns
' structure, while the Typed Columns accessors depend on the order in which GetTableSchema adds
' the columns. Insert and Update are shared shortcuts that fill a fresh record and save it under
' the current user's name.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Reflection
Imports System.Xml.Serialization

Imports SubSonic


Namespace LorroTix.DALPESSOAL
#Region "VencimentosDescontosSegSocialCollection"
'''<summary>
''' Strongly-typed collection for the VencimentosDescontosSegSocial class.
'''</summary>
<Serializable()> _
Public Class VencimentosDescontosSegSocialCollection
    Inherits ActiveList(Of VencimentosDescontosSegSocial, VencimentosDescontosSegSocialCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Removes every loaded item that fails any Equals condition in the base list's wheres, working
    ''' in place, and returns this same list rather than a copy so calls can be chained. Nothing is
    ''' queried from the database; only items already in the list are tested.
    ''' </summary>
    Public Function Filter() As VencimentosDescontosSegSocialCollection
        ' Walks from the last index down so that removing an item does not shift the positions of
        ' items not yet visited; a forward loop would skip the item that follows each removal.
        For i As Integer = (Me.Count - 1) To 0 Step -1
            Dim item As VencimentosDescontosSegSocial = Me(i)
            For Each w As Where In wheres
                Dim bTest As Boolean = False
                ' The property lookup ignores case, which lets a condition on the database column
                ' name FK_Vencimento find the property Fk_Vencimento.
                Dim propInfo As PropertyInfo = item.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

                If propInfo.CanRead Then
                    ' The value is read through the property getter, so a NULL numeric column is
                    ' compared as 0. For example, a row whose FK_Vencimento is NULL passes a
                    ' condition whose value is 0.
                    Dim val As Object = propInfo.GetValue(item, Nothing)
                    ' Only Comparison.Equals is evaluated; a condition with any other comparison
                    ' leaves bTest False and so never removes the item.
                    Select Case w.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares boxed values by type as well as by value, so
                            ' a boxed Integer 5 does not equal a boxed Long 5.
                            If Not Object.Equals(val, w.ParameterValue) Then
                                bTest = True
                            End If
                    End Select
                End If

                ' The first failing condition removes the item and stops testing it, so the
                ' conditions combine as an AND: an item stays only if it passes all of them.
                If bTest = True Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next

        Return Me
    End Function

End Class
#End Region


#Region "VencimentosDescontosSegSocial"
'''<summary>
''' This is an ActiveRecord class which wraps the VencimentosDescontosSegSocial table.
'''</summary>
<Serializable()> _
Partial Public Class VencimentosDescontosSegSocial
    Inherits ActiveRecord(Of VencimentosDescontosSegSocial)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved record. The schema is made ready first, then the column defaults are
    ''' applied, and MarkNew flags the record so that a later Save inserts a row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Works like the parameterless constructor but never calls SetDefaults. Passing True applies
    ''' ForceDefaults instead, and passing False leaves the defaults unapplied before MarkNew.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If (useDatabaseDefaults) Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Applies the base record's column defaults. It is called by every constructor except
    ''' New(Boolean).
    ''' </summary>
    Private Sub InitSetDefaults()

        SetDefaults()

    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key. Defaults are applied before loading, and unlike New()
    ''' this constructor does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by matching one column to a value instead of by key; the column name is expected
    ''' to be one of the strings in Columns.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Ensures the shared schema exists. Each constructor calls it first so the base-class calls
    ''' that follow have the table definition to work with.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema lazily on first access, so shared members such as CreateQuery and the
    ''' typed column accessors work before any record has been constructed.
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
    ''' Runs its body only while IsSchemaInitialized is False. It builds the table definition,
    ''' stores it in BaseSchema and registers it with the provider under the table name.
    ''' </summary>
    Private Shared Sub GetTableSchema()

        If (Not IsSchemaInitialized) Then

            'Schema declaration
            Dim schema As New TableSchema.Table("VencimentosDescontosSegSocial", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            ' Columns are added below in a fixed order, and the Typed Columns accessors read them
            ' back by position. Inserting or reordering a column here changes which column each
            ' accessor returns.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkVencimentoDescontoSegSocial As New TableSchema.TableColumn(schema)
            ' The primary key is AutoIncrement, so the database assigns it. Insert never sets it,
            ' while Update must supply it to identify the row.
            colvarPkVencimentoDescontoSegSocial.ColumnName = "PK_VencimentoDescontoSegSocial"
            colvarPkVencimentoDescontoSegSocial.DataType = DbType.Int32
            colvarPkVencimentoDescontoSegSocial.MaxLength = 0
            colvarPkVencimentoDescontoSegSocial.AutoIncrement = True
            colvarPkVencimentoDescontoSegSocial.IsNullable = False
            colvarPkVencimentoDescontoSegSocial.IsPrimaryKey = True
            colvarPkVencimentoDescontoSegSocial.IsForeignKey = False
            colvarPkVencimentoDescontoSegSocial.IsReadOnly = False
            schema.Columns.Add(colvarPkVencimentoDescontoSegSocial)

            Dim colvarFkVencimento As New TableSchema.TableColumn(schema)
            ' This column is a nullable integer. The Fk_Vencimento property reports NULL as 0, and
            ' Fk_VencimentoHasValue tells the two apart.
            colvarFkVencimento.ColumnName = "FK_Vencimento"
            colvarFkVencimento.DataType = DbType.Int32
            colvarFkVencimento.MaxLength = 0
            colvarFkVencimento.AutoIncrement = False
            colvarFkVencimento.IsNullable = True
            colvarFkVencimento.IsPrimaryKey = False
            colvarFkVencimento.IsForeignKey = False
            colvarFkVencimento.IsReadOnly = False
            schema.Columns.Add(colvarFkVencimento)

            Dim colvarAnoMesReferencia As New TableSchema.TableColumn(schema)
            colvarAnoMesReferencia.ColumnName = "AnoMesReferencia"
            ' AnsiString columns are non-Unicode text. Here they are capped at 50 characters,
            ' while CreatedBy and ModifiedBy allow 255.
            colvarAnoMesReferencia.DataType = DbType.AnsiString
            colvarAnoMesReferencia.MaxLength = 50
            colvarAnoMesReferencia.AutoIncrement = False
            colvarAnoMesReferencia.IsNullable = True
            colvarAnoMesReferencia.IsPrimaryKey = False
            colvarAnoMesReferencia.IsForeignKey = False
            colvarAnoMesReferencia.IsReadOnly = False
            schema.Columns.Add(colvarAnoMesReferencia)

            Dim colvarNumeroDias As New TableSchema.TableColumn(schema)
            colvarNumeroDias.ColumnName = "NumeroDias"
            ' Each nullable Double column has a HasValue companion property, because its getter
            ' turns NULL into 0.0.
            colvarNumeroDias.DataType = DbType.Double
            colvarNumeroDias.MaxLength = 0
            colvarNumeroDias.AutoIncrement = False
            colvarNumeroDias.IsNullable = True
            colvarNumeroDias.IsPrimaryKey = False
            colvarNumeroDias.IsForeignKey = False
            colvarNumeroDias.IsReadOnly = False
            schema.Columns.Add(colvarNumeroDias)

            Dim colvarSinalDias As New TableSchema.TableColumn(schema)
            colvarSinalDias.ColumnName = "SinalDias"
            colvarSinalDias.DataType = DbType.AnsiString
            colvarSinalDias.MaxLength = 50
            colvarSinalDias.AutoIncrement = False
            colvarSinalDias.IsNullable = True
            colvarSinalDias.IsPrimaryKey = False
            colvarSinalDias.IsForeignKey = False
            colvarSinalDias.IsReadOnly = False
            schema.Columns.Add(colvarSinalDias)

            Dim colvarTipoRemuneracao As New TableSchema.TableColumn(schema)
            colvarTipoRemuneracao.ColumnName = "TipoRemuneracao"
            colvarTipoRemuneracao.DataType = DbType.AnsiString
            colvarTipoRemuneracao.MaxLength = 50
            colvarTipoRemuneracao.AutoIncrement = False
            colvarTipoRemuneracao.IsNullable = True
            colvarTipoRemuneracao.IsPrimaryKey = False
            colvarTipoRemuneracao.IsForeignKey = False
            colvarTipoRemuneracao.IsReadOnly = False
            schema.Columns.Add(colvarTipoRemuneracao)

            Dim colvarValorAbono As New TableSchema.TableColumn(schema)
            colvarValorAbono.ColumnName = "ValorAbono"
            colvarValorAbono.DataType = DbType.Double
            colvarValorAbono.MaxLength = 0
            colvarValorAbono.AutoIncrement = False
            colvarValorAbono.IsNullable = True
            colvarValorAbono.IsPrimaryKey = False
            colvarValorAbono.IsForeignKey = False
            colvarValorAbono.IsReadOnly = False
            schema.Columns.Add(colvarValorAbono)

            Dim colvarSinalRemun As New TableSchema.TableColumn(schema)
            colvarSinalRemun.ColumnName = "SinalRemun"
            colvarSinalRemun.DataType = DbType.AnsiString
            colvarSinalRemun.MaxLength = 50
            colvarSinalRemun.AutoIncrement = False
            colvarSinalRemun.IsNullable = True
            colvarSinalRemun.IsPrimaryKey = False
            colvarSinalRemun.IsForeignKey = False
            colvarSinalRemun.IsReadOnly = False
            schema.Columns.Add(colvarSinalRemun)

            Dim colvarTaxaAplicada As New TableSchema.TableColumn(schema)
            colvarTaxaAplicada.ColumnName = "TaxaAplicada"
            colvarTaxaAplicada.DataType = DbType.Double
            colvarTaxaAplicada.MaxLength = 0
            colvarTaxaAplicada.AutoIncrement = False
            colvarTaxaAplicada.IsNullable = True
            colvarTaxaAplicada.IsPrimaryKey = False
            colvarTaxaAplicada.IsForeignKey = False
            colvarTaxaAplicada.IsReadOnly = False
            schema.Columns.Add(colvarTaxaAplicada)

            Dim colvarValorDesconto As New TableSchema.TableColumn(schema)
            colvarValorDesconto.ColumnName = "ValorDesconto"
            colvarValorDesconto.DataType = DbType.Double
            colvarValorDesconto.MaxLength = 0
            colvarValorDesconto.AutoIncrement = False
            colvarValorDesconto.IsNullable = True
            colvarValorDesconto.IsPrimaryKey = False
            colvarValorDesconto.IsForeignKey = False
            colvarValorDesconto.IsReadOnly = False
            schema.Columns.Add(colvarValorDesconto)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' The audit DateTime columns are nullable, and their getters return a fixed date
            ' instead of NULL.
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
            colvarCreatedBy.MaxLength = 255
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
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            ' The schema is kept in BaseSchema, which is the value the Schema property returns.
            ' Registering it with the provider lets queries find the table by its name.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("VencimentosDescontosSegSocial", schema)
        End If
    End Sub

    Public Shared Function CreateQuery() As Query
        ' Reading Schema builds the table definition if needed, so a query can be created before
        ' any record exists.
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' The XML attribute names follow the property casing (Pk_, Fk_), not the database column names
    ''' (PK_, FK_).
    ''' </summary>
    <XmlAttribute("Pk_VencimentoDescontoSegSocial")> _
    Public Property Pk_VencimentoDescontoSegSocial() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoDescontoSegSocial)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_VencimentoDescontoSegSocial, value)
        End Set
    End Property

    <XmlAttribute("Fk_Vencimento")> _
    Public Property Fk_Vencimento() As Integer
        Get
            ' A NULL column comes back as 0, so a stored 0 and a NULL look the same here; check
            ' Fk_VencimentoHasValue to tell them apart.
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
            If (Not val.HasValue) Then Return 0
            Return val.Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Vencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' Kept out of XML so that serialization carries only the value properties.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_VencimentoHasValue() As Boolean
        Get
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
            If (Not val.HasValue) Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
            ' False writes NULL. True writes 0 only when the column is NULL and leaves an existing
            ' value alone. Examples: NULL then True gives 0; 7 then True stays 7; 7 then False
            ' gives NULL.
            If (Not value) Then SetColumnValue(Columns.Fk_Vencimento, Nothing) Else If ((value) And (Not val.HasValue)) Then SetColumnValue(Columns.Fk_Vencimento, 0)
        End Set
    End Property

    <XmlAttribute("AnoMesReferencia")> _
    Public Property AnoMesReferencia() As String
        Get
            ' String columns have no HasValue companion; the getter hands back whatever the base
            ' record holds for the column.
            Return GetColumnValue(Of String)(Columns.AnoMesReferencia)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AnoMesReferencia, value)
        End Set
    End Property

    <XmlAttribute("NumeroDias")> _
    Public Property NumeroDias() As Double
        Get
            Dim val As Double? = GetColumnValue(Of Double?)(Columns.NumeroDias)
            ' NULL reads as 0.0, the same as a stored zero; NumeroDiasHasValue distinguishes them.
            If (Not val.HasValue) Then Return 0.0
            Return val.Value
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NumeroDias, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumeroDiasHasValue() As Boolean
        Get
            Dim val As Double? = GetColumnValue(Of Double?)(Columns.NumeroDias)
            If (Not val.HasValue) Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            Dim val As Double? = GetColumnValue(Of Double?)(Columns.NumeroDias)
            ' Follows the same rule as Fk_VencimentoHasValue: True on a NULL column stores 0, and
            ' False stores NULL.
            If (Not value) Then SetColumnValue(Columns.NumeroDias, Nothing) Else If ((value) And (Not val.HasValue)) Then SetColumnValue(Columns.NumeroDias, 0)
        End Set
    End Property

    <XmlAttribute("SinalDias")> _
    Public Property SinalDias() As String
        Get
            Return GetColumnValue(Of String)(Columns.SinalDias)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.SinalDias, value)
        End Set
    End Property

    <XmlAttribute("TipoRemuneracao")> _
    Public Property TipoRemuneracao() As String
        Get
            Return GetColumnValue(Of String)(Columns.TipoRemuneracao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TipoRemuneracao, value)
        End Set
    End Property

    <XmlAttribute("ValorAbono")> _
    Public Property ValorAbono() As Double
        Get
            Dim val As Double? = GetColumnValue(Of Double?)(Columns.ValorAbono)
            ' NULL reads as 0.0; use ValorAbonoHasValue to tell a missing amount from a zero one.
            If (Not val.HasValue) Then Return 0.0
            Return val.Value
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorAbono, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorAbonoHasValue() As Boolean
        Get
            Dim val As Double? = GetColumnValue(Of Double?)(Columns.ValorAbono)
            If (Not val.HasValue) Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            Dim val As Double? = GetColumnValue(Of Double?)(Columns.ValorAbono)
            ' True only fills a NULL with 0 and never overwrites an existing amount.
            If (Not value) Then SetColumnValue(Columns.ValorAbono, Nothing) Else If ((value) And (Not val.HasValue)) Then SetColumnValue(Columns.ValorAbono, 0)
        End Set
    End Property

    <XmlAttribute("SinalRemun")> _
    Public Property SinalRemun() As String
        Get
            Return GetColumnValue(Of String)(Columns.SinalRemun)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.SinalRemun, value)
        End Set
    End Property

    <XmlAttribute("TaxaAplicada")> _
    Public Property TaxaAplicada() As Double
        Get
            Dim val As Double? = GetColumnValue(Of Double?)(Columns.TaxaAplicada)
            ' NULL reads as 0.0, so a missing rate and a zero rate look the same here.
            If (Not val.HasValue) Then Return 0.0
            Return val.Value
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TaxaAplicada, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TaxaAplicadaHasValue() As Boolean
        Get
            Dim val As Double? = GetColumnValue(Of Double?)(Columns.TaxaAplicada)
            If (Not val.HasValue) Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            Dim val As Double? = GetColumnValue(Of Double?)(Columns.TaxaAplicada)
            ' False clears the rate to NULL; True on a NULL rate stores 0.
            If (Not value) Then SetColumnValue(Columns.TaxaAplicada, Nothing) Else If ((value) And (Not val.HasValue)) Then SetColumnValue(Columns.TaxaAplicada, 0)
        End Set
    End Property

    <XmlAttribute("ValorDesconto")> _
    Public Property ValorDesconto() As Double
        Get
            Dim val As Double? = GetColumnValue(Of Double?)(Columns.ValorDesconto)
            ' NULL reads as 0.0; ValorDescontoHasValue reports whether a value is actually stored.
            If (Not val.HasValue) Then Return 0.0
            Return val.Value
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorDesconto, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorDescontoHasValue() As Boolean
        Get
            Dim val As Double? = GetColumnValue(Of Double?)(Columns.ValorDesconto)
            If (Not val.HasValue) Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            Dim val As Double? = GetColumnValue(Of Double?)(Columns.ValorDesconto)
            ' True leaves an existing value unchanged and writes 0 only into a NULL column.
            If (Not value) Then SetColumnValue(Columns.ValorDesconto, Nothing) Else If ((value) And (Not val.HasValue)) Then SetColumnValue(Columns.ValorDesconto, 0)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            ' A NULL CreatedOn reads as the fixed DateTime built here, not as DateTime.MinValue;
            ' CreatedOnHasValue tells a real value from NULL.
            If (Not val.HasValue) Then Return New DateTime(1900, 1, 1)
            Return val.Value
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If (Not val.HasValue) Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            ' Setting True on a NULL column writes the same fixed date the getter returns for
            ' NULL, so both sides agree on that value.
            If (Not value) Then SetColumnValue(Columns.CreatedOn, Nothing) Else If ((value) And (Not val.HasValue)) Then SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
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
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            ' NULL reads as the same fixed date used for CreatedOn; ModifiedOnHasValue
            ' distinguishes it from a stored value.
            If (Not val.HasValue) Then Return New DateTime(1900, 1, 1)
            Return val.Value
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If (Not val.HasValue) Then Return False Else Return True
        End Get
        Set(ByVal value As Boolean)
            Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            ' False clears the column to NULL; True on a NULL column writes the fixed date.
            If (Not value) Then SetColumnValue(Columns.ModifiedOn, Nothing) Else If ((value) And (Not val.HasValue)) Then SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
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

#Region "ActiveRecord Support"

    ''' <summary>
    ''' Creates and saves a new row from the given values. The constructor applies defaults and
    ''' marks the record new, so Save inserts, and the database assigns the key. The Integer and
    ''' Double parameters cannot carry NULL, so those columns receive 0 or the value passed rather
    ''' than NULL.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Vencimento As Integer, ByVal varAnoMesReferencia As String, ByVal varNumeroDias As Double, ByVal varSinalDias As String, ByVal varTipoRemuneracao As String, ByVal varValorAbono As Double, ByVal varSinalRemun As String, ByVal varTaxaAplicada As Double, ByVal varValorDesconto As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New VencimentosDescontosSegSocial()

        ' Setting a value makes the column non-NULL, so Fk_VencimentoHasValue is True afterwards,
        ' even for 0.
        item.Fk_Vencimento = varFk_Vencimento

        item.AnoMesReferencia = varAnoMesReferencia

        item.NumeroDias = varNumeroDias

        item.SinalDias = varSinalDias

        item.TipoRemuneracao = varTipoRemuneracao

        item.ValorAbono = varValorAbono

        item.SinalRemun = varSinalRemun

        item.TaxaAplicada = varTaxaAplicada

        item.ValorDesconto = varValorDesconto

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' The user name passed to Save comes from the web request's user when an HttpContext
        ' exists, and otherwise from the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then item.Save(System.Web.HttpContext.Current.User.Identity.Name) Else item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
    End Sub

    ''' <summary>
    ''' Writes every column of the row identified by varPk_VencimentoDescontoSegSocial without
    ''' loading it first. Each column, including the audit fields, is overwritten with the value
    ''' passed, and none is written as NULL.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_VencimentoDescontoSegSocial As Integer, ByVal varFk_Vencimento As Integer, ByVal varAnoMesReferencia As String, ByVal varNumeroDias As Double, ByVal varSinalDias As String, ByVal varTipoRemuneracao As String, ByVal varValorAbono As Double, ByVal varSinalRemun As String, ByVal varTaxaAplicada As Double, ByVal varValorDesconto As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New VencimentosDescontosSegSocial()

        ' The key is the only value used to identify which existing row is written.
        item.Pk_VencimentoDescontoSegSocial = varPk_VencimentoDescontoSegSocial

        item.Fk_Vencimento = varFk_Vencimento

        item.AnoMesReferencia = varAnoMesReferencia

        item.NumeroDias = varNumeroDias

        item.SinalDias = varSinalDias

        item.TipoRemuneracao = varTipoRemuneracao

        item.ValorAbono = varValorAbono

        item.SinalRemun = varSinalRemun

        item.TaxaAplicada = varTaxaAplicada

        item.ValorDesconto = varValorDesconto

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' New() marked the record as new. Clearing IsNew makes Save update the row with this key
        ' instead of inserting a new one.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then item.Save(System.Web.HttpContext.Current.User.Identity.Name) Else item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
    End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Each accessor returns the column at a fixed index in Schema.Columns, following the order of
    ''' the Add calls in GetTableSchema. For example, index 0 is the primary key and index 3 is
    ''' NumeroDias, the fourth column added.
    ''' </summary>
    Public Shared ReadOnly Property Pk_VencimentoDescontoSegSocialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property AnoMesReferenciaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroDiasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property SinalDiasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property TipoRemuneracaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ValorAbonoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property SinalRemunColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property TaxaAplicadaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ValorDescontoColumn() As TableSchema.TableColumn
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

    ''' <summary>
    ''' Index 13 is the last of the fourteen columns added in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Holds the column name strings used with GetColumnValue and SetColumnValue. Each must spell
    ''' the same name as the ColumnName given in GetTableSchema, including the PK_ and FK_ prefixes.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic structure needs at least one instance member, and x is that member; the
        ''' column names themselves are shared fields.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_VencimentoDescontoSegSocial As String = "PK_VencimentoDescontoSegSocial"
        Public Shared Fk_Vencimento As String = "FK_Vencimento"
        Public Shared AnoMesReferencia As String = "AnoMesReferencia"
        Public Shared NumeroDias As String = "NumeroDias"
        Public Shared SinalDias As String = "SinalDias"
        Public Shared TipoRemuneracao As String = "TipoRemuneracao"
        Public Shared ValorAbono As String = "ValorAbono"
        Public Shared SinalRemun As String = "SinalRemun"
        Public Shared TaxaAplicada As String = "TaxaAplicada"
        Public Shared ValorDesconto As String = "ValorDesconto"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

#End Region
End Class
#End Region

End Namespace

' Maps the dbo table ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup, served by the
' SubSonicProviderImagens provider, onto a SubSonic ActiveRecord class and a matching ActiveList
' collection. Every constructor first builds the shared table schema through SetSQLProps, and the
' Schema property, the typed column accessors and CreateQuery all read that same cached schema.
' Typed properties read and write row values through GetColumnValue and SetColumnValue, keyed by
' the database column names held in the Columns structure. Companion HasValue properties expose
' NULL for the nullable columns. The shared Insert and Update methods fill a fresh instance and
' save it under the current user's name, while the collection's Filter narrows already loaded rows
' in memory against its stored where conditions.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Web
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization


Namespace LorroTix.DALIMAGENS
''' <summary>
''' Strongly-typed collection for the ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup class.
''' </summary>
<Serializable()> _
Partial Public Class ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrupCollection
    Inherits ActiveList(Of ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup, ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrupCollection)
    ''' <summary>
    ''' Removes, in place, each item that fails any of the collection's stored conditions, and
    ''' returns the same collection rather than a copy. Only Equals comparisons can remove an item;
    ''' a condition with any other comparison leaves every item in place. Example: loaded items with
    ''' Fk_Disciplina 4, 5 and NULL under one condition Fk_Disciplina = 5 leave only the item
    ''' holding 5.
    ''' </summary>
    Public Function Filter() As ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrupCollection
        ' Walks from the last index down to 0, so removing the current item never shifts an
        ' unvisited item into an index the loop has already passed.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup = Me(i)
            For Each where As SubSonic.Where In Me.wheres
                ' Reset for every condition, so a single failing condition is enough to drop the
                ' item regardless of the others.
                Dim remove As Boolean = False
                ' The condition's column name is used as a property name on this class, ignoring
                ' case. It must match a property's spelling apart from case, so the database
                ' spelling kept in Columns also works (FK_Disciplina there, Fk_Disciplina here).
                Dim [property] = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If [property].CanRead Then
                    ' The value comes through the typed getter, not the raw column, so a NULL
                    ' integer arrives as 0 and a NULL date as 1 January 1900; a condition of
                    ' Fk_Ano = 0 therefore also keeps rows whose Fk_Ano is NULL.
                    Dim val = [property].GetValue(item, Nothing)
                    Select Case where.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals on boxed values also compares their types, so the
                            ' condition's value must be an Integer for an Integer column; a Long 5
                            ' against an Integer 5 counts as a mismatch and removes the item.
                            If Not Object.Equals(val, where.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' The item is already gone, so checking the remaining conditions against it
                    ' would only attempt a second removal; leaving the inner loop moves straight
                    ' on to the next lower index.
                    Exit For
                End If
            Next
        Next
        ' Returning Me lets a caller chain further calls on the same, now smaller, list.
        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the 'ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup' table.
''' </summary>
<Serializable()> _
Partial Public Class ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup
    Inherits ActiveRecord(Of ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved row with the schema loaded and SetDefaults applied; MarkNew makes the
    ''' next Save insert rather than update.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub


    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults is used in place of SetDefaults; when False,
    ''' no defaults are applied at all before the row is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub


    ''' <summary>
    ''' Gives the key and parameter constructors the same defaulting step as the parameterless one,
    ''' ahead of their load.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are set before LoadByKey, and unlike the first two constructors this one does not
    ''' call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName is a database column name, so the spellings held in Columns (for example
    ''' FK_Escola) are the ones to pass.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called first by every constructor and by Schema; the actual build in GetTableSchema runs
    ''' only while IsSchemaInitialized is False, so repeated calls cost a single check.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on first access while BaseSchema is still Nothing, so shared members such
    ''' as CreateQuery and the typed column accessors work before any instance has been created.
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
    ''' Builds the column list once, then publishes it both as BaseSchema and in the provider's
    ''' schema collection. The order of the Columns.Add calls fixes each column's index, which the
    ''' typed column accessors rely on: the key is index 0 and ModifiedBy is index 11, so inserting
    ''' or reordering a column here shifts every accessor after it.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
            schema.Columns = New TableSchema.TableColumnCollection

            schema.SchemaName = "dbo"

            Dim colvarPk_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup.ColumnName = "PK_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup"
            colvarPk_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup.DataType = DbType.Int32
            colvarPk_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup.MaxLength = 0
            ' The database assigns this key, and Insert accordingly never sets it.
            colvarPk_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup.AutoIncrement = True
            ' The key is the only column declared non-nullable; every other column added below
            ' accepts NULL.
            colvarPk_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup.IsNullable = False
            colvarPk_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup.IsPrimaryKey = True
            colvarPk_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup.IsForeignKey = False
            colvarPk_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup.IsReadOnly = False
            schema.Columns.Add(colvarPk_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup)

            Dim colvarFk_Disciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Disciplina.ColumnName = "FK_Disciplina"
            colvarFk_Disciplina.DataType = DbType.Int32
            colvarFk_Disciplina.MaxLength = 0
            colvarFk_Disciplina.AutoIncrement = False
            colvarFk_Disciplina.IsNullable = True
            colvarFk_Disciplina.IsPrimaryKey = False
            colvarFk_Disciplina.IsForeignKey = False
            colvarFk_Disciplina.IsReadOnly = False
            schema.Columns.Add(colvarFk_Disciplina)

            Dim colvarFk_Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Ano.ColumnName = "FK_Ano"
            colvarFk_Ano.DataType = DbType.Int32
            colvarFk_Ano.MaxLength = 0
            colvarFk_Ano.AutoIncrement = False
            colvarFk_Ano.IsNullable = True
            colvarFk_Ano.IsPrimaryKey = False
            colvarFk_Ano.IsForeignKey = False
            colvarFk_Ano.IsReadOnly = False
            schema.Columns.Add(colvarFk_Ano)

            Dim colvarValor1P As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValor1P.ColumnName = "Valor1P"
            colvarValor1P.DataType = DbType.Int32
            colvarValor1P.MaxLength = 0
            colvarValor1P.AutoIncrement = False
            colvarValor1P.IsNullable = True
            colvarValor1P.IsPrimaryKey = False
            colvarValor1P.IsForeignKey = False
            colvarValor1P.IsReadOnly = False
            schema.Columns.Add(colvarValor1P)

            Dim colvarValor2P As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValor2P.ColumnName = "Valor2P"
            colvarValor2P.DataType = DbType.Int32
            colvarValor2P.MaxLength = 0
            colvarValor2P.AutoIncrement = False
            colvarValor2P.IsNullable = True
            colvarValor2P.IsPrimaryKey = False
            colvarValor2P.IsForeignKey = False
            colvarValor2P.IsReadOnly = False
            schema.Columns.Add(colvarValor2P)

            Dim colvarValor3P As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValor3P.ColumnName = "Valor3P"
            colvarValor3P.DataType = DbType.Int32
            colvarValor3P.MaxLength = 0
            colvarValor3P.AutoIncrement = False
            colvarValor3P.IsNullable = True
            colvarValor3P.IsPrimaryKey = False
            colvarValor3P.IsForeignKey = False
            colvarValor3P.IsReadOnly = False
            schema.Columns.Add(colvarValor3P)

            Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = DbType.Int32
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = True
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False
            schema.Columns.Add(colvarAnoLectivo)

            Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Escola.ColumnName = "FK_Escola"
            colvarFk_Escola.DataType = DbType.Int32
            colvarFk_Escola.MaxLength = 0
            colvarFk_Escola.AutoIncrement = False
            colvarFk_Escola.IsNullable = True
            colvarFk_Escola.IsPrimaryKey = False
            colvarFk_Escola.IsForeignKey = False
            colvarFk_Escola.IsReadOnly = False
            schema.Columns.Add(colvarFk_Escola)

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
            ' CreatedBy and ModifiedBy are the only non-Unicode string columns, each capped at 50
            ' characters; MaxLength stays 0 for the integer and date columns.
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

            ' Once BaseSchema is set, the Schema property stops calling SetSQLProps on later
            ' reads.
            BaseSchema = schema
            ' Add this TableSchema to the Schemas collection in the DataService class.
            DataService.Providers("SubSonicProviderImagens").AddSchema("ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup", schema)
        End If
    End Sub

#End Region
    ''' <summary>
    ''' Each call returns a new Query over the cached schema, so conditions added to one query do
    ''' not reach another.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#Region "Props"

    ''' <summary>
    ''' Read as a plain Integer with no NULL handling, since the key column is declared
    ''' non-nullable.
    ''' </summary>
    <XmlAttribute("Pk_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup")> _
    Public Property Pk_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup, value)
        End Set
    End Property

    ''' <summary>
    ''' A NULL column reads as 0, so a stored 0 and a NULL look the same here; Fk_DisciplinaHasValue
    ''' tells them apart. Setting any Integer always stores a non-NULL value.
    ''' </summary>
    <XmlAttribute("Fk_Disciplina")> _
    Public Property Fk_Disciplina() As Integer
        Get
            Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
            If Not resultValue Is Nothing Then
                Return resultValue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Disciplina, value)
        End Set
    End Property
    ''' <summary>
    ''' Getting reports whether the column is non-NULL. Setting False writes NULL; setting True
    ''' writes 0 only when the column is NULL and leaves an existing value untouched, so a stored 7
    ''' stays 7.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_DisciplinaHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
            If Not value Then
                SetColumnValue(Columns.Fk_Disciplina, Nothing)
            ElseIf value And Not resultValue.HasValue Then
                SetColumnValue(Columns.Fk_Disciplina, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same NULL-as-0 mapping as Fk_Disciplina; Fk_AnoHasValue distinguishes a real 0 from NULL.
    ''' </summary>
    <XmlAttribute("Fk_Ano")> _
    Public Property Fk_Ano() As Integer
        Get
            Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Ano)
            If Not resultValue Is Nothing Then
                Return resultValue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Ano, value)
        End Set
    End Property
    ''' <summary>
    ''' Follows the Fk_DisciplinaHasValue rules: False clears to NULL, True fills a NULL with 0 and
    ''' keeps any existing value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_AnoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Ano) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Ano)
            If Not value Then
                SetColumnValue(Columns.Fk_Ano, Nothing)
            ElseIf value And Not resultValue.HasValue Then
                SetColumnValue(Columns.Fk_Ano, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 0; Valor1PHasValue reports whether a value is actually stored.
    ''' </summary>
    <XmlAttribute("Valor1P")> _
    Public Property Valor1P() As Integer
        Get
            Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Valor1P)
            If Not resultValue Is Nothing Then
                Return resultValue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Valor1P, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Valor1PHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Valor1P) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Valor1P)
            If Not value Then
                SetColumnValue(Columns.Valor1P, Nothing)
            ElseIf value And Not resultValue.HasValue Then
                SetColumnValue(Columns.Valor1P, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 0; Valor2PHasValue reports whether a value is actually stored.
    ''' </summary>
    <XmlAttribute("Valor2P")> _
    Public Property Valor2P() As Integer
        Get
            Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Valor2P)
            If Not resultValue Is Nothing Then
                Return resultValue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Valor2P, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Valor2PHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Valor2P) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Valor2P)
            If Not value Then
                SetColumnValue(Columns.Valor2P, Nothing)
            ElseIf value And Not resultValue.HasValue Then
                SetColumnValue(Columns.Valor2P, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 0; Valor3PHasValue reports whether a value is actually stored.
    ''' </summary>
    <XmlAttribute("Valor3P")> _
    Public Property Valor3P() As Integer
        Get
            Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Valor3P)
            If Not resultValue Is Nothing Then
                Return resultValue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Valor3P, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Valor3PHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Valor3P) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Valor3P)
            If Not value Then
                SetColumnValue(Columns.Valor3P, Nothing)
            ElseIf value And Not resultValue.HasValue Then
                SetColumnValue(Columns.Valor3P, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 0, so the getter alone cannot show whether AnoLectivo was ever set;
    ''' AnoLectivoHasValue can.
    ''' </summary>
    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo() As Integer
        Get
            Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
            If Not resultValue Is Nothing Then
                Return resultValue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property AnoLectivoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
            If Not value Then
                SetColumnValue(Columns.AnoLectivo, Nothing)
            ElseIf value And Not resultValue.HasValue Then
                SetColumnValue(Columns.AnoLectivo, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 0; Fk_EscolaHasValue separates that from a stored 0.
    ''' </summary>
    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
            If Not resultValue Is Nothing Then
                Return resultValue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
            If Not value Then
                SetColumnValue(Columns.Fk_Escola, Nothing)
            ElseIf value And Not resultValue.HasValue Then
                SetColumnValue(Columns.Fk_Escola, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 1 January 1900 rather than DateTime.MinValue, so that date doubles as the
    ''' empty marker; CreatedOnHasValue tells a stored 1900-01-01 apart from NULL.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim resultValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not resultValue Is Nothing Then
                Return resultValue.Value
            Else
                Return New DateTime(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on a NULL column stores 1900-01-01, the same date the getter already returns
    ''' for NULL, so CreatedOn reads the same before and after while CreatedOnHasValue turns True.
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
            Dim resultValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not resultValue.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' No HasValue companion is needed, because a String can itself be Nothing.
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
            Dim resultValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not resultValue Is Nothing Then
                Return resultValue.Value
            Else
                Return New DateTime(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' False clears the column to NULL; True on a NULL column stores 1900-01-01 and leaves an
    ''' existing date as it is.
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
            Dim resultValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not resultValue.HasValue Then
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

#End Region

#Region "ForeignKey Properties"

#End Region
#Region "Inline Queries"
#End Region

    '''<summary>
    '''Inserts a record, can be used with the Object Query Builder
    '''</summary>
    Public Shared Sub Insert(ByVal varFk_Disciplina As Integer, ByVal varFk_Ano As Integer, ByVal varValor1P As Integer, ByVal varValor2P As Integer, ByVal varValor3P As Integer, ByVal varAnoLectivo As Integer, ByVal varFk_Escola As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        ' Integer and DateTime arguments cannot be Nothing, so every one of those columns is
        ' written with a value and none is left NULL; to store NULL, build an instance and use the
        ' HasValue setters before Save.
        Dim item As New ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup
        item.Fk_Disciplina = varFk_Disciplina
        item.Fk_Ano = varFk_Ano
        item.Valor1P = varValor1P
        item.Valor2P = varValor2P
        item.Valor3P = varValor3P
        item.AnoLectivo = varAnoLectivo
        item.Fk_Escola = varFk_Escola
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' Inside a web request the request user's name is passed to Save; outside one, the current
        ' thread's principal supplies the name.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    '''<summary>
    '''Updates a record, can be used with the Object Query Builder
    '''</summary>
    Public Shared Sub Update(ByVal varPk_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup As Integer, ByVal varFk_Disciplina As Integer, ByVal varFk_Ano As Integer, ByVal varValor1P As Integer, ByVal varValor2P As Integer, ByVal varValor3P As Integer, ByVal varAnoLectivo As Integer, ByVal varFk_Escola As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        ' Builds a detached instance instead of loading the existing row, so every column,
        ' including CreatedOn and CreatedBy, is overwritten with the arguments given.
        Dim item As New ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup
        item.Pk_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup = varPk_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup
        item.Fk_Disciplina = varFk_Disciplina
        item.Fk_Ano = varFk_Ano
        item.Valor1P = varValor1P
        item.Valor2P = varValor2P
        item.Valor3P = varValor3P
        item.AnoLectivo = varAnoLectivo
        item.Fk_Escola = varFk_Escola
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' The constructor marked the instance new, so without this line Save would insert another
        ' row instead of updating the one whose key was just assigned.
        item.IsNew = False

        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


#Region "Typed Columns"

    ''' <summary>
    ''' Returns the column by position, relying on the key being the first column added in
    ''' GetTableSchema; each accessor below takes the next index in that same order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrupColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Index 1 is FK_Disciplina, the second column added.
    ''' </summary>
    Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Valor1PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Valor2PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property Valor3PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    ''' <summary>
    ''' Index 11 is the last of the twelve columns added.
    ''' </summary>
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

#End Region
#Region "Columns Struct"
    Partial Public Structure Columns
        ''' <summary>
        ''' Every other member of this Structure is Shared, and a Visual Basic Structure must
        ''' declare at least one instance member, which this field provides.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' The values are database spellings, such as PK_ and FK_, and are what GetColumnValue and
        ''' SetColumnValue look up. They are Shared fields, not constants, so assigning to one at
        ''' run time would change the column name used by every property that reads it.
        ''' </summary>
        Public Shared Pk_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup As String = "PK_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup"
        Public Shared Fk_Disciplina As String = "FK_Disciplina"
        Public Shared Fk_Ano As String = "FK_Ano"
        Public Shared Valor1P As String = "Valor1P"
        Public Shared Valor2P As String = "Valor2P"
        Public Shared Valor3P As String = "Valor3P"
        Public Shared AnoLectivo As String = "AnoLectivo"
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure

#End Region
End Class
End Namespace

' Maps rows of the D_DisciplinaTurmaMISI table on the SubSonicProviderEnsinoBasico data service to
' objects through SubSonic's ActiveRecord and ActiveList bases. GetTableSchema builds the schema
' once, lazily, and every instance shares it; the constructors, the Schema property and the column
' accessors all pass through it, so column metadata exists before any value is read or written.
' Typed properties read and write values by the names in the Columns structure, and paired
' HasValue properties expose and control each nullable column's null state. Shared Insert and
' Update build a record from plain arguments and save it under the current user's name.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Strongly-typed collection for the DisciplinaTurmaMISI class.
''' </summary>
<Serializable()> _
Public Class DisciplinaTurmaMISICollection
    Inherits ActiveList(Of DisciplinaTurmaMISI, DisciplinaTurmaMISICollection)
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Removes, in place, every item that fails any Equals condition held in wheres, and returns
    ''' this same list rather than a filtered copy, so callers holding the list see the removals
    ''' too. Conditions with any other comparison never cause a removal, so an item that fails only
    ''' those is kept.
    ''' </summary>
    Public Function Filter() As DisciplinaTurmaMISICollection
        ' Walks from the last index down to zero so that removing an item shifts only positions
        ' already visited; with three items, removing index 2 leaves indexes 0 and 1 unchanged for
        ' the next passes.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As DisciplinaTurmaMISI = Me(i)
            ' The flag is reset for each condition, so one failing condition is enough to drop the
            ' item, giving AND semantics across all conditions.
            For Each filterWhere As Where In wheres
                Dim removeItem As Boolean = False
                ' The lookup ignores case, so a condition on column name "FK_Turma" finds the
                ' Fk_Turma property and "PK_DisciplinaTurmaMISI" finds Pk_DisciplinaTurmaMISI.
                Dim propInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(filterWhere.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If propInfo.CanRead Then
                    ' Nullable columns are read through their typed properties, so a null FK_Turma
                    ' is compared as 0 and a null CreatedOn as the getter's fallback date, not as
                    ' Nothing.
                    Dim val As Object = propInfo.GetValue(item, Nothing)
                    Select Case filterWhere.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares boxed values by type as well as value, so a
                            ' parameter holding a Long 5 does not match an Integer property
                            ' holding 5 and the item is removed.
                            If Not Object.Equals(val, filterWhere.ParameterValue) Then
                                removeItem = True
                            End If
                    End Select
                End If
                ' Leaving the condition loop right after removal prevents a second Remove of the
                ' same item when a later condition also fails.
                If removeItem Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class
''' <summary>
''' This is an ActiveRecord class which wraps the D_DisciplinaTurmaMISI table.
''' </summary>
<Serializable()> _
Public Class DisciplinaTurmaMISI
    Inherits ActiveRecord(Of DisciplinaTurmaMISI)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' A new record runs the shared schema setup, applies the defaults through InitSetDefaults and
    ''' is marked new, so a later Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls InitSetDefaults; ForceDefaults
    ''' runs only when the flag is True, and with False the record is marked new with no
    ''' default-setting call at all.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Kept as a separate step so the constructors that set defaults share one call before either
    ''' marking the record new or loading it from the database.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the record by primary key after defaults are set; a value found in the loaded row
    ''' replaces the default for that column.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching a single column, named as in the Columns structure, against the given
    ''' value instead of by primary key.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, and Schema calls it when BaseSchema is still Nothing, so
    ''' the table metadata is in place before any column access.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Lazy accessor: the first read triggers schema construction, and later reads return the
    ''' shared BaseSchema without rebuilding it.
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
        ' The IsSchemaInitialized guard makes construction run once, so repeated constructor calls
        ' do not rebuild the column list or register it with the provider again.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("D_DisciplinaTurmaMISI", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            ' Columns are added in a fixed order, and the Column accessors below read them back by
            ' position, so inserting, removing or reordering an Add here shifts every index from
            ' that point on.
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPkDisciplinaTurmaMisi As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPkDisciplinaTurmaMisi.ColumnName = "PK_DisciplinaTurmaMISI"
            colvarPkDisciplinaTurmaMisi.DataType = DbType.Int32
            colvarPkDisciplinaTurmaMisi.MaxLength = 0
            ' The key is generated by the database and is the only non-nullable column; Insert
            ' never assigns it, while Update must supply it to address the row.
            colvarPkDisciplinaTurmaMisi.AutoIncrement = True
            colvarPkDisciplinaTurmaMisi.IsNullable = False
            colvarPkDisciplinaTurmaMisi.IsPrimaryKey = True
            colvarPkDisciplinaTurmaMisi.IsForeignKey = False
            colvarPkDisciplinaTurmaMisi.IsReadOnly = False
            schemaTable.Columns.Add(colvarPkDisciplinaTurmaMisi)

            Dim colvarFkTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkTurma.ColumnName = "FK_Turma"
            colvarFkTurma.DataType = DbType.Int32
            colvarFkTurma.MaxLength = 0
            colvarFkTurma.AutoIncrement = False
            colvarFkTurma.IsNullable = True
            colvarFkTurma.IsPrimaryKey = False
            ' Columns named FK_ are described as plain integers here, with IsForeignKey False, so
            ' this schema records no relationship to other tables.
            colvarFkTurma.IsForeignKey = False
            colvarFkTurma.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkTurma)

            Dim colvarCodigoMISI As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCodigoMISI.ColumnName = "CodigoMISI"
            colvarCodigoMISI.DataType = DbType.Int32
            colvarCodigoMISI.MaxLength = 0
            colvarCodigoMISI.AutoIncrement = False
            colvarCodigoMISI.IsNullable = True
            colvarCodigoMISI.IsPrimaryKey = False
            colvarCodigoMISI.IsForeignKey = False
            colvarCodigoMISI.IsReadOnly = False
            schemaTable.Columns.Add(colvarCodigoMISI)

            Dim colvarPodeMexerCodMISI As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPodeMexerCodMISI.ColumnName = "PodeMexerCodMISI"
            colvarPodeMexerCodMISI.DataType = DbType.Boolean
            colvarPodeMexerCodMISI.MaxLength = 0
            colvarPodeMexerCodMISI.AutoIncrement = False
            colvarPodeMexerCodMISI.IsNullable = True
            colvarPodeMexerCodMISI.IsPrimaryKey = False
            colvarPodeMexerCodMISI.IsForeignKey = False
            colvarPodeMexerCodMISI.IsReadOnly = False
            schemaTable.Columns.Add(colvarPodeMexerCodMISI)

            Dim colvarParametroDisciplinaMISI As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarParametroDisciplinaMISI.ColumnName = "ParametroDisciplinaMISI"
            colvarParametroDisciplinaMISI.DataType = DbType.AnsiString
            ' String columns carry their maximum lengths, 255 here, 50 for the CreatedBy and
            ' ModifiedBy audit names and 4000 for Igefe; numeric, boolean and date columns use 0.
            colvarParametroDisciplinaMISI.MaxLength = 255
            colvarParametroDisciplinaMISI.AutoIncrement = False
            colvarParametroDisciplinaMISI.IsNullable = True
            colvarParametroDisciplinaMISI.IsPrimaryKey = False
            colvarParametroDisciplinaMISI.IsForeignKey = False
            colvarParametroDisciplinaMISI.IsReadOnly = False
            schemaTable.Columns.Add(colvarParametroDisciplinaMISI)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)

            Dim colvarFkMatrizCurricular As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkMatrizCurricular.ColumnName = "FK_MatrizCurricular"
            colvarFkMatrizCurricular.DataType = DbType.Int32
            colvarFkMatrizCurricular.MaxLength = 0
            colvarFkMatrizCurricular.AutoIncrement = False
            colvarFkMatrizCurricular.IsNullable = True
            colvarFkMatrizCurricular.IsPrimaryKey = False
            colvarFkMatrizCurricular.IsForeignKey = False
            colvarFkMatrizCurricular.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkMatrizCurricular)

            Dim colvarExportarParaMISI As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarExportarParaMISI.ColumnName = "ExportarParaMISI"
            colvarExportarParaMISI.DataType = DbType.Boolean
            colvarExportarParaMISI.MaxLength = 0
            colvarExportarParaMISI.AutoIncrement = False
            colvarExportarParaMISI.IsNullable = True
            colvarExportarParaMISI.IsPrimaryKey = False
            colvarExportarParaMISI.IsForeignKey = False
            colvarExportarParaMISI.IsReadOnly = False
            schemaTable.Columns.Add(colvarExportarParaMISI)

            Dim colvarIgefe As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarIgefe.ColumnName = "Igefe"
            colvarIgefe.DataType = DbType.AnsiString
            colvarIgefe.MaxLength = 4000
            colvarIgefe.AutoIncrement = False
            colvarIgefe.IsNullable = True
            colvarIgefe.IsPrimaryKey = False
            colvarIgefe.IsForeignKey = False
            colvarIgefe.IsReadOnly = False
            schemaTable.Columns.Add(colvarIgefe)

            Dim colvarAppItem As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAppItem.ColumnName = "AppItem"
            colvarAppItem.DataType = DbType.Int32
            colvarAppItem.MaxLength = 0
            colvarAppItem.AutoIncrement = False
            colvarAppItem.IsNullable = True
            colvarAppItem.IsPrimaryKey = False
            colvarAppItem.IsForeignKey = False
            colvarAppItem.IsReadOnly = False
            schemaTable.Columns.Add(colvarAppItem)

            Dim colvarFkNivel As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkNivel.ColumnName = "FK_Nivel"
            colvarFkNivel.DataType = DbType.Int32
            colvarFkNivel.MaxLength = 0
            colvarFkNivel.AutoIncrement = False
            colvarFkNivel.IsNullable = True
            colvarFkNivel.IsPrimaryKey = False
            colvarFkNivel.IsForeignKey = False
            colvarFkNivel.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkNivel)

            ' BaseSchema is set before the provider registration, so the schema becomes visible to
            ' this class and to the provider under the table name in that order.
            BaseSchema = schemaTable
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_DisciplinaTurmaMISI", schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Starts a SubSonic Query on this table's schema, forcing schema construction first through
    ''' the Schema property.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    <XmlAttribute("Pk_DisciplinaTurmaMISI")> _
    Public Property Pk_DisciplinaTurmaMISI() As Integer
        Get
            ' Read as a plain Integer because the key column is declared non-nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_DisciplinaTurmaMISI)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_DisciplinaTurmaMISI, value)
        End Set
    End Property

    <XmlAttribute("Fk_Turma")> _
    Public Property Fk_Turma() As Integer
        Get
            ' A null FK_Turma is returned as 0, so the getter alone cannot tell a null column from
            ' a stored 0; Fk_TurmaHasValue makes that distinction.
            Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
            If Not current.HasValue Then
                Return 0
            Else
                Return current.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Turma, value)
        End Set
    End Property

    ''' <summary>
    ''' Reports whether FK_Turma holds a non-null value, independent of the 0 fallback the Fk_Turma
    ''' getter returns.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_TurmaHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes a database null; setting True only matters when the column is
            ' null, where it writes 0, and a column already holding 7 keeps 7 rather than being
            ' reset.
            Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
            If Not value Then
                SetColumnValue(Columns.Fk_Turma, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.Fk_Turma, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CodigoMISI")> _
    Public Property CodigoMISI() As Integer
        Get
            ' Same null handling as Fk_Turma: a null CodigoMISI reads as 0.
            Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodigoMISI)
            If Not current.HasValue Then
                Return 0
            Else
                Return current.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.CodigoMISI, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CodigoMISIHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.CodigoMISI).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False stores null; True stores 0 only if the value is currently null, so an existing
            ' code is never overwritten.
            Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodigoMISI)
            If Not value Then
                SetColumnValue(Columns.CodigoMISI, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.CodigoMISI, 0)
            End If
        End Set
    End Property

    <XmlAttribute("PodeMexerCodMISI")> _
    Public Property PodeMexerCodMISI() As Boolean
        Get
            ' A null PodeMexerCodMISI reads as False, which makes null and stored False
            ' indistinguishable without PodeMexerCodMISIHasValue.
            Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeMexerCodMISI)
            If Not current.HasValue Then
                Return False
            Else
                Return current.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.PodeMexerCodMISI, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property PodeMexerCodMISIHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeMexerCodMISI).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' True turns a null into False and leaves an existing True or False untouched; False
            ' always clears to null.
            Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeMexerCodMISI)
            If Not value Then
                SetColumnValue(Columns.PodeMexerCodMISI, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.PodeMexerCodMISI, False)
            End If
        End Set
    End Property

    <XmlAttribute("ParametroDisciplinaMISI")> _
    Public Property ParametroDisciplinaMISI() As String
        Get
            ' Returned as stored, with no fallback substitution, unlike the nullable value-type
            ' properties.
            Return GetColumnValue(Of String)(Columns.ParametroDisciplinaMISI)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ParametroDisciplinaMISI, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null CreatedOn is reported as a fixed fallback DateTime built here, so callers
            ' comparing against that value cannot tell it from a stored one without
            ' CreatedOnHasValue.
            Dim result As DateTime
            Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not current.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = current.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a null CreatedOn writes the same fallback DateTime the getter
            ' returns, so the getter's result is unchanged but the column becomes non-null on
            ' save.
            Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' Audit name column limited to 50 characters by the schema; no trimming happens here.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim result As DateTime
            ' Same fallback rule as CreatedOn: a null ModifiedOn reads as the fixed fallback
            ' DateTime.
            Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not current.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = current.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Mirrors CreatedOnHasValue: False clears to null, True on a null column stores the
            ' getter's fallback date.
            Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not current.HasValue Then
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

    <XmlAttribute("Fk_MatrizCurricular")> _
    Public Property Fk_MatrizCurricular() As Integer
        Get
            ' A null FK_MatrizCurricular reads as 0.
            Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MatrizCurricular)
            If Not current.HasValue Then
                Return 0
            Else
                Return current.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_MatrizCurricular, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_MatrizCurricularHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MatrizCurricular).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes null; True writes 0 only when the column is null.
            Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MatrizCurricular)
            If Not value Then
                SetColumnValue(Columns.Fk_MatrizCurricular, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.Fk_MatrizCurricular, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ExportarParaMISI")> _
    Public Property ExportarParaMISI() As Boolean
        Get
            ' A null ExportarParaMISI reads as False.
            Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ExportarParaMISI)
            If Not current.HasValue Then
                Return False
            Else
                Return current.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.ExportarParaMISI, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ExportarParaMISIHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.ExportarParaMISI).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' True on a null column stores False rather than True, so this only marks the value as
            ' present without changing what the getter returns.
            Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ExportarParaMISI)
            If Not value Then
                SetColumnValue(Columns.ExportarParaMISI, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.ExportarParaMISI, False)
            End If
        End Set
    End Property

    <XmlAttribute("Igefe")> _
    Public Property Igefe() As String
        Get
            ' Returned as stored; the schema allows up to 4000 characters.
            Return GetColumnValue(Of String)(Columns.Igefe)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Igefe, value)
        End Set
    End Property

    <XmlAttribute("AppItem")> _
    Public Property AppItem() As Integer
        Get
            ' A null AppItem reads as 0.
            Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AppItem)
            If Not current.HasValue Then
                Return 0
            Else
                Return current.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AppItem, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AppItemHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.AppItem).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes null; True writes 0 only when the column is null, so an existing
            ' AppItem survives.
            Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AppItem)
            If Not value Then
                SetColumnValue(Columns.AppItem, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.AppItem, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Nivel")> _
    Public Property Fk_Nivel() As Integer
        Get
            ' A null FK_Nivel reads as 0, the last nullable integer following this pattern.
            Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Nivel)
            If Not current.HasValue Then
                Return 0
            Else
                Return current.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Nivel, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_NivelHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Nivel).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Same rule as the other HasValue setters: clearing writes null, marking present on a
            ' null column writes 0.
            Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Nivel)
            If Not value Then
                SetColumnValue(Columns.Fk_Nivel, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.Fk_Nivel, 0)
            End If
        End Set
    End Property

#End Region

#Region "Shared Methods"

    ''' <summary>
    ''' Every argument is a non-nullable type, so this path can never store null in a nullable
    ''' integer, boolean or date column; passing 0 for varFk_Turma writes 0, not null, and a null
    ''' column needs a record instance with the HasValue setters instead.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Turma As Integer, ByVal varCodigoMISI As Integer, ByVal varPodeMexerCodMISI As Boolean, ByVal varParametroDisciplinaMISI As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_MatrizCurricular As Integer, ByVal varExportarParaMISI As Boolean, ByVal varIgefe As String, ByVal varAppItem As Integer, ByVal varFk_Nivel As Integer)
        ' The parameterless constructor marks the record new, so Save below inserts and the
        ' database generates the primary key.
        Dim item As DisciplinaTurmaMISI = New DisciplinaTurmaMISI()
        item.Fk_Turma = varFk_Turma
        item.CodigoMISI = varCodigoMISI
        item.PodeMexerCodMISI = varPodeMexerCodMISI
        item.ParametroDisciplinaMISI = varParametroDisciplinaMISI
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.Fk_MatrizCurricular = varFk_MatrizCurricular
        item.ExportarParaMISI = varExportarParaMISI
        item.Igefe = varIgefe
        item.AppItem = varAppItem
        item.Fk_Nivel = varFk_Nivel
        ' The audit user is taken from the web request when one exists, otherwise from the current
        ' thread's principal, so the same call works from both web pages and background code.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


    ''' <summary>
    ''' Builds a fresh record rather than loading the row, so every column is overwritten with the
    ''' supplied values, including CreatedOn and CreatedBy; a column cannot be left unchanged or set
    ''' to null through this method.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_DisciplinaTurmaMISI As Integer, ByVal varFk_Turma As Integer, ByVal varCodigoMISI As Integer, ByVal varPodeMexerCodMISI As Boolean, ByVal varParametroDisciplinaMISI As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_MatrizCurricular As Integer, ByVal varExportarParaMISI As Boolean, ByVal varIgefe As String, ByVal varAppItem As Integer, ByVal varFk_Nivel As Integer)
        Dim item As DisciplinaTurmaMISI = New DisciplinaTurmaMISI()
        ' The key must identify an existing row, since it is the only thing tying this new object
        ' to the stored record.
        item.Pk_DisciplinaTurmaMISI = varPk_DisciplinaTurmaMISI
        item.Fk_Turma = varFk_Turma
        item.CodigoMISI = varCodigoMISI
        item.PodeMexerCodMISI = varPodeMexerCodMISI
        item.ParametroDisciplinaMISI = varParametroDisciplinaMISI
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.Fk_MatrizCurricular = varFk_MatrizCurricular
        item.ExportarParaMISI = varExportarParaMISI
        item.Igefe = varIgefe
        item.AppItem = varAppItem
        item.Fk_Nivel = varFk_Nivel
        ' Clearing the new flag set by the constructor makes Save treat the record as existing
        ' rather than new, so it updates the row with the given key instead of inserting one.
        item.IsNew = False
        ' Same audit-user selection as Insert: the web request user when a request exists,
        ' otherwise the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' The positional accessors depend on the Add order in GetTableSchema: index 0 is the primary
    ''' key and index 13 is FK_Nivel.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DisciplinaTurmaMISIColumn() As TableSchema.TableColumn
        Get
            ' Reading Schema here builds the schema on first use, so these accessors work even
            ' before any instance exists.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoMISIColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property PodeMexerCodMISIColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property ParametroDisciplinaMISIColumn() As TableSchema.TableColumn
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

    Public Shared ReadOnly Property Fk_MatrizCurricularColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ExportarParaMISIColumn() As TableSchema.TableColumn
        Get
            ' Index 10 matches the eleventh Add in GetTableSchema; a column added ahead of it
            ' would make this return a different column.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property IgefeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property AppItemColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_NivelColumn() As TableSchema.TableColumn
        Get
            ' Last index; the schema adds exactly fourteen columns, so 13 is the highest valid
            ' position.
            Return Schema.Columns(13)
        End Get
    End Property

    ''' <summary>
    ''' Central list of database column names used by every property getter and setter, by
    ''' LoadByParam callers and by Filter conditions; each value must match the ColumnName given in
    ''' GetTableSchema.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        ''' <summary>
        ''' The stored string keeps the database's upper-case prefix while the member name does not,
        ''' and lookups by these strings must use the database spelling.
        ''' </summary>
        Public Shared Pk_DisciplinaTurmaMISI As String = "PK_DisciplinaTurmaMISI"
        Public Shared Fk_Turma As String = "FK_Turma"
        Public Shared CodigoMISI As String = "CodigoMISI"
        Public Shared PodeMexerCodMISI As String = "PodeMexerCodMISI"

        Public Shared ParametroDisciplinaMISI As String = "ParametroDisciplinaMISI"

        Public Shared CreatedOn As String = "CreatedOn"

        Public Shared CreatedBy As String = "CreatedBy"

        Public Shared ModifiedOn As String = "ModifiedOn"

        Public Shared ModifiedBy As String = "ModifiedBy"

        ''' <summary>
        ''' Database spelling is FK_MatrizCurricular; Filter still finds the Fk_MatrizCurricular
        ''' property because its lookup ignores case.
        ''' </summary>
        Public Shared Fk_MatrizCurricular As String = "FK_MatrizCurricular"

        Public Shared ExportarParaMISI As String = "ExportarParaMISI"

        Public Shared Igefe As String = "Igefe"

        Public Shared AppItem As String = "AppItem"

        ''' <summary>
        ''' Matches the last column added to the schema and the highest positional index used by
        ''' Fk_NivelColumn.
        ''' </summary>
        Public Shared Fk_Nivel As String = "FK_Nivel"


    End Structure
#End Region
End Class
End Namespace

' Maps the S_Ausencia table for SubSonic. AusenciaCollection holds rows and can prune them in
' memory, and Ausencia is one row whose typed properties read and write column values by the names
' in its Columns structure. The table schema is built once, on first construction or first Schema
' access, and registered with the SubSonicProviderEFA provider so queries can resolve it. The
' positional *Column accessors depend on the order in which GetTableSchema adds columns. Insert
' and Update are shared shortcuts that build a record and save it under the current user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALEducacaoFormacaoAdultos
''' <summary>
''' Strongly-typed collection for the Ausencia class.
''' </summary>
<Serializable()> _
Public Class AusenciaCollection
    Inherits ActiveList(Of Ausencia, AusenciaCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Prunes this collection in place against its wheres and returns the same instance, not a
    ''' copy. Only Equals conditions can remove an item, and any other Comparison leaves it alone.
    ''' Conditions combine as AND, so an item stays only if it matches every Equals condition.
    ''' </summary>
    Public Function Filter() As AusenciaCollection
        ' Walks from the last index down so removing the current item never shifts an index still
        ' to be visited. Example: with three items and Fk_Aluno = 7, i runs 2, 1, 0, and removing
        ' the item at 2 leaves 0 and 1 where they were. An empty collection starts at -1 and the
        ' loop does not run.
        Dim i As Integer = Me.Count() - 1

        Do While (i > -1)
            Dim o As Ausencia = Me(i)
            For Each w As Where In wheres
                Dim bDelete As Boolean = False

                ' The condition's column name is looked up as a property name on the record, so it
                ' must match one exactly, such as Fk_Aluno.
                Dim propinfo As System.Reflection.PropertyInfo = o.GetType().GetProperty(w.ColumnName)
                If propinfo.CanRead Then
                    Dim val As Object = propinfo.GetValue(o, Nothing)
                    Select Case w.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares the boxed values by type as well as value, so
                            ' a stored Integer 5 against a Long 5 counts as unequal and the item
                            ' is removed.
                            If Not Object.Equals(val, w.ParameterValue) Then
                                bDelete = True
                            End If
                    End Select
                End If

                If bDelete Then
                    ' Once the item is gone, no further conditions are checked, so it is removed
                    ' at most once.
                    Me.Remove(o)
                    Exit For
                End If
            Next
            i -= 1
        Loop

        Return Me
    End Function


End Class
''' <summary>
''' This is an ActiveRecord class which wraps the S_Ausencia table.
''' </summary>
<Serializable()> _
Public Class Ausencia
    Inherits ActiveRecord(Of Ausencia)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' The schema comes first, then the default values, then the new-record mark, which lets a
    ''' later Save insert the row.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Skips SetDefaults. When useDatabaseDefaults is True it calls ForceDefaults instead, and when
    ''' it is False no defaults are applied before marking the row new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any column, such as Columns.Fk_Aluno, and its value instead of by primary key.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the shared schema on first use, so static callers such as CreateQuery and the *Column
    ''' accessors work before any instance exists.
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
        ' The IsSchemaInitialized guard means the table is defined and registered with the
        ' provider only once, however many records are constructed.
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("S_Ausencia", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_Ausencia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The primary key is AutoIncrement, so the database supplies its value, which is why
            ' Insert never assigns Pk_Ausencia.
            colvarPk_Ausencia.ColumnName = "Pk_Ausencia"
            colvarPk_Ausencia.DataType = DbType.Int32
            colvarPk_Ausencia.MaxLength = 0
            colvarPk_Ausencia.AutoIncrement = True
            colvarPk_Ausencia.IsNullable = False
            colvarPk_Ausencia.IsPrimaryKey = True
            colvarPk_Ausencia.IsForeignKey = False
            colvarPk_Ausencia.IsReadOnly = False
            schema.Columns.Add(colvarPk_Ausencia)

            Dim colvarFk_Aluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Fk_Aluno and Fk_Sumario are required integers with IsForeignKey False, so this class
            ' has no navigation properties for them.
            colvarFk_Aluno.ColumnName = "Fk_Aluno"
            colvarFk_Aluno.DataType = DbType.Int32
            colvarFk_Aluno.MaxLength = 0
            colvarFk_Aluno.AutoIncrement = False
            colvarFk_Aluno.IsNullable = False
            colvarFk_Aluno.IsPrimaryKey = False
            colvarFk_Aluno.IsForeignKey = False
            colvarFk_Aluno.IsReadOnly = False
            schema.Columns.Add(colvarFk_Aluno)

            Dim colvarFk_Sumario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Sumario.ColumnName = "Fk_Sumario"
            colvarFk_Sumario.DataType = DbType.Int32
            colvarFk_Sumario.MaxLength = 0
            colvarFk_Sumario.AutoIncrement = False
            colvarFk_Sumario.IsNullable = False
            colvarFk_Sumario.IsPrimaryKey = False
            colvarFk_Sumario.IsForeignKey = False
            colvarFk_Sumario.IsReadOnly = False
            schema.Columns.Add(colvarFk_Sumario)

            Dim colvarHorasAusencia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarHorasAusencia.ColumnName = "HorasAusencia"
            ' HorasAusencia is held as non-null text of at most 50 characters, not as a number.
            colvarHorasAusencia.DataType = DbType.AnsiString
            colvarHorasAusencia.MaxLength = 50
            colvarHorasAusencia.AutoIncrement = False
            colvarHorasAusencia.IsNullable = False
            colvarHorasAusencia.IsPrimaryKey = False
            colvarHorasAusencia.IsForeignKey = False
            colvarHorasAusencia.IsReadOnly = False
            schema.Columns.Add(colvarHorasAusencia)

            Dim colvarJustificada As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarJustificada.ColumnName = "Justificada"
            ' Justificada and Recuperada are the only nullable columns, and their properties below
            ' report NULL through separate HasValue flags.
            colvarJustificada.DataType = DbType.Boolean
            colvarJustificada.MaxLength = 0
            colvarJustificada.AutoIncrement = False
            colvarJustificada.IsNullable = True
            colvarJustificada.IsPrimaryKey = False
            colvarJustificada.IsForeignKey = False
            colvarJustificada.IsReadOnly = False
            schema.Columns.Add(colvarJustificada)

            Dim colvarRecuperada As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRecuperada.ColumnName = "Recuperada"
            colvarRecuperada.DataType = DbType.Boolean
            colvarRecuperada.MaxLength = 0
            colvarRecuperada.AutoIncrement = False
            colvarRecuperada.IsNullable = True
            colvarRecuperada.IsPrimaryKey = False
            colvarRecuperada.IsForeignKey = False
            colvarRecuperada.IsReadOnly = False
            schema.Columns.Add(colvarRecuperada)


            ' The Schema property and every positional *Column accessor read the schema from
            ' BaseSchema, so the add order above fixes their indexes.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEFA").AddSchema("S_Ausencia", schema)
        End If
    End Sub

    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function


#End Region

#Region "Props"

    <XmlAttribute("Pk_Ausencia")> _
    Public Property Pk_Ausencia() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Ausencia)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Ausencia, value)
        End Set
    End Property

    <XmlAttribute("Fk_Aluno")> _
    Public Property Fk_Aluno() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Aluno)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Aluno, value)
        End Set
    End Property

    <XmlAttribute("Fk_Sumario")> _
    Public Property Fk_Sumario() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Sumario)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Sumario, value)
        End Set
    End Property

    <XmlAttribute("HorasAusencia")> _
    Public Property HorasAusencia() As String
        Get
            Return GetColumnValue(Of String)(Columns.HorasAusencia)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.HorasAusencia, value)
        End Set
    End Property

    <XmlAttribute("Justificada")> _
    Public Property Justificada() As Boolean
        Get
            ' A NULL Justificada reads as False, so this getter cannot tell NULL from a stored
            ' False, while JustificadaHasValue can.
            Dim tempVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Justificada)
            If Not tempVal.HasValue Then
                Return False
            Else
                Return tempVal.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Justificada, value)
        End Set
    End Property
    ''' <summary>
    ''' XmlIgnore keeps this flag out of XML, which carries only the Justificada attribute.
    ''' </summary>
    <XmlIgnore()> _
    Public Property JustificadaHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.Justificada) IsNot Nothing, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column to NULL. True fills a NULL with False but leaves a stored
            ' True or False untouched. Example: from NULL, setting this to True gives Justificada
            ' False and HasValue True.
            Dim tempVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Justificada)
            If Not value Then
                SetColumnValue(Columns.Justificada, Nothing)
            Else
                If value And tempVal Is Nothing Then
                    SetColumnValue(Columns.Justificada, False)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Recuperada")> _
    Public Property Recuperada() As Boolean
        Get
            ' Reads NULL as False in the same way as Justificada, and RecuperadaHasValue reports
            ' whether a value is stored.
            Dim tempVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Recuperada)
            If Not tempVal.HasValue Then
                Return False
            Else
                Return tempVal.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Recuperada, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property RecuperadaHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.Recuperada) IsNot Nothing, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' Behaves like JustificadaHasValue: False writes NULL, and True writes False only when
            ' the column is NULL.
            Dim tempVal As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Recuperada)
            If Not value Then
                SetColumnValue(Columns.Recuperada, Nothing)
            Else
                If value And tempVal Is Nothing Then
                    SetColumnValue(Columns.Recuperada, False)
                End If
            End If
        End Set
    End Property

#End Region

#Region "Methods"
'No foreign key tables defined (0)


'No ManyToMany tables defined (0)


#End Region

    ''' <summary>
    ''' Creates and saves a row in one call. Because both flags are plain Booleans, this shortcut
    ''' always stores a value and cannot write NULL into Justificada or Recuperada.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Aluno As Integer, ByVal varFk_Sumario As Integer, ByVal varHorasAusencia As String, ByVal varJustificada As Boolean, ByVal varRecuperada As Boolean)
        Dim item As New Ausencia()

        item.Fk_Aluno = varFk_Aluno
        item.Fk_Sumario = varFk_Sumario
        item.HorasAusencia = varHorasAusencia
        item.Justificada = varJustificada
        item.Recuperada = varRecuperada

        ' The save is attributed to the web request's user while a request is active, and
        ' otherwise to the current thread's principal, so it also works outside ASP.NET.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes the row identified by varPk_Ausencia without loading it first, so every value comes
    ''' from the arguments.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Ausencia As Integer, ByVal varFk_Aluno As Integer, ByVal varFk_Sumario As Integer, ByVal varHorasAusencia As String, ByVal varJustificada As Boolean, ByVal varRecuperada As Boolean)
        Dim item As New Ausencia()

        item.Pk_Ausencia = varPk_Ausencia
        item.Fk_Aluno = varFk_Aluno
        item.Fk_Sumario = varFk_Sumario
        item.HorasAusencia = varHorasAusencia
        item.Justificada = varJustificada
        item.Recuperada = varRecuperada

        ' Clearing IsNew makes Save treat the record as existing and update the row with this key
        ' rather than inserting one.
        item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


#Region "Columns Struct"
    ''' <summary>
    ''' Indexes 0 to 5 in these accessors follow the add order in GetTableSchema, so inserting or
    ''' reordering a column there shifts every accessor below.
    ''' </summary>
    Public Shared ReadOnly Property Pk_AusenciaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_SumarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property HorasAusenciaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property JustificadaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property RecuperadaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    Public Structure Columns
        ''' <summary>
        ''' A VB Structure must declare at least one instance member, and this field exists only for
        ''' that.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_Ausencia As String = "Pk_Ausencia"
        Public Shared Fk_Aluno As String = "Fk_Aluno"
        Public Shared Fk_Sumario As String = "Fk_Sumario"
        Public Shared HorasAusencia As String = "HorasAusencia"
        Public Shared Justificada As String = "Justificada"
        Public Shared Recuperada As String = "Recuperada"

    End Structure

#End Region
End Class

End Namespace

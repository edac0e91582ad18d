' Maps one row of the VencRemunSuplementares table (database schema dbo) to a SubSonic
' ActiveRecord, with one typed property per column. The table definition is built once, on the
' first constructor call or the first read of Schema, and is then registered with the provider so
' queries can find it. The typed column accessors read that definition by position, and the
' Columns structure holds the names that the property getters and setters use as keys. Nullable
' columns appear as non-nullable values that fall back to 0 or 1 January 1900, and a matching
' HasValue property reads or writes the null state. The shared Insert and Update methods write
' every column in one call and save it under the current user's name.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization
Namespace LorroTix.DALVENC

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the VencRemunSuplementares table.
    ''' </summary>
    <Serializable> _
    Public Class VencRemunSuplementare
        Inherits ActiveRecord(Of VencRemunSuplementare)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record. The schema is prepared first because every later step works
        ''' on its columns. SetDefaults then fills column defaults, and MarkNew makes a later Save
        ''' insert a row instead of updating one.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Variant that skips InitSetDefaults. With True, ForceDefaults is applied instead. With
        ''' False, no defaults are applied at all before the record is marked new, so every column
        ''' starts unset.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' The single path through which the defaulting constructors call SetDefaults. The
        ''' constructor taking useDatabaseDefaults deliberately does not go through it.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key, the ID column. Defaults are applied first and
        ''' then the load runs. Unlike the first two constructors, MarkNew is not called here, so
        ''' the record's state is left to LoadByKey.
        ''' </summary>
        Public Sub New(keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by matching a single column instead of the key. columnName should be one of the
        ''' names in the Columns structure, for example Columns.IDFuncionario with a funcionario ID
        ''' as columnValue.
        ''' </summary>
        Public Sub New(columnName As String, columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared entry point called by every constructor and by the Schema property. It only
        ''' delegates to GetTableSchema, which does nothing once the schema exists, so repeated
        ''' calls cost only a flag check.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor  "
        ''' <summary>
        ''' Builds the table definition the first time it is read. This lets shared callers such as
        ''' CreateQuery and the typed column accessors work even before any instance has been
        ''' constructed.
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
        ''' Columns.Add calls fixes the indexes 0 to 16 that the typed column accessors rely on. A
        ''' new column must be appended after DeletedBy, or those indexes must be renumbered. The
        ''' provider name appears twice, in the instance lookup and in AddSchema, and both must stay
        ''' identical.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("VencRemunSuplementares", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                schema.Columns = New TableSchema.TableColumnCollection()
                ' Sets the database schema that owns the table to dbo.
                schema.SchemaName = "dbo"
                'columns

                Dim colvarId As New TableSchema.TableColumn(schema)
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                ' ID is the only auto-increment, non-nullable primary key column. Its value comes
                ' from the database, which is why Insert never assigns Id.
                colvarId.AutoIncrement = True
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False

                ' Being added first, ID takes position 0, which is the index IdColumn returns.
                schema.Columns.Add(colvarId)

                Dim colvarIDVencimento As New TableSchema.TableColumn(schema)
                colvarIDVencimento.ColumnName = "IDVencimento"
                colvarIDVencimento.DataType = DbType.Int32
                colvarIDVencimento.MaxLength = 0
                colvarIDVencimento.AutoIncrement = False
                ' From this column onward every column is declared nullable. Each matching
                ' property therefore maps null to a fallback value and has a HasValue companion
                ' for the null state.
                colvarIDVencimento.IsNullable = True
                colvarIDVencimento.IsPrimaryKey = False
                colvarIDVencimento.IsForeignKey = False
                colvarIDVencimento.IsReadOnly = False

                schema.Columns.Add(colvarIDVencimento)

                Dim colvarIDFuncionario As New TableSchema.TableColumn(schema)
                colvarIDFuncionario.ColumnName = "IDFuncionario"
                colvarIDFuncionario.DataType = DbType.Int32
                colvarIDFuncionario.MaxLength = 0
                colvarIDFuncionario.AutoIncrement = False
                colvarIDFuncionario.IsNullable = True
                colvarIDFuncionario.IsPrimaryKey = False
                colvarIDFuncionario.IsForeignKey = False
                colvarIDFuncionario.IsReadOnly = False

                schema.Columns.Add(colvarIDFuncionario)

                Dim colvarAnoCivil As New TableSchema.TableColumn(schema)
                colvarAnoCivil.ColumnName = "AnoCivil"
                colvarAnoCivil.DataType = DbType.Int32
                colvarAnoCivil.MaxLength = 0
                colvarAnoCivil.AutoIncrement = False
                colvarAnoCivil.IsNullable = True
                colvarAnoCivil.IsPrimaryKey = False
                colvarAnoCivil.IsForeignKey = False
                colvarAnoCivil.IsReadOnly = False

                schema.Columns.Add(colvarAnoCivil)

                Dim colvarMes As New TableSchema.TableColumn(schema)
                colvarMes.ColumnName = "Mes"
                colvarMes.DataType = DbType.Int32
                colvarMes.MaxLength = 0
                colvarMes.AutoIncrement = False
                colvarMes.IsNullable = True
                colvarMes.IsPrimaryKey = False
                colvarMes.IsForeignKey = False
                colvarMes.IsReadOnly = False

                schema.Columns.Add(colvarMes)

                Dim colvarTotal As New TableSchema.TableColumn(schema)
                colvarTotal.ColumnName = "Total"
                ' The six amount columns, Total through ValorFinalR, are stored as DbType.Double,
                ' so they carry binary floating-point rounding. For example, 0.1 + 0.2 reads back
                ' as 0.30000000000000004.
                colvarTotal.DataType = DbType.Double
                colvarTotal.MaxLength = 0
                colvarTotal.AutoIncrement = False
                colvarTotal.IsNullable = True
                colvarTotal.IsPrimaryKey = False
                colvarTotal.IsForeignKey = False
                colvarTotal.IsReadOnly = False

                schema.Columns.Add(colvarTotal)

                Dim colvarTotalR As New TableSchema.TableColumn(schema)
                colvarTotalR.ColumnName = "TotalR"
                colvarTotalR.DataType = DbType.Double
                colvarTotalR.MaxLength = 0
                colvarTotalR.AutoIncrement = False
                colvarTotalR.IsNullable = True
                colvarTotalR.IsPrimaryKey = False
                colvarTotalR.IsForeignKey = False
                colvarTotalR.IsReadOnly = False

                schema.Columns.Add(colvarTotalR)

                Dim colvarFaltas As New TableSchema.TableColumn(schema)
                colvarFaltas.ColumnName = "Faltas"
                colvarFaltas.DataType = DbType.Double
                colvarFaltas.MaxLength = 0
                colvarFaltas.AutoIncrement = False
                colvarFaltas.IsNullable = True
                colvarFaltas.IsPrimaryKey = False
                colvarFaltas.IsForeignKey = False
                colvarFaltas.IsReadOnly = False

                schema.Columns.Add(colvarFaltas)

                Dim colvarValorFinal As New TableSchema.TableColumn(schema)
                colvarValorFinal.ColumnName = "ValorFinal"
                colvarValorFinal.DataType = DbType.Double
                colvarValorFinal.MaxLength = 0
                colvarValorFinal.AutoIncrement = False
                colvarValorFinal.IsNullable = True
                colvarValorFinal.IsPrimaryKey = False
                colvarValorFinal.IsForeignKey = False
                colvarValorFinal.IsReadOnly = False

                schema.Columns.Add(colvarValorFinal)

                Dim colvarFaltasR As New TableSchema.TableColumn(schema)
                colvarFaltasR.ColumnName = "FaltasR"
                colvarFaltasR.DataType = DbType.Double
                colvarFaltasR.MaxLength = 0
                colvarFaltasR.AutoIncrement = False
                colvarFaltasR.IsNullable = True
                colvarFaltasR.IsPrimaryKey = False
                colvarFaltasR.IsForeignKey = False
                colvarFaltasR.IsReadOnly = False

                schema.Columns.Add(colvarFaltasR)

                Dim colvarValorFinalR As New TableSchema.TableColumn(schema)
                colvarValorFinalR.ColumnName = "ValorFinalR"
                colvarValorFinalR.DataType = DbType.Double
                colvarValorFinalR.MaxLength = 0
                colvarValorFinalR.AutoIncrement = False
                colvarValorFinalR.IsNullable = True
                colvarValorFinalR.IsPrimaryKey = False
                colvarValorFinalR.IsForeignKey = False
                colvarValorFinalR.IsReadOnly = False

                schema.Columns.Add(colvarValorFinalR)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                ' The three audit timestamps are DateTime columns. The properties show their null
                ' state as 1 January 1900.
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
                ' The three user-name columns are non-Unicode strings with a declared length of
                ' 100 characters. Names passed to Insert, Update or Save are held to that length
                ' by the schema.
                colvarCreatedBy.MaxLength = 100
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
                colvarModifiedBy.MaxLength = 100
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
                colvarDeletedBy.MaxLength = 100
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False

                schema.Columns.Add(colvarDeletedBy)

                ' Assigning BaseSchema only after all seventeen columns are added means the Schema
                ' property never returns a partly built definition from this method.
                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencRemunSuplementares", schema)
            End If
        End Sub



        ''' <summary>
        ''' Returns a query bound to this table. Reading Schema here builds the definition if no
        ''' instance or accessor has done so yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"
        ''' <summary>
        ''' Primary key value. Unlike the other Integer properties, it reads the column as a plain
        ''' Integer with no null fallback, because the schema declares ID non-nullable.
        ''' </summary>
        <XmlAttribute("Id")> _
        Public Property Id As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Id, value)
            End Set
        End Property

        ''' <summary>
        ''' A null column reads as 0, so a 0 from this getter does not prove the column holds 0;
        ''' IDVencimentoHasValue tells the two cases apart. Assigning any value, including 0, makes
        ''' the column non-null.
        ''' </summary>
        <XmlAttribute("IDVencimento")> _
        Public Property IDVencimento As Integer
            Get
                Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
                Return If(columnValue Is Nothing, 0, columnValue)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.IDVencimento, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports and controls whether IDVencimento is null. Setting False writes null. Setting
        ''' True writes 0 only when the column is null and leaves an existing value alone. Example:
        ''' with 42 stored, True keeps 42, then False writes null and the getter returns 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IDVencimentoHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim isValueHasValue As Boolean = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.IDVencimento, Nothing)
                ElseIf value = True And Not isValueHasValue Then
                    SetColumnValue(Columns.IDVencimento, CInt((0)))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same null-to-0 reading as IDVencimento. A caller that needs to know whether a
        ''' funcionario is linked at all must check IDFuncionarioHasValue rather than compare with
        ''' 0.
        ''' </summary>
        <XmlAttribute("IDFuncionario")> _
        Public Property IDFuncionario As Integer
            Get
                Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario)
                Return If(columnValue Is Nothing, 0, columnValue)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.IDFuncionario, value)
            End Set
        End Property

        ''' <summary>
        ''' Same three-way rule as IDVencimentoHasValue: False writes null, True fills 0 only over
        ''' null, and True over an existing value changes nothing.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IDFuncionarioHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim isValueHasValue As Boolean = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.IDFuncionario, Nothing)
                ElseIf value = True And Not isValueHasValue Then
                    SetColumnValue(Columns.IDFuncionario, CInt((0)))
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null year reads as 0, so without AnoCivilHasValue a stored 0 and a missing year look
        ''' the same. No range check is made, so any Integer is stored as given.
        ''' </summary>
        <XmlAttribute("AnoCivil")> _
        Public Property AnoCivil As Integer
            Get
                Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
                Return If(columnValue Is Nothing, 0, columnValue)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.AnoCivil, value)
            End Set
        End Property

        ''' <summary>
        ''' Controls the null state of AnoCivil with the same rules as the other HasValue
        ''' properties.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AnoCivilHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim isValueHasValue As Boolean = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.AnoCivil, Nothing)
                ElseIf value = True And Not isValueHasValue Then
                    SetColumnValue(Columns.AnoCivil, CInt((0)))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as AnoCivil. The setter checks no range, so a value such as 13 or -1 is
        ''' stored unchanged.
        ''' </summary>
        <XmlAttribute("Mes")> _
        Public Property Mes As Integer
            Get
                Dim columnValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
                Return If(columnValue Is Nothing, 0, columnValue)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Mes, value)
            End Set
        End Property

        ''' <summary>
        ''' Controls the null state of Mes. Setting True on a null column stores month 0, not a
        ''' valid month.
        ''' </summary>
        <XmlIgnore()> _
        Public Property MesHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Mes) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim isValueHasValue As Boolean = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Mes, Nothing)
                ElseIf value = True And Not isValueHasValue Then
                    SetColumnValue(Columns.Mes, CInt((0)))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Null reads as 0.0. No property derives one amount from another; each of the six Double
        ''' columns holds exactly what was last assigned.
        ''' </summary>
        <XmlAttribute("Total")> _
        Public Property Total As Double
            Get
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.Total)
                Return If(columnValue Is Nothing, 0, columnValue)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.Total, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting False writes null to Total. Setting True writes 0 only when Total is currently
        ''' null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TotalHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Total) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim isValueHasValue As Boolean = GetColumnValue(Of Nullable(Of Double))(Columns.Total) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Total, Nothing)
                ElseIf value = True And Not isValueHasValue Then
                    SetColumnValue(Columns.Total, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Separate amount column with the same null-to-0 reading as Total; it is not computed from
        ''' Total here.
        ''' </summary>
        <XmlAttribute("TotalR")> _
        Public Property TotalR As Double
            Get
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.TotalR)
                Return If(columnValue Is Nothing, 0, columnValue)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.TotalR, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-state control for TotalR, following the same rules as TotalHasValue.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TotalRHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Double))(Columns.TotalR) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim isValueHasValue As Boolean = GetColumnValue(Of Nullable(Of Double))(Columns.TotalR) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.TotalR, Nothing)
                ElseIf value = True And Not isValueHasValue Then
                    SetColumnValue(Columns.TotalR, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Null reads as 0.0, so a row with no Faltas value and one with zero both return 0 here.
        ''' </summary>
        <XmlAttribute("Faltas")> _
        Public Property Faltas As Double
            Get
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.Faltas)
                Return If(columnValue Is Nothing, 0, columnValue)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.Faltas, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-state control for Faltas. Setting True on null stores 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property FaltasHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Faltas) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim isValueHasValue As Boolean = GetColumnValue(Of Nullable(Of Double))(Columns.Faltas) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.Faltas, Nothing)
                ElseIf value = True And Not isValueHasValue Then
                    SetColumnValue(Columns.Faltas, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Stored as given and read back with 0.0 for null. Nothing in this class recalculates it
        ''' from Total or Faltas when those change.
        ''' </summary>
        <XmlAttribute("ValorFinal")> _
        Public Property ValorFinal As Double
            Get
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFinal)
                Return If(columnValue Is Nothing, 0, columnValue)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorFinal, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-state control for ValorFinal, same rules as the other amounts.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorFinalHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Double))(Columns.ValorFinal) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim isValueHasValue As Boolean = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFinal) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.ValorFinal, Nothing)
                ElseIf value = True And Not isValueHasValue Then
                    SetColumnValue(Columns.ValorFinal, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same null-to-0 reading as Faltas. It is kept independently of Faltas.
        ''' </summary>
        <XmlAttribute("FaltasR")> _
        Public Property FaltasR As Double
            Get
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.FaltasR)
                Return If(columnValue Is Nothing, 0, columnValue)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.FaltasR, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-state control for FaltasR.
        ''' </summary>
        <XmlIgnore()> _
        Public Property FaltasRHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Double))(Columns.FaltasR) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim isValueHasValue As Boolean = GetColumnValue(Of Nullable(Of Double))(Columns.FaltasR) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.FaltasR, Nothing)
                ElseIf value = True And Not isValueHasValue Then
                    SetColumnValue(Columns.FaltasR, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Stored as given, with 0.0 returned for null. It is not derived from TotalR or FaltasR by
        ''' this class.
        ''' </summary>
        <XmlAttribute("ValorFinalR")> _
        Public Property ValorFinalR As Double
            Get
                Dim columnValue = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFinalR)
                Return If(columnValue Is Nothing, 0, columnValue)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorFinalR, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-state control for ValorFinalR. False writes null; True fills 0 only over null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorFinalRHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Double))(Columns.ValorFinalR) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim isValueHasValue As Boolean = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFinalR) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.ValorFinalR, Nothing)
                ElseIf value = True And Not isValueHasValue Then
                    SetColumnValue(Columns.ValorFinalR, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null column reads as 1 January 1900 instead of raising an error. Because the setter
        ''' takes a plain Date, reading a null date and writing it back stores 1900-01-01.
        ''' CreatedOnHasValue then reports True.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As Date
            Get
                Dim columnValue = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
                Return If(columnValue Is Nothing, New Date(1900, 1, 1), columnValue)
            End Get
            Set(value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null column fills in the same 1900-01-01 value the getter shows for
        ''' null. Setting True when a date is present leaves it unchanged.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim isValueHasValue As Boolean = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value = True And Not isValueHasValue Then
                    SetColumnValue(Columns.CreatedOn, CDate((New Date(1900, 1, 1))))
                End If
            End Set
        End Property

        ''' <summary>
        ''' String columns have no fallback and no HasValue companion. The getter returns whatever
        ''' GetColumnValue gives for the column, and the schema limits the column to 100 characters.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Same 1900-01-01 fallback as CreatedOn. A round trip of a null value through this
        ''' property writes that date into the column.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As Date
            Get
                Dim columnValue = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
                Return If(columnValue Is Nothing, New Date(1900, 1, 1), columnValue)
            End Get
            Set(value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-state control for ModifiedOn. True over null stores 1900-01-01.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim isValueHasValue As Boolean = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value = True And Not isValueHasValue Then
                    SetColumnValue(Columns.ModifiedOn, CDate((New Date(1900, 1, 1))))
                End If
            End Set
        End Property

        ''' <summary>
        ''' User-name column with no fallback value. Its declared length is 100 characters.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Null reads as 1 January 1900. Callers that test whether a row is marked deleted should
        ''' use DeletedOnHasValue, because the getter never returns an empty value.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn As Date
            Get
                Dim columnValue = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
                Return If(columnValue Is Nothing, New Date(1900, 1, 1), columnValue)
            End Get
            Set(value As Date)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' False clears DeletedOn to null; True fills 1900-01-01 only when it is null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim isValueHasValue As Boolean = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn) IsNot Nothing
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value = True And Not isValueHasValue Then
                    SetColumnValue(Columns.DeletedOn, CDate((New Date(1900, 1, 1))))
                End If
            End Set
        End Property

        ''' <summary>
        ''' User-name column with no fallback value and no HasValue companion.
        ''' </summary>
        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property

#End Region


#Region "Typed Columns"
        ''' <summary>
        ''' Each typed accessor picks a column by its position in the schema, so the indexes must
        ''' follow the Columns.Add order in GetTableSchema. ID is position 0.
        ''' </summary>
        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn
            Get
                ' Position 5 is Total, the first of the six Double columns, which run through
                ' index 10.
                Return Schema.Columns(5)
            End Get
        End Property
        Public Shared ReadOnly Property TotalRColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        Public Shared ReadOnly Property FaltasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        Public Shared ReadOnly Property ValorFinalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        Public Shared ReadOnly Property FaltasRColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        Public Shared ReadOnly Property ValorFinalRColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
        ''' <summary>
        ''' Positions 11 to 16 are the audit columns, alternating a timestamp and a user name.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property
        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                ' DeletedBy is the last position. A column appended to the schema would be index
                ' 17 and would need its own accessor.
                Return Schema.Columns(16)
            End Get
        End Property
#End Region


#Region "Columns Struct"
        ''' <summary>
        ''' Holds the column names used as keys by every property getter and setter. Each string
        ''' must match the ColumnName given in GetTableSchema; for example, Columns.Mes and
        ''' colvarMes.ColumnName are both "Mes".
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member. This field is
            ''' the only one; every other member is shared.
            ''' </summary>
            Dim x As Integer
            Public Shared Id As String = "ID"
            Public Shared IDVencimento As String = "IDVencimento"
            Public Shared IDFuncionario As String = "IDFuncionario"
            Public Shared AnoCivil As String = "AnoCivil"
            Public Shared Mes As String = "Mes"
            Public Shared Total As String = "Total"
            Public Shared TotalR As String = "TotalR"
            Public Shared Faltas As String = "Faltas"
            Public Shared ValorFinal As String = "ValorFinal"
            Public Shared FaltasR As String = "FaltasR"
            Public Shared ValorFinalR As String = "ValorFinalR"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
        End Structure
#End Region


#Region "Update PK Collections"

#End Region


#Region "Deep Save"

#End Region


#Region "Insert a new record"
        ''' <summary>
        ''' Creates and saves a new row in one call. Id is not set because the database assigns it.
        ''' Apart from the three strings, every parameter is a non-nullable value type, so every
        ''' numeric and date column is written as a value, never null. A caller without a date must
        ''' still pass one, and it will then read as having a value.
        ''' </summary>
        Public Shared Sub Insert(varIDVencimento As Integer, varIDFuncionario As Integer, varAnoCivil As Integer, varMes As Integer, varTotal As Double, varTotalR As Double, varFaltas As Double, varValorFinal As Double, varFaltasR As Double, varValorFinalR As Double, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varDeletedOn As Date, varDeletedBy As String)
            ' The parameterless constructor applies defaults and marks the item new, so the Save
            ' below inserts.
            Dim item As New VencRemunSuplementare()

            item.IDVencimento = varIDVencimento
            item.IDFuncionario = varIDFuncionario
            item.AnoCivil = varAnoCivil
            item.Mes = varMes
            item.Total = varTotal
            item.TotalR = varTotalR
            item.Faltas = varFaltas
            item.ValorFinal = varValorFinal
            item.FaltasR = varFaltasR
            item.ValorFinalR = varValorFinalR
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy

            ' Inside a web request, the request user's name is passed to Save. Outside one, such
            ' as in a service or a test, the current thread principal's name is used.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Update an existing record"
        ''' <summary>
        ''' Writes the row with ID varId without reading it first, so every column is overwritten.
        ''' Callers must pass the current CreatedOn and CreatedBy to keep them. Passing 0 for
        ''' IDFuncionario stores 0 rather than keeping the old value, and no column is ever set to
        ''' null.
        ''' </summary>
        Public Shared Sub Update(varId As Integer, varIDVencimento As Integer, varIDFuncionario As Integer, varAnoCivil As Integer, varMes As Integer, varTotal As Double, varTotalR As Double, varFaltas As Double, varValorFinal As Double, varFaltasR As Double, varValorFinalR As Double, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varDeletedOn As Date, varDeletedBy As String)
            ' A fresh, unloaded instance is used; the parameterless constructor has marked it new
            ' at this point.
            Dim item As New VencRemunSuplementare()

            item.Id = varId
            item.IDVencimento = varIDVencimento
            item.IDFuncionario = varIDFuncionario
            item.AnoCivil = varAnoCivil
            item.Mes = varMes
            item.Total = varTotal
            item.TotalR = varTotalR
            item.Faltas = varFaltas
            item.ValorFinal = varValorFinal
            item.FaltasR = varFaltasR
            item.ValorFinalR = varValorFinalR
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy
            ' Clearing IsNew after the values are set and before Save makes Save update the row
            ' with this Id. Without it, Save would insert a new row instead.
            item.IsNew = False

            ' Same choice of user name as in Insert: the web request user when a request is
            ' active, otherwise the thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region


    End Class
End Namespace

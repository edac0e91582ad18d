' Maps the dbo.P_PrevistasDadasPrePriCiclo table to a SubSonic active record, and adds a
' collection type for PrevistasDadasPrePriCicloIntercalare records that can be narrowed in memory.
' The record builds one shared schema of nine columns on first use and registers it with the
' provider named SubSonicProviderEnsinoBasico. Every property then reads or writes its column
' through the name strings in Columns. Nullable number and date columns appear as plain values
' with a fallback, each paired with a flag that shows whether the stored value is null. The shared
' Insert and Update methods fill a record from arguments and save it under the current user's
' name.
Imports SubSonic
Imports SubSonic.DataService
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Strongly-typed collection for the PrevistasDadasPrePriCicloIntercalare class.
''' </summary>
<Serializable()> _
Public Class PrevistasDadasPrePriCicloIntercalareCollection
    Inherits ActiveList(Of PrevistasDadasPrePriCicloIntercalare, PrevistasDadasPrePriCicloIntercalareCollection)

    ''' <summary>
    ''' Changes this collection in place by dropping every item that fails one of the Equals
    ''' conditions in wheres, then returns the same instance, so callers holding the collection see
    ''' the removals.
    ''' </summary>
    Public Function Filter() As PrevistasDadasPrePriCicloIntercalareCollection

        ' Walks from the last index down to zero, so removing the current item only shifts items
        ' already visited and no unvisited item is skipped.
        For i As Int32 = Me.Count - 1 To 0 Step -1
            Dim item = Me(i)

            ' An item is removed as soon as one condition fails, so the conditions act as an AND;
            ' with no conditions, nothing is removed.
            For Each wh In wheres
                Dim found As Boolean = False
                ' The property is found by the condition's column name, ignoring case, so a
                ' database name such as "PK_PrevistasDadasPrePriCiclo" still matches the property
                ' Pk_PrevistasDadasPrePriCiclo.
                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim propValue As Object = pi.GetValue(item, Nothing)
                    ' Only Comparison.Equals is checked; any other comparison leaves found False,
                    ' so that condition never removes an item.
                    Select Case wh.Comparison
                        Case Comparison.Equals

                            ' Object.Equals compares the boxed values, so the types must match as
                            ' well: a property holding Integer 5 and a parameter holding Long 5
                            ' are not equal, and the item is removed.
                            If Not (Object.Equals(propValue, wh.ParameterValue)) Then
                                found = True
                            End If
                    End Select
                End If

                ' Removing the item and leaving the inner loop stops the later conditions from
                ' being checked against an item no longer in the list.
                If (found) Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next

        Return Me

    End Function

End Class

#Region "PrevistasDadasPrePriCiclo"
''' <summary>
''' ActiveRecord class which wraps the P_PrevistasDadasPrePriCiclo table.
''' </summary>
<Serializable()> _
Public Class PrevistasDadasPrePriCiclo
    Inherits ActiveRecord(Of PrevistasDadasPrePriCiclo)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' A blank new record: the schema is ensured, the SubSonic base applies its defaults, and the
    ''' record is marked new so a later Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, the base fills in the database defaults; otherwise no
    ''' defaults are set at all. Either way the record is marked new.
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
    ''' Loads an existing row by primary key after setting up the schema and defaults. MarkNew is
    ''' not called here, so loaded data decides how the record saves.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row whose named column equals columnValue. The name should be one of the Columns
    ''' strings so it matches the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor and the Schema getter start here, so the shared schema exists before any
    ''' column is read or written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the schema lazily when the Schema property is read before any instance has
            ' been created.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' The guard makes this a one-time setup. Later calls reuse BaseSchema and do not register
        ' the table with the provider twice.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("P_PrevistasDadasPrePriCiclo", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns
            Dim colvarPk_PrevistasDadasPrePriCiclo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' The key is auto-incremented, which is why Insert never sets it and Update must.
            colvarPk_PrevistasDadasPrePriCiclo.ColumnName = "PK_PrevistasDadasPrePriCiclo"
            colvarPk_PrevistasDadasPrePriCiclo.DataType = DbType.Int32
            colvarPk_PrevistasDadasPrePriCiclo.MaxLength = 0
            colvarPk_PrevistasDadasPrePriCiclo.AutoIncrement = True
            colvarPk_PrevistasDadasPrePriCiclo.IsNullable = False
            colvarPk_PrevistasDadasPrePriCiclo.IsPrimaryKey = True
            colvarPk_PrevistasDadasPrePriCiclo.IsForeignKey = False
            colvarPk_PrevistasDadasPrePriCiclo.IsReadOnly = False
            schemaTable.Columns.Add(colvarPk_PrevistasDadasPrePriCiclo)

            ' Apart from the key, every column is nullable. The typed properties below turn a null
            ' into a fallback value and report it through their HasValue flags.
            Dim colvarFk_Matricula As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_Matricula.ColumnName = "FK_Matricula"
            colvarFk_Matricula.DataType = DbType.Int32
            colvarFk_Matricula.MaxLength = 0
            colvarFk_Matricula.AutoIncrement = False
            colvarFk_Matricula.IsNullable = True
            colvarFk_Matricula.IsPrimaryKey = False
            colvarFk_Matricula.IsForeignKey = False
            colvarFk_Matricula.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Matricula)

            Dim colvarPeriodo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPeriodo.ColumnName = "Periodo"
            colvarPeriodo.DataType = DbType.Int32
            colvarPeriodo.MaxLength = 0
            colvarPeriodo.AutoIncrement = False
            colvarPeriodo.IsNullable = True
            colvarPeriodo.IsPrimaryKey = False
            colvarPeriodo.IsForeignKey = False
            colvarPeriodo.IsReadOnly = False
            schemaTable.Columns.Add(colvarPeriodo)

            Dim colvarAulasPrevistas As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAulasPrevistas.ColumnName = "AulasPrevistas"
            ' AulasPrevistas and AulasDadas are stored as Double, so fractional counts such as 1.5
            ' are allowed.
            colvarAulasPrevistas.DataType = DbType.Double
            colvarAulasPrevistas.MaxLength = 0
            colvarAulasPrevistas.AutoIncrement = False
            colvarAulasPrevistas.IsNullable = True
            colvarAulasPrevistas.IsPrimaryKey = False
            colvarAulasPrevistas.IsForeignKey = False
            colvarAulasPrevistas.IsReadOnly = False
            schemaTable.Columns.Add(colvarAulasPrevistas)

            Dim colvarAulasDadas As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAulasDadas.ColumnName = "AulasDadas"
            colvarAulasDadas.DataType = DbType.Double
            colvarAulasDadas.MaxLength = 0
            colvarAulasDadas.AutoIncrement = False
            colvarAulasDadas.IsNullable = True
            colvarAulasDadas.IsPrimaryKey = False
            colvarAulasDadas.IsForeignKey = False
            colvarAulasDadas.IsReadOnly = False
            schemaTable.Columns.Add(colvarAulasDadas)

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
            ' CreatedBy and ModifiedBy are AnsiString columns with a length of 50.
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

            ' The order in which columns are added sets their indexes, which the ...Column
            ' accessors below rely on. Inserting or reordering a column here shifts those indexes.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_PrevistasDadasPrePriCiclo", schemaTable)
        End If
    End Sub
#End Region
    
#Region "Query Accessor"
    ''' <summary>
    ''' Returns a SubSonic Query bound to this table, building the schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region
    
#Region "Props"
    
    <XmlAttribute("Pk_PrevistasDadasPrePriCiclo")> _
    Public Property Pk_PrevistasDadasPrePriCiclo() As Integer
        Get
            ' The key column is not nullable, so it is read directly as Integer with no fallback.
            Return GetColumnValue(Of Integer)(Columns.Pk_PrevistasDadasPrePriCiclo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_PrevistasDadasPrePriCiclo, value)
        End Set
    End Property
      
    <XmlAttribute("Fk_Matricula")> _
    Public Overloads Property Fk_Matricula() As Integer
        Get
            ' A null FK_Matricula reads as 0, so a null and a stored 0 look the same here;
            ' Fk_MatriculaHasValue tells them apart.
            Dim result = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula)
            Return If(result.HasValue, result.Value, 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Matricula, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Kept out of XML serialization, so the XML carries only the attribute value: 0 for a null,
    ''' not the null itself.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_MatriculaHasValue() As Boolean
        Get
            Return Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula)
            ' Setting False writes a null. Setting True writes 0 only when the column is null, so
            ' an existing value such as 42 stays as it is.
            If Not value Then
                SetColumnValue(Columns.Fk_Matricula, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Fk_Matricula, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Periodo")> _
    Public Overloads Property Periodo() As Integer
        Get
            ' Same pattern as Fk_Matricula: a null Periodo reads as 0, and PeriodoHasValue
            ' separates a null from a real 0.
            Dim result = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Periodo)
            Return If(result.HasValue, result.Value, 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Periodo, value)
        End Set
    End Property
    
    <XmlIgnore()>
    Public Property PeriodoHasValue() As Boolean
        Get
            Return Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Periodo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Periodo)
            If Not value Then
                SetColumnValue(Columns.Periodo, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Periodo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("AulasPrevistas")> _
    Public Overloads Property AulasPrevistas() As Double
        Get
            ' A null AulasPrevistas reads as 0.0. Setting AulasPrevistasHasValue to True on a null
            ' stores 0.0, and setting it to False clears the column.
            Dim result = Me.GetColumnValue(Of Nullable(Of Double))(Columns.AulasPrevistas)
            Return If(result.HasValue, result.Value, 0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.AulasPrevistas, value)
        End Set
    End Property
    
    <XmlIgnore()>
    Public Property AulasPrevistasHasValue() As Boolean
        Get
            Return Me.GetColumnValue(Of Nullable(Of Double))(Columns.AulasPrevistas).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result = Me.GetColumnValue(Of Nullable(Of Double))(Columns.AulasPrevistas)
            If Not value Then
                SetColumnValue(Columns.AulasPrevistas, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.AulasPrevistas, 0)
            End If
        End Set
    End Property

    <XmlAttribute("AulasDadas")> _
    Public Overloads Property AulasDadas() As Double
        Get
            ' A null AulasDadas reads as 0.0, so a sum of the property over many rows counts null
            ' rows as zero.
            Dim result = Me.GetColumnValue(Of Nullable(Of Double))(Columns.AulasDadas)
            Return If(result.HasValue, result.Value, 0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.AulasDadas, value)
        End Set
    End Property
    
    <XmlIgnore()>
    Public Property AulasDadasHasValue() As Boolean
        Get
            Return Me.GetColumnValue(Of Nullable(Of Double))(Columns.AulasDadas).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result = Me.GetColumnValue(Of Nullable(Of Double))(Columns.AulasDadas)
            If Not value Then
                SetColumnValue(Columns.AulasDadas, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.AulasDadas, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Overloads Property CreatedOn() As DateTime
        Get
            Dim result = Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            ' A null CreatedOn reads as 1 January 1900. Code that tests for "no date" must use
            ' CreatedOnHasValue or compare against that value.
            Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    <XmlIgnore()>
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result = Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            ' Setting False stores a null. Setting True on a null date stores 1 January 1900, the
            ' same value the getter returns for a null.
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property


    <XmlAttribute("CreatedBy")> _
    Public Overloads Property CreatedBy() As String
        Get
            ' String columns need no flag: a null column comes back as Nothing through
            ' GetColumnValue.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Overloads Property ModifiedOn() As DateTime
        Get
            Dim result = Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            ' Uses the same 1 January 1900 fallback as CreatedOn, checked through
            ' ModifiedOnHasValue.
            Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    
    <XmlIgnore()>
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result = Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property


    <XmlAttribute("ModifiedBy")> _
    Public Overloads Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
    
#End Region

#Region "Schema Table"

    Public Shared ReadOnly Property Pk_PrevistasDadasPrePriCicloColumn() As TableSchema.TableColumn
        Get
            ' Looks the column up by position, not by name. The index must stay in step with the
            ' order in GetTableSchema (0 is the key, through 8 for ModifiedBy).
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property AulasPrevistasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property AulasDadasColumn() As TableSchema.TableColumn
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
    
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names used by every GetColumnValue and SetColumnValue call, so
    ''' renaming a table column means changing the string here.
    ''' </summary>
    Public Structure Columns
        
        Dim x As Integer
        
        ''' <summary>
        ''' These are mutable Shared fields, so assigning any of them changes the name that every
        ''' record and every Filter condition uses.
        ''' </summary>
        Public Shared Pk_PrevistasDadasPrePriCiclo As String = "PK_PrevistasDadasPrePriCiclo"
        Public Shared Fk_Matricula As String = "FK_Matricula"
        Public Shared Periodo As String = "Periodo"
        Public Shared AulasPrevistas As String = "AulasPrevistas"
        Public Shared AulasDadas As String = "AulasDadas"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        
    End Structure
#End Region
    
#Region "Shared Insert Method "
    ''' <summary>
    ''' Creates a new record, sets all eight non-key columns from the arguments and saves it. The
    ''' key comes from auto-increment. The typed parameters mean no column can be written as null
    ''' through this method.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Matricula As Integer, ByVal varPeriodo As Integer, ByVal varAulasPrevistas As Double, ByVal varAulasDadas As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New PrevistasDadasPrePriCiclo()
        
        item.Fk_Matricula = varFk_Matricula
        
        item.Periodo = varPeriodo
        
        item.AulasPrevistas = varAulasPrevistas
        
        item.AulasDadas = varAulasDadas
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        ' Uses the web request's user name when running inside an HTTP request; otherwise it uses
        ' the thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Shared Update Method "
    ''' <summary>
    ''' Fills a fresh record with the key and all eight columns and saves it as an existing row.
    ''' Every column, CreatedOn and CreatedBy included, is overwritten with the arguments rather
    ''' than kept from the stored row.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_PrevistasDadasPrePriCiclo As Integer, ByVal varFk_Matricula As Integer, ByVal varPeriodo As Integer, ByVal varAulasPrevistas As Double, ByVal varAulasDadas As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New PrevistasDadasPrePriCiclo()
        
        item.Pk_PrevistasDadasPrePriCiclo = varPk_PrevistasDadasPrePriCiclo
        
        item.Fk_Matricula = varFk_Matricula
        
        item.Periodo = varPeriodo
        
        item.AulasPrevistas = varAulasPrevistas
        
        item.AulasDadas = varAulasDadas
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        ' Clearing IsNew makes Save treat the record as an existing row for the given key instead
        ' of inserting a new one.
        item.IsNew = False
        ' Picks the saving user's name the same way Insert does.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region
End Class
#End Region
End Namespace

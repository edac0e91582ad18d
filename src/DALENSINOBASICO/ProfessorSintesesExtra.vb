' Maps the P_ProfessorSintesesExtra table onto a SubSonic ActiveRecord row class and a matching
' ActiveList collection. The row class builds its column schema once, on first use, and registers
' it with the "SubSonicProviderEnsinoBasico" provider. Each column is exposed as a typed property
' that reads and writes through GetColumnValue and SetColumnValue, keyed by the names in the
' nested Columns structure. Nullable columns pair a value property, which reports null as 0 or
' 1900-01-01, with a HasValue flag that is kept out of XML. The shared Insert and Update helpers
' fill a fresh instance from their arguments and save it under the current user's name. The
' collection's Filter prunes already loaded rows in memory against the collection's Where list.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Controller class for P_ProfessorSintesesExtra
''' </summary> 
<System.Serializable()> _
Public Class ProfessorSintesesExtraCollection
    Inherits ActiveList(Of ProfessorSintesesExtra, ProfessorSintesesExtraCollection)
    ''' <summary>
    ''' Auto Filters the collection based upon Where statements that have been added to the collection.
    ''' </summary> 
    Public Function Filter() As ProfessorSintesesExtraCollection
        ' Walks from the last index down to 0 so that removing an item never shifts an item that
        ' has not been visited yet. For example, with Count = 3, removing index 2 leaves indexes 1
        ' and 0 exactly where the loop expects them.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As ProfessorSintesesExtra = Me(i)
            ' Every Where clause must hold for an item to stay, so the clauses are combined as
            ' AND. An empty wheres list removes nothing and returns the collection unchanged.
            For Each where As [Where] In Me.wheres
                Dim remove As Boolean = False
                ' The lookup is case-insensitive, so a Where on the database name "FK_Matricula"
                ' still resolves to the Fk_Matricula property. The match is on the property name,
                ' not on the Columns structure.
                Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim compareTo As [Object] = prop.GetValue(item, Nothing)
                    ' Only Comparison.Equals can mark an item for removal. A clause with any other
                    ' comparison leaves the item in place.
                    Select Case where.Comparison
                        Case Comparison.Equals
                            ' Shared Object.Equals compares the boxed values, so the runtime types
                            ' must match as well as the values. A column value of Integer 5
                            ' against a parameter of Long 5 is unequal and removes the row.
                            ' Nothing against Nothing counts as equal.
                            If Not [Object].Equals(compareTo, where.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                ' After one failing clause the item is removed and the remaining clauses are
                ' skipped. This stops the same item from being removed a second time.
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' Filter changes this instance in place and returns it, so calls can be chained. It runs
        ' no new database query.
        Return Me
    End Function
End Class

''' <summary>
''' This is an ActiveRecord class which wraps the P_ProfessorSintesesExtra table.
''' </summary>
<System.Serializable()> _
Public Class ProfessorSintesesExtra
    Inherits ActiveRecord(Of ProfessorSintesesExtra)

#Region "Constructors"
    ''' <summary>
    ''' Builds a blank row for insertion. The schema must exist before defaults are applied, and
    ''' MarkNew makes a later Save insert rather than update.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one skips InitSetDefaults entirely. Database
    ''' defaults are applied only when the flag is True, so passing False leaves every column unset.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Thin wrapper, so the constructors share one place where base defaults are applied.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Applies defaults first and then loads the row whose primary key equals keyID. The loaded
    ''' values replace the defaults, and this constructor does not call MarkNew.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column rather than the key. columnName should be a database column
    ''' name, such as a value from the Columns structure.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub
#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Every constructor calls this before touching column values, because the property accessors
    ''' and Schema depend on the table definition being registered.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
	
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the schema lazily, so the shared column accessors below work even before any
            ' instance has been constructed.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    
    Private Shared Sub GetTableSchema()
        ' Guards against building and registering the schema more than once; later calls return
        ' immediately.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("P_ProfessorSintesesExtra", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            
            Dim colvarPkProfessorSinteseExtra As New TableSchema.TableColumn(schema)
            ' Columns are added in a fixed order, and the Columns(n) accessors further down rely
            ' on that order. Inserting or reordering a column here shifts every index after it.
            colvarPkProfessorSinteseExtra.ColumnName = "PK_ProfessorSinteseExtra"
            colvarPkProfessorSinteseExtra.DataType = DbType.Int32
            colvarPkProfessorSinteseExtra.MaxLength = 0
            ' AutoIncrement marks the key as assigned by the database, so Insert never sets it.
            colvarPkProfessorSinteseExtra.AutoIncrement = True
            colvarPkProfessorSinteseExtra.IsNullable = False
            colvarPkProfessorSinteseExtra.IsPrimaryKey = True
            colvarPkProfessorSinteseExtra.IsForeignKey = False
            colvarPkProfessorSinteseExtra.IsReadOnly = False
            schema.Columns.Add(colvarPkProfessorSinteseExtra)
            
            ' IsForeignKey stays False even for the FK_ columns, so no related-record navigation
            ' is built for them.
            Dim colvarFkMatricula As New TableSchema.TableColumn(schema)
            colvarFkMatricula.ColumnName = "FK_Matricula"
            colvarFkMatricula.DataType = DbType.Int32
            colvarFkMatricula.MaxLength = 0
            colvarFkMatricula.AutoIncrement = False
            colvarFkMatricula.IsNullable = True
            colvarFkMatricula.IsPrimaryKey = False
            colvarFkMatricula.IsForeignKey = False
            colvarFkMatricula.IsReadOnly = False
            schema.Columns.Add(colvarFkMatricula)
            
            Dim colvarFkTurma As New TableSchema.TableColumn(schema)
            colvarFkTurma.ColumnName = "FK_Turma"
            colvarFkTurma.DataType = DbType.Int32
            colvarFkTurma.MaxLength = 0
            colvarFkTurma.AutoIncrement = False
            colvarFkTurma.IsNullable = True
            colvarFkTurma.IsPrimaryKey = False
            colvarFkTurma.IsForeignKey = False
            colvarFkTurma.IsReadOnly = False
            schema.Columns.Add(colvarFkTurma)
            
            Dim colvarPeriodo As New TableSchema.TableColumn(schema)
            colvarPeriodo.ColumnName = "Periodo"
            colvarPeriodo.DataType = DbType.Int32
            colvarPeriodo.MaxLength = 0
            colvarPeriodo.AutoIncrement = False
            colvarPeriodo.IsNullable = True
            colvarPeriodo.IsPrimaryKey = False
            colvarPeriodo.IsForeignKey = False
            colvarPeriodo.IsReadOnly = False
            schema.Columns.Add(colvarPeriodo)
            
            ' The three Aulas columns are typed Double, unlike the Int32 Faltas columns, so
            ' fractional lesson counts can be stored.
            Dim colvarAulasPrevistas As New TableSchema.TableColumn(schema)
            colvarAulasPrevistas.ColumnName = "AulasPrevistas"
            colvarAulasPrevistas.DataType = DbType.Double
            colvarAulasPrevistas.MaxLength = 0
            colvarAulasPrevistas.AutoIncrement = False
            colvarAulasPrevistas.IsNullable = True
            colvarAulasPrevistas.IsPrimaryKey = False
            colvarAulasPrevistas.IsForeignKey = False
            colvarAulasPrevistas.IsReadOnly = False
            schema.Columns.Add(colvarAulasPrevistas)
            
            Dim colvarAulasDadas As New TableSchema.TableColumn(schema)
            colvarAulasDadas.ColumnName = "AulasDadas"
            colvarAulasDadas.DataType = DbType.Double
            colvarAulasDadas.MaxLength = 0
            colvarAulasDadas.AutoIncrement = False
            colvarAulasDadas.IsNullable = True
            colvarAulasDadas.IsPrimaryKey = False
            colvarAulasDadas.IsForeignKey = False
            colvarAulasDadas.IsReadOnly = False
            schema.Columns.Add(colvarAulasDadas)
            
            Dim colvarAulasAssistidas As New TableSchema.TableColumn(schema)
            colvarAulasAssistidas.ColumnName = "AulasAssistidas"
            colvarAulasAssistidas.DataType = DbType.Double
            colvarAulasAssistidas.MaxLength = 0
            colvarAulasAssistidas.AutoIncrement = False
            colvarAulasAssistidas.IsNullable = True
            colvarAulasAssistidas.IsPrimaryKey = False
            colvarAulasAssistidas.IsForeignKey = False
            colvarAulasAssistidas.IsReadOnly = False
            schema.Columns.Add(colvarAulasAssistidas)
            
            Dim colvarFaltasJustificadas As New TableSchema.TableColumn(schema)
            colvarFaltasJustificadas.ColumnName = "FaltasJustificadas"
            colvarFaltasJustificadas.DataType = DbType.Int32
            colvarFaltasJustificadas.MaxLength = 0
            colvarFaltasJustificadas.AutoIncrement = False
            colvarFaltasJustificadas.IsNullable = True
            colvarFaltasJustificadas.IsPrimaryKey = False
            colvarFaltasJustificadas.IsForeignKey = False
            colvarFaltasJustificadas.IsReadOnly = False
            schema.Columns.Add(colvarFaltasJustificadas)
            
            Dim colvarFaltasInjustificadas As New TableSchema.TableColumn(schema)
            colvarFaltasInjustificadas.ColumnName = "FaltasInjustificadas"
            colvarFaltasInjustificadas.DataType = DbType.Int32
            colvarFaltasInjustificadas.MaxLength = 0
            colvarFaltasInjustificadas.AutoIncrement = False
            colvarFaltasInjustificadas.IsNullable = True
            colvarFaltasInjustificadas.IsPrimaryKey = False
            colvarFaltasInjustificadas.IsForeignKey = False
            colvarFaltasInjustificadas.IsReadOnly = False
            schema.Columns.Add(colvarFaltasInjustificadas)
            
            ' The two audit timestamps are nullable DateTime. Their properties substitute
            ' 1900-01-01 when the value is null.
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
            ' AnsiString with MaxLength 50 describes a non-Unicode text column of at most 50
            ' characters for the user names.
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
            
            ' BaseSchema is assigned before the provider registration, so Schema can already
            ' return it at this point.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_ProfessorSintesesExtra",schema)
        End If
    End Sub
    
    ''' <summary>
    ''' Goes through Schema rather than BaseSchema, so the table definition is initialized before
    ''' the Query is built.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    
    ''' <summary>
    ''' Each column maps to an XML attribute of the same name when the record is serialized.
    ''' </summary>
    <XmlAttribute("Pk_ProfessorSinteseExtra")> _
    Public Property Pk_ProfessorSinteseExtra As Integer
        Get
            ' The key column is not nullable, so it is read directly as Integer with no HasValue
            ' companion.
            Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorSinteseExtra)
        End Get
        Set
            SetColumnValue(Columns.Pk_ProfessorSinteseExtra, value)
        End Set
    End Property
    
    <XmlAttribute("Fk_Matricula")> _
    Public Property Fk_Matricula As Integer
        Get
            ' A null column value is read as 0, so 0 can mean either null or a stored zero. Use
            ' Fk_MatriculaHasValue to tell the two apart.
            Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Matricula)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Fk_Matricula, value)
        End Set
    End Property
    ''' <summary>
    ''' XmlIgnore keeps these flags out of serialized output. A null column therefore serializes
    ''' through the value property as 0.
    ''' </summary>
    <XmlIgnore> _
    Public Property Fk_MatriculaHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Matricula).HasValue
        End Get
        Set
            ' False clears the column to null. True assigns 0 only if the column is currently
            ' null, so an existing value such as 7 stays 7 rather than being reset.
            If Not value Then
                SetColumnValue(Columns.Fk_Matricula, Nothing)
            ElseIf value And Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Matricula).HasValue Then
                SetColumnValue(Columns.Fk_Matricula, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Fk_Turma")> _
    Public Property Fk_Turma As Integer
        Get
            Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Fk_Turma, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property Fk_TurmaHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma).HasValue
        End Get
        Set
            If Not value Then
                SetColumnValue(Columns.Fk_Turma, Nothing)
            ElseIf value And Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma).HasValue Then
                SetColumnValue(Columns.Fk_Turma, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Periodo follows the same pattern: null reads as 0, and PeriodoHasValue distinguishes null
    ''' from a stored 0.
    ''' </summary>
    <XmlAttribute("Periodo")> _
    Public Property Periodo As Integer
        Get
            Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Periodo)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Periodo, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property PeriodoHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Periodo).HasValue
        End Get
        Set
            If Not value Then
                SetColumnValue(Columns.Periodo, Nothing)
            ElseIf value And Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Periodo).HasValue Then
                SetColumnValue(Columns.Periodo, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Double columns default to 0 as well. Note that 0.0 is a valid stored value, so check
    ''' AulasPrevistasHasValue before treating 0 as "not entered".
    ''' </summary>
    <XmlAttribute("AulasPrevistas")> _
    Public Property AulasPrevistas As Double
        Get
            Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AulasPrevistas)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.AulasPrevistas, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property AulasPrevistasHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.AulasPrevistas).HasValue
        End Get
        Set
            If Not value Then
                SetColumnValue(Columns.AulasPrevistas, Nothing)
            ElseIf value And Not GetColumnValue(Of System.Nullable(Of Double))(Columns.AulasPrevistas).HasValue Then
                SetColumnValue(Columns.AulasPrevistas, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("AulasDadas")> _
    Public Property AulasDadas As Double
        Get
            Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AulasDadas)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.AulasDadas, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property AulasDadasHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.AulasDadas).HasValue
        End Get
        Set
            If Not value Then
                SetColumnValue(Columns.AulasDadas, Nothing)
            ElseIf value And Not GetColumnValue(Of System.Nullable(Of Double))(Columns.AulasDadas).HasValue Then
                SetColumnValue(Columns.AulasDadas, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("AulasAssistidas")> _
    Public Property AulasAssistidas As Double
        Get
            Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AulasAssistidas)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.AulasAssistidas, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property AulasAssistidasHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.AulasAssistidas).HasValue
        End Get
        Set
            If Not value Then
                SetColumnValue(Columns.AulasAssistidas, Nothing)
            ElseIf value And Not GetColumnValue(Of System.Nullable(Of Double))(Columns.AulasAssistidas).HasValue Then
                SetColumnValue(Columns.AulasAssistidas, 0)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The Faltas counts are Int32 and follow the same null-as-0 rule as the foreign keys.
    ''' </summary>
    <XmlAttribute("FaltasJustificadas")> _
    Public Property FaltasJustificadas As Integer
        Get
            Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasJustificadas)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.FaltasJustificadas, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property FaltasJustificadasHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasJustificadas).HasValue
        End Get
        Set
            If Not value Then
                SetColumnValue(Columns.FaltasJustificadas, Nothing)
            ElseIf value And Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasJustificadas).HasValue Then
                SetColumnValue(Columns.FaltasJustificadas, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("FaltasInjustificadas")> _
    Public Property FaltasInjustificadas As Integer
        Get
            Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasInjustificadas)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.FaltasInjustificadas, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property FaltasInjustificadasHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasInjustificadas).HasValue
        End Get
        Set
            If Not value Then
                SetColumnValue(Columns.FaltasInjustificadas, Nothing)
            ElseIf value And Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.FaltasInjustificadas).HasValue Then
                SetColumnValue(Columns.FaltasInjustificadas, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As Date
        Get
            ' A null CreatedOn reads as 1 January 1900 rather than DateTime.MinValue. Code
            ' comparing dates should treat that value as "not set" only after checking
            ' CreatedOnHasValue.
            Dim result As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If Not result.HasValue Then
                Return New DateTime(1900,1,1)
            Else
                Return result.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property CreatedOnHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn).HasValue
        End Get
        Set
            ' Setting True on a null CreatedOn stores 1900-01-01, the same placeholder the getter
            ' returns for null. After this the value is no longer null in the record.
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn).HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
            End If
        End Set
    End Property
    
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String
        Get
            ' String columns need no HasValue pair, since Nothing represents null directly.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
    
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As Date
        Get
            Dim result As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If Not result.HasValue Then
                Return New DateTime(1900,1,1)
            Else
                Return result.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore> _
    Public Property ModifiedOnHasValue As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn).HasValue
        End Get
        Set
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn).HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
            End If
        End Set
    End Property
    
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
    
#End Region


#Region "ForeignKey Properties"

#End Region


#Region "Shared methods"
#Region "Shared Insert"
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(varFk_Matricula As Integer, varFk_Turma As Integer, varPeriodo As Integer, varAulasPrevistas As Double, varAulasDadas As Double, varAulasAssistidas As Double, varFaltasJustificadas As Integer, varFaltasInjustificadas As Integer, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String)
        ' The parameterless constructor marks the item new, so the Save below inserts a row. Every
        ' nullable column receives a concrete value here, so none of them is stored as null
        ' through this path except a Nothing string.
        Dim item As New ProfessorSintesesExtra()
        
        item.Fk_Matricula = varFk_Matricula
        
        item.Fk_Turma = varFk_Turma
        
        item.Periodo = varPeriodo
        
        item.AulasPrevistas = varAulasPrevistas
        
        item.AulasDadas = varAulasDadas
        
        item.AulasAssistidas = varAulasAssistidas
        
        item.FaltasJustificadas = varFaltasJustificadas
        
        item.FaltasInjustificadas = varFaltasInjustificadas
        
        ' CreatedOn and ModifiedOn are stored exactly as passed. Date cannot be Nothing, so this
        ' method cannot leave them null.
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
	
        ' Under ASP.NET the web request's user name is passed to Save; outside a request, the
        ' current thread principal's name is passed instead.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region

#Region "Shared Update"
    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(varPk_ProfessorSinteseExtra As Integer, varFk_Matricula As Integer, varFk_Turma As Integer, varPeriodo As Integer, varAulasPrevistas As Double, varAulasDadas As Double, varAulasAssistidas As Double, varFaltasJustificadas As Integer, varFaltasInjustificadas As Integer, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String)
        ' Builds a detached instance rather than loading the existing row. Every column, including
        ' CreatedOn and CreatedBy, is overwritten with the arguments.
        Dim item As New ProfessorSintesesExtra()
        
        ' The key identifies the row to update. It must be an existing primary key value, since
        ' this method does not load or check the row first.
        item.Pk_ProfessorSinteseExtra = varPk_ProfessorSinteseExtra
        
        item.Fk_Matricula = varFk_Matricula
        
        item.Fk_Turma = varFk_Turma
        
        item.Periodo = varPeriodo
        
        item.AulasPrevistas = varAulasPrevistas
        
        item.AulasDadas = varAulasDadas
        
        item.AulasAssistidas = varAulasAssistidas
        
        item.FaltasJustificadas = varFaltasJustificadas
        
        item.FaltasInjustificadas = varFaltasInjustificadas
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        ' Clearing IsNew makes Save issue an update against the key instead of an insert. Without
        ' this step the constructor's MarkNew would cause a new row to be inserted.
        item.IsNew = False
        
	
        ' Resolves the user name the same way Insert does: the web request user when a request is
        ' active, otherwise the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region
#End Region

#Region "Columns Struct"
    Public Shared ReadOnly Property Pk_ProfessorSinteseExtraColumn() As TableSchema.TableColumn
        Get
            ' Index 0 is the first column added in GetTableSchema. Each accessor below relies on
            ' the same add order, through index 12 for ModifiedBy.
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property AulasPrevistasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property AulasDadasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property AulasAssistidasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    Public Shared ReadOnly Property FaltasJustificadasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property FaltasInjustificadasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    
    
#End Region
    
#Region "Columns Struct"
    Public Structure Columns
        
        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance field, so this field lets
        ''' Columns hold only shared names.
        ''' </summary>
        Dim x As Integer
	
        ''' <summary>
        ''' These are the database column names, including the upper-case PK_/FK_ prefixes. They are
        ''' used as keys for GetColumnValue and SetColumnValue, so they must match the ColumnName
        ''' values set in GetTableSchema.
        ''' </summary>
        Public Shared Pk_ProfessorSinteseExtra As String = "PK_ProfessorSinteseExtra"
        Public Shared Fk_Matricula As String = "FK_Matricula"
        Public Shared Fk_Turma As String = "FK_Turma"
        Public Shared Periodo As String = "Periodo"
        Public Shared AulasPrevistas As String = "AulasPrevistas"
        Public Shared AulasDadas As String = "AulasDadas"
        Public Shared AulasAssistidas As String = "AulasAssistidas"
        Public Shared FaltasJustificadas As String = "FaltasJustificadas"
        Public Shared FaltasInjustificadas As String = "FaltasInjustificadas"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
#End Region
End Class
End Namespace

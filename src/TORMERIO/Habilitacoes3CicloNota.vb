' Maps rows of the dbo.D_Habilitacoes3CicloNotas table to a SubSonic ActiveRecord and supplies a
' typed list of those records. The shared table schema is built once by GetTableSchema and
' registered with the SubSonicProviderIdentificacao provider. Schema, CreateQuery, the
' constructors and the positional XxxColumn properties all reach it through that method. Each
' instance property reads and writes its column through GetColumnValue/SetColumnValue, keyed by
' the names in Columns, and each nullable non-string column is exposed as a plain value plus a
' HasValue flag. Insert and Update fill a record from their arguments and save it under the
' current user's name, while the collection's Filter prunes loaded items in memory against
' equality conditions.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Data
Imports SubSonic.Schema
Imports System.ComponentModel.DataAnnotations
Imports Newtonsoft.Json
Imports System.Linq
Imports i9.Services.Json
Imports System.Xml.Serialization


Namespace LorroTix.TORMERIO
''' <summary>
''' Strongly-typed collection for the Habilitacoes3CicloNota class.
''' </summary>
<Serializable()> _
Public Partial Class Habilitacoes3CicloNotaCollection
        Inherits ActiveList(Of Habilitacoes3CicloNota, Habilitacoes3CicloNotaCollection)
	Public Sub New()
	End Sub

    ''' <summary>
    ''' Removes, in place, every loaded item that fails any Equals condition in wheres, and returns
    ''' this same instance rather than a copy. Callers that hold the collection therefore see the
    ''' pruned contents. A condition with any other Comparison never removes an item, so only Equals
    ''' conditions have an effect, and no database query is run.
    ''' </summary>
    Public Function Filter() As Habilitacoes3CicloNotaCollection
        ' Walks from the last index down to 0, so removing the current item shifts only positions
        ' that were already visited. For example, with 3 items, removing index 2 leaves indices 0
        ' and 1 where the loop still expects them.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim Item As Habilitacoes3CicloNota = Me(i)
            For Each Where As Where In wheres
                ' Reset for each condition; True means the item fails the condition being checked.
                Dim zApagar As Boolean = False
                'Get a propertyinfo with the right name.
                Dim pi As System.Reflection.PropertyInfo = Item.GetType.GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                ' ColumnName must be a public property name, in any case, so the column spelling
                ' FK_Disciplina also finds Fk_Disciplina.
                If pi.CanRead Then
                    ' The value comes back boxed as Object, ready for the comparison below.
                    Dim Val As Object = pi.GetValue(Item, Nothing)

                    Select Case Where.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals requires the same runtime type as well as the same
                            ' value. A Where value of Integer 5 matches an Fk_Disciplina of 5, but
                            ' a Long 5 or the string "5" does not, so that item is removed.
                            If Not Object.Equals(Val, Where.ParameterValue) Then
                                zApagar = True
                            End If
                    End Select
                End If

                If (zApagar = True) Then
                    ' Me.Remove drops the first element equal to Item. Exit For then skips the
                    ' remaining conditions, because one failed condition is enough and the item is
                    ' already gone.
                    Me.Remove(Item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the D_Habilitacoes3CicloNotas table.
''' </summary>
<Serializable()> _
Public Partial Class Habilitacoes3CicloNota
        Inherits ActiveRecord(Of Habilitacoes3CicloNota)
#Region ".ctors and Default Settings"
        
        ''' <summary>
        ''' Creates an unsaved record. It sets up the schema first, then applies the class defaults,
        ''' then calls MarkNew so the record starts out as new (Update clears that flag with IsNew =
        ''' False).
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
            
        End Sub
        
        ''' <summary>
        ''' Like New() but skips SetDefaults. When useDatabaseDefaults is True, ForceDefaults
        ''' applies the defaults instead; when it is False, this constructor applies no defaults at
        ''' all.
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
        ''' Loads an existing row by its primary key. Unlike the other constructors, it does not
        ''' call MarkNew here.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub
         
        ''' <summary>
        ''' Loads the row whose columnName column equals columnValue. Pass the database spelling of
        ''' the name, such as Columns.Fk_Disciplina, which holds "FK_Disciplina".
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName,columnValue)
        End Sub
        
        ''' <summary>
        ''' Every constructor calls this first, so the shared table schema exists before any default
        ''' is set or any row is loaded.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region

#Region ".Schema Access"
        ''' <summary>
		''' Returns a TableSchema.Table object based on this class
		''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Builds the schema on first access, so shared members can use Schema before any
                ' instance exists.
                If BaseSchema Is Nothing Then
                    SetSQLProps
                End If
                Return BaseSchema
            End Get
        End Property
		
		''' <summary>
		''' Builds the column list only while IsSchemaInitialized is False. The Add order below
		''' fixes each column's index, from 0 for PK_Habilitacoes3CicloNotas to 13 for Ordem. The
		''' XxxColumn properties read columns by that position, so inserting or reordering a column
		''' here shifts their results.
		''' </summary>
		Private Shared Sub GetTableSchema()           
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("D_Habilitacoes3CicloNotas", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                ' Starts with an empty column collection; the blocks below fill it in order.
                schema.Columns = New TableSchema.TableColumnCollection()
                ' The table is addressed in the dbo schema of the SubSonicProviderIdentificacao
                ' data source.
                schema.SchemaName = "dbo"
                'columns
                
                Dim colvarPk_Habilitacoes3CicloNotas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_Habilitacoes3CicloNotas.ColumnName = "PK_Habilitacoes3CicloNotas"
                colvarPk_Habilitacoes3CicloNotas.DataType = DbType.Int32
                colvarPk_Habilitacoes3CicloNotas.MaxLength = 0
                ' Identity key generated by the database on insert, which is why Insert takes no
                ' key argument.
                colvarPk_Habilitacoes3CicloNotas.AutoIncrement = True
                colvarPk_Habilitacoes3CicloNotas.IsNullable = False
                colvarPk_Habilitacoes3CicloNotas.IsPrimaryKey = True
                colvarPk_Habilitacoes3CicloNotas.IsForeignKey = False
                colvarPk_Habilitacoes3CicloNotas.IsReadOnly = False
                schema.Columns.Add(colvarPk_Habilitacoes3CicloNotas)
                
                Dim colvarFk_Habilitacoes3Ciclo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Habilitacoes3Ciclo.ColumnName = "FK_Habilitacoes3Ciclo"
                colvarFk_Habilitacoes3Ciclo.DataType = DbType.Int32
                colvarFk_Habilitacoes3Ciclo.MaxLength = 0
                colvarFk_Habilitacoes3Ciclo.AutoIncrement = False
                ' Both FK_ columns are nullable and have IsForeignKey set to False, so this schema
                ' declares no link to another table.
                colvarFk_Habilitacoes3Ciclo.IsNullable = True
                colvarFk_Habilitacoes3Ciclo.IsPrimaryKey = False
                colvarFk_Habilitacoes3Ciclo.IsForeignKey = False
                colvarFk_Habilitacoes3Ciclo.IsReadOnly = False
                schema.Columns.Add(colvarFk_Habilitacoes3Ciclo)
                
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
                
                Dim colvarNomeDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNomeDisciplina.ColumnName = "NomeDisciplina"
                ' Non-Unicode text column of at most 255 characters.
                colvarNomeDisciplina.DataType = DbType.AnsiString
                colvarNomeDisciplina.MaxLength = 255
                colvarNomeDisciplina.AutoIncrement = False
                colvarNomeDisciplina.IsNullable = True
                colvarNomeDisciplina.IsPrimaryKey = False
                colvarNomeDisciplina.IsForeignKey = False
                colvarNomeDisciplina.IsReadOnly = False
                schema.Columns.Add(colvarNomeDisciplina)
                
                Dim colvarNota7Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNota7Ano.ColumnName = "Nota7Ano"
                ' The four mark columns (Nota7Ano, Nota8Ano, Nota9Ano, NotaExame) are non-Unicode
                ' text of up to 50 characters, so marks are handled as strings, not numbers.
                colvarNota7Ano.DataType = DbType.AnsiString
                colvarNota7Ano.MaxLength = 50
                colvarNota7Ano.AutoIncrement = False
                colvarNota7Ano.IsNullable = True
                colvarNota7Ano.IsPrimaryKey = False
                colvarNota7Ano.IsForeignKey = False
                colvarNota7Ano.IsReadOnly = False
                schema.Columns.Add(colvarNota7Ano)
                
                Dim colvarNota8Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNota8Ano.ColumnName = "Nota8Ano"
                colvarNota8Ano.DataType = DbType.AnsiString
                colvarNota8Ano.MaxLength = 50
                colvarNota8Ano.AutoIncrement = False
                colvarNota8Ano.IsNullable = True
                colvarNota8Ano.IsPrimaryKey = False
                colvarNota8Ano.IsForeignKey = False
                colvarNota8Ano.IsReadOnly = False
                schema.Columns.Add(colvarNota8Ano)
                
                Dim colvarNota9Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNota9Ano.ColumnName = "Nota9Ano"
                colvarNota9Ano.DataType = DbType.AnsiString
                colvarNota9Ano.MaxLength = 50
                colvarNota9Ano.AutoIncrement = False
                colvarNota9Ano.IsNullable = True
                colvarNota9Ano.IsPrimaryKey = False
                colvarNota9Ano.IsForeignKey = False
                colvarNota9Ano.IsReadOnly = False
                schema.Columns.Add(colvarNota9Ano)
                
                Dim colvarNotaExame As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNotaExame.ColumnName = "NotaExame"
                colvarNotaExame.DataType = DbType.AnsiString
                colvarNotaExame.MaxLength = 50
                colvarNotaExame.AutoIncrement = False
                colvarNotaExame.IsNullable = True
                colvarNotaExame.IsPrimaryKey = False
                colvarNotaExame.IsForeignKey = False
                colvarNotaExame.IsReadOnly = False
                schema.Columns.Add(colvarNotaExame)
                
                Dim colvarRegistoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarRegistoManual.ColumnName = "RegistoManual"
                ' Nullable Boolean. The RegistoManual property reads NULL as False, and
                ' RegistoManualHasValue tells the two apart.
                colvarRegistoManual.DataType = DbType.Boolean
                colvarRegistoManual.MaxLength = 0
                colvarRegistoManual.AutoIncrement = False
                colvarRegistoManual.IsNullable = True
                colvarRegistoManual.IsPrimaryKey = False
                colvarRegistoManual.IsForeignKey = False
                colvarRegistoManual.IsReadOnly = False
                schema.Columns.Add(colvarRegistoManual)
                
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                ' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are ordinary nullable columns
                ' here, filled through their properties or through the Insert and Update
                ' arguments.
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
                
                Dim colvarOrdem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarOrdem.ColumnName = "Ordem"
                ' Last column added, which gives it index 13; OrdemColumn relies on that index.
                colvarOrdem.DataType = DbType.Int32
                colvarOrdem.MaxLength = 0
                colvarOrdem.AutoIncrement = False
                colvarOrdem.IsNullable = True
                colvarOrdem.IsPrimaryKey = False
                colvarOrdem.IsForeignKey = False
                colvarOrdem.IsReadOnly = False
                schema.Columns.Add(colvarOrdem)
                
                ' Stored in BaseSchema before it is registered, so from now on Schema returns this
                ' instance.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_Habilitacoes3CicloNotas",schema)
           End If
        End Sub
		
        ''' <summary>
        ''' Returns a new Query over this table on each call. Going through Schema ensures the
        ''' schema is built first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region


#Region ".Properties"
		
		''' <summary>
		''' Primary key read directly as Integer. As an identity column, its value is set by the
		''' database on insert.
		''' </summary>
		<XmlAttribute("Pk_Habilitacoes3CicloNotas")> _
        Public Property Pk_Habilitacoes3CicloNotas() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Habilitacoes3CicloNotas)
            End Get
            Set (value As Integer)
                SetColumnValue(Columns.Pk_Habilitacoes3CicloNotas, value)
            End Set        
        End Property
        
		<XmlAttribute("Fk_Habilitacoes3Ciclo")> _
        Public Property Fk_Habilitacoes3Ciclo() As Integer
            Get
                ' Reads the column as Integer? so that NULL comes back as 0. Callers that must
                ' tell NULL from a stored 0 use Fk_Habilitacoes3CicloHasValue.
                Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Habilitacoes3Ciclo)
                If ret Is Nothing Then
                    Return 0          
                Else
                    Return ret.Value
                End If
            End Get
            Set (value As Integer)
                ' Always stores a value. To write NULL, set Fk_Habilitacoes3CicloHasValue to False
                ' instead.
                SetColumnValue(Columns.Fk_Habilitacoes3Ciclo, value)
            End Set        
        End Property
        
        ''' <summary>
        ''' Kept out of XML because it only describes the null state of Fk_Habilitacoes3Ciclo.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_Habilitacoes3CicloHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Habilitacoes3Ciclo) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set (value As Boolean)
                ' Setting False writes NULL. Setting True writes 0 only when the column is NULL
                ' and otherwise leaves it alone: a stored 7 stays 7, while NULL becomes 0.
                Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Habilitacoes3Ciclo)
                If Not value Then
                    SetColumnValue(Columns.Fk_Habilitacoes3Ciclo, Nothing)
                ElseIf value And val Is Nothing Then
                    SetColumnValue(Columns.Fk_Habilitacoes3Ciclo, 0)
                End If
            End Set        
        End Property
	  
		<XmlAttribute("Fk_Disciplina")> _
        Public Property Fk_Disciplina() As Integer
            Get
                ' Same NULL-to-0 mapping as Fk_Habilitacoes3Ciclo; use Fk_DisciplinaHasValue to
                ' detect NULL.
                Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Disciplina)
                If ret Is Nothing Then
                    Return 0          
                Else
                    Return ret.Value
                End If
            End Get
            Set (value As Integer)
                SetColumnValue(Columns.Fk_Disciplina, value)
            End Set        
        End Property
        
        <XmlIgnore()> _
        Public Property Fk_DisciplinaHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Disciplina) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set (value As Boolean)
                ' Same rules as Fk_Habilitacoes3CicloHasValue: False writes NULL, and True turns
                ' only a NULL into 0.
                Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Disciplina)
                If Not value Then
                    SetColumnValue(Columns.Fk_Disciplina, Nothing)
                ElseIf value And val Is Nothing Then
                    SetColumnValue(Columns.Fk_Disciplina, 0)
                End If
            End Set        
        End Property
	  
		<XmlAttribute("NomeDisciplina")> _
        Public Property NomeDisciplina() As String
            Get
                ' String columns have no HasValue companion; the getter returns whatever
                ' GetColumnValue yields for the column.
                Return GetColumnValue(Of String)(Columns.NomeDisciplina)
            End Get
            Set (value As String)
                SetColumnValue(Columns.NomeDisciplina, value)
            End Set        
        End Property
	   
		<XmlAttribute("Nota7Ano")> _
        Public Property Nota7Ano() As String
            Get
                ' No length check is made here. The schema limits this column to 50 characters,
                ' and Save is the point where a longer value would meet that limit.
                Return GetColumnValue(Of String)(Columns.Nota7Ano)
            End Get
            Set (value As String)
                SetColumnValue(Columns.Nota7Ano, value)
            End Set        
        End Property
	   
		<XmlAttribute("Nota8Ano")> _
        Public Property Nota8Ano() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nota8Ano)
            End Get
            Set (value As String)
                SetColumnValue(Columns.Nota8Ano, value)
            End Set        
        End Property
	   
		<XmlAttribute("Nota9Ano")> _
        Public Property Nota9Ano() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nota9Ano)
            End Get
            Set (value As String)
                SetColumnValue(Columns.Nota9Ano, value)
            End Set        
        End Property
	   
		<XmlAttribute("NotaExame")> _
        Public Property NotaExame() As String
            Get
                Return GetColumnValue(Of String)(Columns.NotaExame)
            End Get
            Set (value As String)
                SetColumnValue(Columns.NotaExame, value)
            End Set        
        End Property
	  
		<XmlAttribute("RegistoManual")> _
        Public Property RegistoManual() As Boolean
            Get
                ' NULL reads as False, exactly like a stored False; RegistoManualHasValue
                ' distinguishes them.
                Dim ret As Boolean? = GetColumnValue(Of Boolean?)(Columns.RegistoManual)
                If ret Is Nothing Then
                    Return False          
                Else
                    Return ret.Value
                End If
            End Get
            Set (value As Boolean)
                SetColumnValue(Columns.RegistoManual, value)
            End Set        
        End Property
        
        <XmlIgnore()> _
        Public Property RegistoManualHasValue() As Boolean
            Get
                If GetColumnValue(Of Boolean?)(Columns.RegistoManual) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set (value As Boolean)
                Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.RegistoManual)
                If Not value Then
                    SetColumnValue(Columns.RegistoManual, Nothing)
                ElseIf value And val Is Nothing Then
                    ' Marking a NULL RegistoManual as present stores False.
                    SetColumnValue(Columns.RegistoManual, False)
                End If
            End Set        
        End Property
	  
		<XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' NULL maps to the fixed fallback date built here, not to DateTime.MinValue. A
                ' stored value equal to that date reads the same, so use CreatedOnHasValue to
                ' detect NULL.
                Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If ret Is Nothing Then
                    Return New DateTime(1900,1,1)        
                Else
                    Return ret.Value
                End If
            End Get
            Set (value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set        
        End Property
        
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set (value As Boolean)
                Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And val Is Nothing Then
                    ' Marking a NULL CreatedOn as present stores the same fallback date the getter
                    ' returns.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
                End If
            End Set        
        End Property
	  
		<XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set (value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set        
        End Property
	  
		<XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' Same NULL-to-fallback-date mapping as CreatedOn; use ModifiedOnHasValue to
                ' detect NULL.
                Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If ret Is Nothing Then
                    Return New DateTime(1900,1,1)        
                Else
                    Return ret.Value
                End If
            End Get
            Set (value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set        
        End Property
        
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set (value As Boolean)
                Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And val Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
                End If
            End Set        
        End Property
	  
		<XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set (value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set        
        End Property
	  
		<XmlAttribute("Ordem")> _
        Public Property Ordem() As Integer
            Get
                ' NULL reads as 0, the same as a stored 0; OrdemHasValue tells them apart.
                Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Ordem)
                If ret Is Nothing Then
                    Return 0          
                Else
                    Return ret.Value
                End If
            End Get
            Set (value As Integer)
                SetColumnValue(Columns.Ordem, value)
            End Set        
        End Property
        
        <XmlIgnore()> _
        Public Property OrdemHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Ordem) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set (value As Boolean)
                ' False writes NULL, and True turns only a NULL into 0.
                Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Ordem)
                If Not value Then
                    SetColumnValue(Columns.Ordem, Nothing)
                ElseIf value And val Is Nothing Then
                    SetColumnValue(Columns.Ordem, 0)
                End If
            End Set        
        End Property
	  
#End Region

    ''' <summary>
    ''' Creates and saves a new row from the arguments, leaving the key for the database to
    ''' generate. Every non-string nullable column receives a value through its setter, so Insert
    ''' writes 0, False or the given date there and never NULL.
    ''' </summary>
    Public Shared Sub Insert(varFk_Habilitacoes3Ciclo As Integer, varFk_Disciplina As Integer, varNomeDisciplina As String, varNota7Ano As String, varNota8Ano As String, varNota9Ano As String, varNotaExame As String, varRegistoManual As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varOrdem As Integer)
        Dim item As New Habilitacoes3CicloNota
        item.Fk_Habilitacoes3Ciclo = varFk_Habilitacoes3Ciclo
        item.Fk_Disciplina = varFk_Disciplina
        item.NomeDisciplina = varNomeDisciplina
        item.Nota7Ano = varNota7Ano
        item.Nota8Ano = varNota8Ano
        item.Nota9Ano = varNota9Ano
        item.NotaExame = varNotaExame
        item.RegistoManual = varRegistoManual
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.Ordem = varOrdem

        ' Inside a web request, the name passed to Save comes from HttpContext.Current.User.
        ' Otherwise it comes from the thread's CurrentPrincipal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the row with key varPk_Habilitacoes3CicloNotas without reading it first. A fresh
    ''' record is filled from every argument, including CreatedOn and CreatedBy, so callers must
    ''' pass the current values of any columns they want to keep.
    ''' </summary>
    Public Shared Sub Update(varPk_Habilitacoes3CicloNotas As Integer, varFk_Habilitacoes3Ciclo As Integer, varFk_Disciplina As Integer, varNomeDisciplina As String, varNota7Ano As String, varNota8Ano As String, varNota9Ano As String, varNotaExame As String, varRegistoManual As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varOrdem As Integer)
        Dim item As New Habilitacoes3CicloNota
        item.Pk_Habilitacoes3CicloNotas = varPk_Habilitacoes3CicloNotas
        item.Fk_Habilitacoes3Ciclo = varFk_Habilitacoes3Ciclo
        item.Fk_Disciplina = varFk_Disciplina
        item.NomeDisciplina = varNomeDisciplina
        item.Nota7Ano = varNota7Ano
        item.Nota8Ano = varNota8Ano
        item.Nota9Ano = varNota9Ano
        item.NotaExame = varNotaExame
        item.RegistoManual = varRegistoManual
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.Ordem = varOrdem
        ' Clears the new flag that New() set, so Save treats the record as an existing row with
        ' the given key.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#Region "Typed Columns"

        ''' <summary>
        ''' Returns the column at position 0 of GetTableSchema's Add order. Going through Schema
        ''' builds the schema first if it is missing.
        ''' </summary>
        Public Shared ReadOnly Property Pk_Habilitacoes3CicloNotasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_Habilitacoes3CicloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property NomeDisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Nota7AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property Nota8AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property Nota9AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property NotaExameColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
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

        ''' <summary>
        ''' Index 13 is the last column. These indexes must follow any change to the Add order in
        ''' GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names that every property uses as keys for GetColumnValue and
        ''' SetColumnValue. The strings follow the schema spelling (FK_Disciplina), not the property
        ''' spelling (Fk_Disciplina).
        ''' </summary>
        Public Structure Columns
		    
            ''' <summary>
            ''' A Visual Basic Structure must declare at least one instance member; x is that member
            ''' and is never read here.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' These are Public Shared fields, not constants, so assigning to one changes the
            ''' column name that every record uses.
            ''' </summary>
            Public Shared Pk_Habilitacoes3CicloNotas As String = "PK_Habilitacoes3CicloNotas"
            Public Shared Fk_Habilitacoes3Ciclo As String = "FK_Habilitacoes3Ciclo"
            Public Shared Fk_Disciplina As String = "FK_Disciplina"
            Public Shared NomeDisciplina As String = "NomeDisciplina"
            Public Shared Nota7Ano As String = "Nota7Ano"
            Public Shared Nota8Ano As String = "Nota8Ano"
            Public Shared Nota9Ano As String = "Nota9Ano"
            Public Shared NotaExame As String = "NotaExame"
            Public Shared RegistoManual As String = "RegistoManual"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared Ordem As String = "Ordem"
        End Structure
#End Region

End Class
End Namespace

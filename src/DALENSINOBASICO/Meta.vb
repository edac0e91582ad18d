' Maps the CA_Metas table of the SubSonicProviderEnsinoBasico provider to the Meta active record,
' and offers a typed collection of those records with an in-memory filter. GetTableSchema builds
' the table schema once, lazily, and registers it with the provider so queries can resolve it.
' Each constructor and the Schema property reach it through SetSQLProps. Typed properties read and
' write row values through GetColumnValue and SetColumnValue, keyed by the names in the Columns
' structure. The shared Insert and Update helpers fill a fresh instance from their arguments and
' save it under the current web or thread identity.
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
'''<summary>
''' Strongly-typed collection for the MetasPercentagen class.
'''</summary>
<Serializable()> _
Public Class MetasPercentagenCollection
    Inherits ActiveList(Of MetasPercentagen, MetasPercentagenCollection)

    ''' <summary>
    ''' Removes, in place, every item that fails an Equals condition in the inherited wheres list,
    ''' and returns the same collection, so the caller's list shrinks too. Conditions with any other
    ''' comparison are ignored. For example, with a single Where of AnoLectivo equals 5, an item
    ''' whose AnoLectivo is 6 is removed and an item with 5 stays.
    ''' </summary>
    Public Function Filter() As MetasPercentagenCollection

        ' Walks from the last index down to 0 so that removing the current item does not shift the
        ' indexes still to be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim obj As MetasPercentagen = Me(i)
            For Each colvalue As Where In wheres
                Dim found As Boolean = False
                ' Looks up, by reflection, the property named after the condition's column, so the
                ' column name has to match a public property of Meta exactly, case included.
                Dim prop As PropertyInfo = obj.GetType().GetProperty(colvalue.ColumnName)
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(obj, Nothing)
                    Select Case colvalue.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares boxed values by type as well as value, so a
                            ' boxed Integer property compared with a Long parameter of the same
                            ' number counts as not equal; the parameter type has to match the
                            ' property type.
                            If Not Object.Equals(val, colvalue.ParameterValue) Then
                                ' Here found means the item failed a condition and must be
                                ' removed, not that it matched.
                                found = True
                            End If
                    End Select
                End If
                If found Then
                    Me.Remove(obj)
                    ' Once the item is removed, its remaining conditions are skipped.
                    Exit For
                End If
            Next
        Next
        Return Me

    End Function

End Class

    
    
    ''' <summary>
    ''' Active Record object which wraps the CA_Metas table.
    ''' </summary>
    <Serializable()> _
    Public Class Meta
        Inherits ActiveRecord(Of Meta)
        
        ' Default constructor creates a new object and sets its defaults.
        Public Sub New()
            ' The schema is built first so that the default and state calls that follow have the
            ' table columns to work on.
            SetSQLProps()
            InitSetDefaults()
            ' MarkNew flags the instance as not yet stored, so a later Save inserts it.
            MarkNew()
        End Sub
        
        ' Constructor optionally applies the database defaults to the new object.
        Public Sub New(useDatabaseDefaults As Boolean)
            ' Unlike the parameterless constructor, this one never calls SetDefaults. With
            ' useDatabaseDefaults False the object starts with no defaults applied, and with True
            ' ForceDefaults is applied instead.
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ' Sets the defaults of the object.
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ' Constructor creates a new object and loads instance with object of given key value.
        Public Sub New(keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            ' Unlike the constructors that create a new record, this one does not call MarkNew;
            ' the instance state is left to LoadByKey.
            LoadByKey(keyID)
        End Sub
        
        ' Constructor creates a new object and loads instance with object of given parameter name and value.
        Public Sub New(columnName As String, columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            ' columnName should be one of the names in the Columns structure, since those are the
            ' names the schema knows.
            LoadByParam(columnName,columnValue)
        End Sub

        
        
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' The first access builds the schema. Later accesses return the cached BaseSchema,
                ' which is shared by all instances.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                
                Return BaseSchema
            End Get
        End Property

        
        
        Private Shared Sub GetTableSchema()
            ' The IsSchemaInitialized guard makes the call from every constructor cheap once the
            ' schema exists, and keeps the registration below from running again.
            If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("CA_Metas", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            '
            'columns
            Dim colvarPkMeta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Pk_Meta is an auto-increment primary key, which is why Insert never assigns it and
            ' leaves it to the database.
            colvarPkMeta.ColumnName = "Pk_Meta"
            colvarPkMeta.DataType = DbType.Int32
            colvarPkMeta.IsNullable = False
            colvarPkMeta.IsPrimaryKey = True
            colvarPkMeta.AutoIncrement = True
            ' The order of the Columns.Add calls fixes each column's index, and the Column
            ' properties at the end of the class rely on those indexes; inserting or reordering a
            ' column here shifts them.
            schema.Columns.Add(colvarPkMeta)
            
            Dim colvarFkNivelEnsino As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkNivelEnsino.ColumnName = "Fk_NivelEnsino"
            colvarFkNivelEnsino.DataType = DbType.Int32
            colvarFkNivelEnsino.IsNullable = False
            colvarFkNivelEnsino.IsPrimaryKey = False
            colvarFkNivelEnsino.AutoIncrement = False
            schema.Columns.Add(colvarFkNivelEnsino)
            
            Dim colvarFkDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkDisciplina.ColumnName = "Fk_Disciplina"
            colvarFkDisciplina.DataType = DbType.Int32
            colvarFkDisciplina.IsNullable = False
            colvarFkDisciplina.IsPrimaryKey = False
            colvarFkDisciplina.AutoIncrement = False
            schema.Columns.Add(colvarFkDisciplina)
            
            Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDescricao.ColumnName = "Descricao"
            colvarDescricao.DataType = DbType.AnsiString
            ' Descricao allows 500 ANSI characters, while the other string columns, CreatedBy and
            ' ModifiedBy, allow 50.
            colvarDescricao.MaxLength = 500
            colvarDescricao.IsNullable = False
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.AutoIncrement = False
            schema.Columns.Add(colvarDescricao)
            
            Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = DbType.Int32
            colvarAnoLectivo.IsNullable = False
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.AutoIncrement = False
            schema.Columns.Add(colvarAnoLectivo)
            
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            ' The four audit columns, CreatedOn, CreatedBy, ModifiedOn and ModifiedBy, are the
            ' only nullable ones. The DateTime properties below map a null value to a fixed
            ' sentinel date.
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.AutoIncrement = False
            schema.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.AutoIncrement = False
            schema.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.AutoIncrement = False
            schema.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.AutoIncrement = False
            schema.Columns.Add(colvarModifiedBy)
            
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_Metas",schema)
            End If
        End Sub
        
        Public Shared Function CreateQuery() As Query
            ' Because Schema builds itself on demand, a query can be created before any Meta
            ' instance exists.
            Return New Query(Schema)
        End Function
        
#Region "Columns Struct"
        ''' <summary>
        ''' Holds the name keys used by the properties and by Filter conditions. Each value must
        ''' equal the ColumnName given in GetTableSchema.
        ''' </summary>
        Public Structure Columns
            
            Dim x As Integer
            
            Public Shared Pk_Meta As String = "Pk_Meta"
            
            Public Shared Fk_NivelEnsino As String = "Fk_NivelEnsino"
            
            Public Shared Fk_Disciplina As String = "Fk_Disciplina"
            
            Public Shared Descricao As String = "Descricao"
            
            Public Shared AnoLectivo As String = "AnoLectivo"
            
            Public Shared CreatedOn As String = "CreatedOn"
            
            Public Shared CreatedBy As String = "CreatedBy"
            
            Public Shared ModifiedOn As String = "ModifiedOn"
            
            Public Shared ModifiedBy As String = "ModifiedBy"
            
        End Structure

#End Region
        
    
#Region "Props"
          
        ''' <summary>
        ''' XmlAttribute serialises each column as an attribute carrying the column's own name.
        ''' </summary>
        <XmlAttribute("Pk_Meta")> _
        Public Property Pk_Meta As Integer 
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Meta)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_Meta, value)
            End Set
        End Property
          
        <XmlAttribute("Fk_NivelEnsino")> _
        Public Property Fk_NivelEnsino As Integer 
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_NivelEnsino)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_NivelEnsino, value)
            End Set
        End Property
          
        <XmlAttribute("Fk_Disciplina")> _
        Public Property Fk_Disciplina As Integer 
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Disciplina)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Disciplina, value)
            End Set
        End Property
          
        <XmlAttribute("Descricao")> _
        Public Property Descricao As String 
            Get
                Return GetColumnValue(Of String)(Columns.Descricao)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Descricao, value)
            End Set
        End Property
          
        <XmlAttribute("AnoLectivo")> _
        Public Property AnoLectivo As Integer 
            Get
                Return GetColumnValue(Of Integer)(Columns.AnoLectivo)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.AnoLectivo, value)
            End Set
        End Property
          
        <XmlAttribute("CreatedOn")>  _
        Public Property CreatedOn As DateTime
            Get
                 Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                 ' A null CreatedOn reads as New DateTime(1900, 1, 1) instead of failing, so a
                 ' caller cannot tell that sentinel from null without checking CreatedOnHasValue.
                 Return If(val Is Nothing, New DateTime(1900, 1, 1), val)
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Kept out of XML, so only the CreatedOn attribute is serialised and the null state is not
        ''' round-tripped.
        ''' </summary>
        <XmlIgnore> _
        Public Property CreatedOnHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing, False, True)
             End Get
            Set(value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                ' False clears the column to null. True only fills a null column with the 1900
                ' sentinel and leaves an existing value alone, so setting True on a row that
                ' already holds a creation time keeps that time.
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, nothing)
                Else
                    If value And (val is Nothing) Then 
                       SetColumnValue(Columns.CreatedOn, new DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property
        
          
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String 
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property
          
        <XmlAttribute("ModifiedOn")>  _
        Public Property ModifiedOn As DateTime
            Get
                 Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                 ' ModifiedOn uses the same null-to-1900 mapping as CreatedOn, paired with
                 ' ModifiedOnHasValue.
                 Return If(val Is Nothing, New DateTime(1900, 1, 1), val)
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore> _
        Public Property ModifiedOnHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing, False, True)
             End Get
            Set(value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                ' The setter follows the same rules as CreatedOnHasValue: False nulls the column,
                ' and True fills only a null column with the sentinel.
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, nothing)
                Else
                    If value And (val is Nothing) Then 
                       SetColumnValue(Columns.ModifiedOn, new DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property
        
          
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy As String 
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property
          
#End Region

            
#Region "Shared Methods"
          
        Public Shared Sub Insert(varFk_NivelEnsino As Integer, varFk_Disciplina As Integer, varDescricao As String, varAnoLectivo As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            ' New() applies defaults and marks the item new, so the Save below inserts a row and
            ' the database supplies Pk_Meta.
            Dim item As New Meta()
            
            item.Fk_NivelEnsino = varFk_NivelEnsino
            
            item.Fk_Disciplina = varFk_Disciplina
            
            item.Descricao = varDescricao
            
            item.AnoLectivo = varAnoLectivo
            
            ' Because CreatedOn and ModifiedOn arrive as DateTime, Insert always stores a value in
            ' them and never null.
            item.CreatedOn = varCreatedOn
            
            item.CreatedBy = varCreatedBy
            
            item.ModifiedOn = varModifiedOn
            
            item.ModifiedBy = varModifiedBy
            
        ' Save receives the user name of the current web request when there is one, and otherwise
        ' the name of the thread's current principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
        End Sub
        
        Public Shared Sub Update(varPk_Meta As Integer, varFk_NivelEnsino As Integer, varFk_Disciplina As Integer, varDescricao As String, varAnoLectivo As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            ' Builds a fresh instance rather than loading the row, so every column is overwritten
            ' with the given arguments, including the audit columns.
            Dim item As New Meta()
            
                item.Pk_Meta = varPk_Meta
                
                item.Fk_NivelEnsino = varFk_NivelEnsino
                
                item.Fk_Disciplina = varFk_Disciplina
                
                item.Descricao = varDescricao
                
                item.AnoLectivo = varAnoLectivo
                
                item.CreatedOn = varCreatedOn
                
                item.CreatedBy = varCreatedBy
                
                item.ModifiedOn = varModifiedOn
                
                item.ModifiedBy = varModifiedBy
                
            ' Clearing IsNew after New() has marked the item new makes Save treat it as the
            ' existing row identified by varPk_Meta instead of inserting it.
            item.IsNew = False
            
        If System.Web.HttpContext.Current IsNot Nothing Then
            ' The same identity choice as Insert: the web request's user if a request is active,
            ' otherwise the thread principal.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
        End Sub
        
#End Region

        
#Region "Columns"
        
        
        Public Shared ReadOnly Property Pk_MetaColumn() As TableSchema.TableColumn
            Get
                ' Columns are fetched by position, matching the order of Columns.Add in
                ' GetTableSchema; index 0 is Pk_Meta, 3 is Descricao and 8 is ModifiedBy.
                Return Schema.Columns(0)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_NivelEnsinoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
            Get
                ' Index 3 is Descricao only while it stays the fourth column added in
                ' GetTableSchema.
                Return Schema.Columns(3)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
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
                ' Index 8 is the last of the nine columns, so it refers to ModifiedBy only while
                ' GetTableSchema keeps adding ModifiedBy ninth.
                Return Schema.Columns(8)
            End Get
        End Property
        
        
#End Region
    End Class
End Namespace

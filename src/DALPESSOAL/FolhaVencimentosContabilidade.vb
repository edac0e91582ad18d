' Maps the FolhaVencimentosContabilidade database table to a SubSonic ActiveRecord class, and adds
' a typed list class that can prune itself in memory. The record class builds its column schema
' once and registers it with the named data provider. Each property reads or writes a column
' through the base class, using the name held in the Columns structure. Nullable integer and date
' columns are exposed as plain values, each with a companion HasValue flag that sets or tests
' null. Shared Insert and Update fill a fresh record from their arguments and save it under the
' current web or thread user name.
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the FolhaVencimentosContabilidade class.
''' </summary>
<Serializable()> _
Public Class FolhaVencimentosContabilidadeCollection
    Inherits ActiveList(Of FolhaVencimentosContabilidade, FolhaVencimentosContabilidadeCollection)

    ''' <summary>
    ''' Removes, in place, every item that fails any of the list's Where conditions, so the
    ''' conditions combine with AND. Only Equals comparisons are tested; a condition with any other
    ''' comparison never removes an item. Example: with Where Ano = 2020 and Where Mes = 3, an item
    ''' with Ano 2020 and Mes 4 passes the first condition, fails the second and is removed.
    ''' </summary>
    Public Function Filter() As FolhaVencimentosContabilidadeCollection
        ' Walks from the last index down so that removing the current item shifts only positions
        ' that were already visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As FolhaVencimentosContabilidade = Me(i)
            For Each col As SubSonic.Where In Me.wheres
                Dim compare As Boolean = False
                ' The column name is matched to a property ignoring case, so a schema name such as
                ' FK_Fornecedor finds the property Fk_Fornecedor and
                ' PK_FolhaVencimentosContabilidade finds Pk_FolhaVencimentosContabilidade.
                Dim pi As PropertyInfo = item.GetType.GetProperty(col.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                ' Only readable properties are compared; for a property without a getter, compare
                ' stays False and the item is kept.
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares boxed values by type as well as value, so the
                            ' parameter must have the property's type: 5 as a Long does not equal
                            ' an Integer 5. The value is read through the typed getter, so a null
                            ' Ano compares as 0.
                            If Not Object.Equals(val, col.ParameterValue) Then compare = True

                    End Select
                End If

                If compare Then
                    Me.Remove(item)
                    ' Once the item is removed no further condition needs testing, and leaving the
                    ' loop prevents a second Remove of the same item.
                    Exit For
                End If
            Next
        Next
        ' Returns the list itself, now shorter, rather than a copy; anyone holding the list sees
        ' the removals, and calls can be chained.
        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the FolhaVencimentosContabilidade table.
''' </summary>
<Serializable()> _
Public Class FolhaVencimentosContabilidade
    Inherits ActiveRecord(Of FolhaVencimentosContabilidade)

    '''<summary>
    ''' Builds a new object and sets it's default values.
    '''</summary>
    Public Sub New()
        ' SetSQLProps runs first in every constructor so the schema is built before defaults or
        ' loading touch any column.
        SetSQLProps()
        InitSetDefaults()
        ' Marking the record new makes a later Save insert a row rather than update one.
        MarkNew()
    End Sub
    '''<summary>
    ''' Builds a new object and sets it's default values.
    '''</summary> 
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' Unlike the parameterless constructor, this one never calls SetDefaults: with False no
        ' default step runs, and with True ForceDefaults is used instead.
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Wraps the base SetDefaults so the constructors share one default step.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    '''<summary>
    ''' Builds a new object from the key id passed and hydrates the object.
    '''</summary>
    ''' <param name="keyID">The type of the KeyID is dependant on the primary key of the table.</param>
    Public Sub New(ByVal keyID As Object)
        ' Builds the schema, applies defaults, then loads the row whose primary key equals keyID;
        ' unlike the other constructors, this one does not mark the record new.
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    '''<summary>
    '''Builds a new object from the parameters passed.  Wheres are strung together with AND operators.
    '''</summary>
    ''' <param name="columnName">Name of column to search</param>
    ''' <param name="columnValue">Value to look for</param>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        ' Loads by a single column and value; columnName is expected to be one of the names held
        ' in Columns.
        LoadByParam(columnName, columnValue)
    End Sub
    
    ''' <summary>
    ''' Can be called repeatedly, because GetTableSchema does nothing once the schema is
    ''' initialized; every constructor and the Schema property rely on this.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    
   
    ''' <summary>
    ''' Builds the schema on first access, so shared members such as CreateQuery and the typed
    ''' column accessors work before any record has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema is reached from a Shared member, so it is built once and then reused by
            ' every instance.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property
    
    Private Shared Sub GetTableSchema() 
        ' The guard keeps the schema from being built and registered on the provider more than
        ' once.
        If Not IsSchemaInitialized Then
        'Schema declaration
        Dim schema As TableSchema.Table = New TableSchema.Table("FolhaVencimentosContabilidade", TableType.Table, DataService.GetInstance("SubSonicProviderFenneZa"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"
        ' Columns are added in a fixed order, and the typed column accessors read them by index 0
        ' to 12 in that order. Inserting or moving a column here therefore shifts every accessor
        ' after it. The key is an auto-increment Int32 that may not be null.
        Dim colvarPKFolhaVencimentosContabilidade As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarPKFolhaVencimentosContabilidade.ColumnName = "PK_FolhaVencimentosContabilidade"
        colvarPKFolhaVencimentosContabilidade.DataType = DbType.Int32
        colvarPKFolhaVencimentosContabilidade.MaxLength = 0
        colvarPKFolhaVencimentosContabilidade.AutoIncrement = True
        colvarPKFolhaVencimentosContabilidade.IsNullable = False
        colvarPKFolhaVencimentosContabilidade.IsPrimaryKey = True
        colvarPKFolhaVencimentosContabilidade.IsForeignKey = False
        colvarPKFolhaVencimentosContabilidade.IsReadOnly = False
        ' Each Add appends to the collection, which fixes the key as index 0.
        schema.Columns.Add(colvarPKFolhaVencimentosContabilidade)
        
        ' Apart from the key, every column here is nullable; the integer and date columns have
        ' MaxLength 0, and the three AnsiString name columns allow 250 characters.
        Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarAno.ColumnName = "Ano"
        colvarAno.DataType = DbType.Int32
        colvarAno.MaxLength = 0
        colvarAno.AutoIncrement = False
        colvarAno.IsNullable = True
        colvarAno.IsPrimaryKey = False
        colvarAno.IsForeignKey = False
        colvarAno.IsReadOnly = False
        schema.Columns.Add(colvarAno)
        
        Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarMes.ColumnName = "Mes"
        colvarMes.DataType = DbType.Int32
        colvarMes.MaxLength = 0
        colvarMes.AutoIncrement = False
        colvarMes.IsNullable = True
        colvarMes.IsPrimaryKey = False
        colvarMes.IsForeignKey = False
        colvarMes.IsReadOnly = False
        schema.Columns.Add(colvarMes)
        
        Dim colvarFonteFinanciamento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFonteFinanciamento.ColumnName = "FonteFinanciamento"
        colvarFonteFinanciamento.DataType = DbType.Int32
        colvarFonteFinanciamento.MaxLength = 0
        colvarFonteFinanciamento.AutoIncrement = False
        colvarFonteFinanciamento.IsNullable = True
        colvarFonteFinanciamento.IsPrimaryKey = False
        colvarFonteFinanciamento.IsForeignKey = False
        colvarFonteFinanciamento.IsReadOnly = False
        schema.Columns.Add(colvarFonteFinanciamento)
        
        Dim colvarFkRubrica As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFkRubrica.ColumnName = "Fk_Rubrica"
        colvarFkRubrica.DataType = DbType.Int32
        colvarFkRubrica.MaxLength = 0
        colvarFkRubrica.AutoIncrement = False
        colvarFkRubrica.IsNullable = True
        colvarFkRubrica.IsPrimaryKey = False
        colvarFkRubrica.IsForeignKey = False
        colvarFkRubrica.IsReadOnly = False
        schema.Columns.Add(colvarFkRubrica)
        
        Dim colvarFkFornecedor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFkFornecedor.ColumnName = "FK_Fornecedor"
        colvarFkFornecedor.DataType = DbType.Int32
        colvarFkFornecedor.MaxLength = 0
        colvarFkFornecedor.AutoIncrement = False
        colvarFkFornecedor.IsNullable = True
        colvarFkFornecedor.IsPrimaryKey = False
        colvarFkFornecedor.IsForeignKey = False
        colvarFkFornecedor.IsReadOnly = False
        schema.Columns.Add(colvarFkFornecedor)
        
        Dim colvarFkFolio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFkFolio.ColumnName = "FK_Folio"
        colvarFkFolio.DataType = DbType.Int32
        colvarFkFolio.MaxLength = 0
        colvarFkFolio.AutoIncrement = False
        colvarFkFolio.IsNullable = True
        colvarFkFolio.IsPrimaryKey = False
        colvarFkFolio.IsForeignKey = False
        colvarFkFolio.IsReadOnly = False
        schema.Columns.Add(colvarFkFolio)
        
        ' From here on the columns come in date and name pairs for created, modified and deleted,
        ' at indexes 7 to 12.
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
        colvarCreatedBy.MaxLength = 250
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
        colvarModifiedBy.MaxLength = 250
        colvarModifiedBy.AutoIncrement = False
        colvarModifiedBy.IsNullable = True
        colvarModifiedBy.IsPrimaryKey = False
        colvarModifiedBy.IsForeignKey = False
        colvarModifiedBy.IsReadOnly = False
        schema.Columns.Add(colvarModifiedBy)
        
        Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarDeletedOn.ColumnName = "DeletedOn"
        colvarDeletedOn.DataType = DbType.DateTime
        colvarDeletedOn.MaxLength = 0
        colvarDeletedOn.AutoIncrement = False
        colvarDeletedOn.IsNullable = True
        colvarDeletedOn.IsPrimaryKey = False
        colvarDeletedOn.IsForeignKey = False
        colvarDeletedOn.IsReadOnly = False
        schema.Columns.Add(colvarDeletedOn)
        
        Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarDeletedBy.ColumnName = "DeletedBy"
        colvarDeletedBy.DataType = DbType.AnsiString
        colvarDeletedBy.MaxLength = 250
        colvarDeletedBy.AutoIncrement = False
        colvarDeletedBy.IsNullable = True
        colvarDeletedBy.IsPrimaryKey = False
        colvarDeletedBy.IsForeignKey = False
        colvarDeletedBy.IsReadOnly = False
        schema.Columns.Add(colvarDeletedBy)
        
        ' Storing the schema in BaseSchema is what the Schema property checks. Registering it on
        ' the provider under the table name lets queries built elsewhere look the table up by that
        ' name.
        BaseSchema = schema
        'add this schema to the provider
        'so we can query it later
        DataService.Providers("SubSonicProviderFenneZa").AddSchema("FolhaVencimentosContabilidade",schema)
        End If
    End Sub
    
    ''' <summary>
    ''' Returns a new SubSonic Query bound to this table; going through Schema builds the schema
    ''' first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
    
    ''' <summary>
    ''' The key is read as a plain Integer with no nullable wrapper, since its column cannot be
    ''' null.
    ''' </summary>
    <XmlAttribute("Pk_FolhaVencimentosContabilidade")> _
    Public Property Pk_FolhaVencimentosContabilidade() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_FolhaVencimentosContabilidade)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_FolhaVencimentosContabilidade, value)
        End Set
    End Property
    
    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            ' GetValueOrDefault turns a null column into 0, so a stored 0 and a null read the same
            ' here; AnoHasValue tells them apart. Setting this property always stores a non-null
            ' value.
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AnoHasValue() As Boolean
        Get
            ' IIf yields a boxed Boolean that is converted back on return; the result is simply
            ' whether the stored Ano is non-null.
            Return IIf(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano).HasValue,True,False)
        End Get
        Set(ByVal value As Boolean)
            ' Setting False stores Nothing. Setting True stores 0 only when the column is null and
            ' leaves an existing value alone. Example: with Ano null, AnoHasValue = True makes Ano
            ' 0; with Ano 2020, it stays 2020.
            Dim init = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
            If Not value Then
                SetColumnValue(Columns.Ano, Nothing)
            ElseIf value = True And init.HasValue = False Then
                SetColumnValue(Columns.Ano, CType(0, Integer))
            End If
        End Set
    End Property
    
    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property MesHasValue() As Boolean
        Get
            ' Reading MesHasValue is the only way to see a null Mes, because the Mes getter
            ' reports 0 in that case.
            Return IIf(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes).HasValue,True,False)
        End Get
        Set(ByVal value As Boolean)
            Dim init = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
            If Not value Then
                SetColumnValue(Columns.Mes, Nothing)
            ElseIf value = True And init.HasValue = False Then
                SetColumnValue(Columns.Mes, CType(0, Integer))
            End If
        End Set
    End Property
    
    <XmlAttribute("FonteFinanciamento")> _
    Public Property FonteFinanciamento() As Integer
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.FonteFinanciamento).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.FonteFinanciamento, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FonteFinanciamentoHasValue() As Boolean
        Get
            Return IIf(GetColumnValue(Of System.Nullable(Of Integer))(Columns.FonteFinanciamento).HasValue,True,False)
        End Get
        Set(ByVal value As Boolean)
            Dim init = GetColumnValue(Of System.Nullable(Of Integer))(Columns.FonteFinanciamento)
            If Not value Then
                SetColumnValue(Columns.FonteFinanciamento, Nothing)
            ElseIf value = True And init.HasValue = False Then
                SetColumnValue(Columns.FonteFinanciamento, CType(0, Integer))
            End If
        End Set
    End Property
    
    <XmlAttribute("Fk_Rubrica")> _
    Public Property Fk_Rubrica() As Integer
        Get
            ' A null Fk_Rubrica reads as 0, so Fk_RubricaHasValue should be checked before the
            ' value is used as a reference.
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Rubrica).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Rubrica, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_RubricaHasValue() As Boolean
        Get
            Return IIf(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Rubrica).HasValue,True,False)
        End Get
        Set(ByVal value As Boolean)
            Dim init = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Rubrica)
            If Not value Then
                SetColumnValue(Columns.Fk_Rubrica, Nothing)
            ElseIf value = True And init.HasValue = False Then
                SetColumnValue(Columns.Fk_Rubrica, CType(0, Integer))
            End If
        End Set
    End Property
    
    <XmlAttribute("Fk_Fornecedor")> _
    Public Property Fk_Fornecedor() As Integer
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Fornecedor).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Fornecedor, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_FornecedorHasValue() As Boolean
        Get
            Return IIf(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Fornecedor).HasValue,True,False)
        End Get
        Set(ByVal value As Boolean)
            Dim init = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Fornecedor)
            If Not value Then
                SetColumnValue(Columns.Fk_Fornecedor, Nothing)
            ElseIf value = True And init.HasValue = False Then
                SetColumnValue(Columns.Fk_Fornecedor, CType(0, Integer))
            End If
        End Set
    End Property
    
    <XmlAttribute("Fk_Folio")> _
    Public Property Fk_Folio() As Integer
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Folio).GetValueOrDefault
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Folio, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_FolioHasValue() As Boolean
        Get
            ' Fk_FolioHasValue = False writes Nothing, so the row saves NULL in FK_Folio rather
            ' than 0.
            Return IIf(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Folio).HasValue,True,False)
        End Get
        Set(ByVal value As Boolean)
            Dim init = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Folio)
            If Not value Then
                SetColumnValue(Columns.Fk_Folio, Nothing)
            ElseIf value = True And init.HasValue = False Then
                SetColumnValue(Columns.Fk_Folio, CType(0, Integer))
            End If
        End Set
    End Property
    
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null date reads as the fixed placeholder date given here, not DateTime.MinValue;
            ' CreatedOnHasValue is the reliable test for whether a date is set.
            Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            ' Returns True whenever the stored date is non-null, even if it equals the placeholder
            ' date.
            Return IIf(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue,True,False)
        End Get
        Set(ByVal value As Boolean)
            Dim init = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value = True And init.HasValue = False Then
                ' Storing the same placeholder date that the getter returns means CreatedOn reads
                ' the same before and after; only the null state changes.
                SetColumnValue(Columns.CreatedOn, new DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' String columns have no HasValue companion, so Nothing passes straight through in
            ' both directions.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
    
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' ModifiedOn uses the same placeholder date as CreatedOn when null.
            Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return IIf(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue,True,False)
        End Get
        Set(ByVal value As Boolean)
            Dim init = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value = True And init.HasValue = False Then
                SetColumnValue(Columns.ModifiedOn, new DateTime(1900, 1, 1))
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
    
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            ' Insert and Update pass DeletedOn as a plain DateTime, so saving through them always
            ' writes a date into this column, never null.
            Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return IIf(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn).HasValue,True,False)
        End Get
        Set(ByVal value As Boolean)
            Dim init = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value = True And init.HasValue = False Then
                SetColumnValue(Columns.DeletedOn, new DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property
    


#Region "  Querys  "


#End Region


#Region "  ObjectDataSource support  "

    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(varAno As Integer,varMes As Integer,varFonteFinanciamento As Integer,varFk_Rubrica As Integer,varFk_Fornecedor As Integer,varFk_Folio As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
        ' The record is built through the parameterless constructor, so defaults are applied and
        ' the record is marked new before the arguments overwrite the columns.
        Dim item As New FolhaVencimentosContabilidade()

        ' Every integer and date goes through its typed setter and is stored as non-null, so no
        ' nullable integer or date column is left null after Insert.
        item.Ano = varAno
        
        item.Mes = varMes
        
        item.FonteFinanciamento = varFonteFinanciamento
        
        item.Fk_Rubrica = varFk_Rubrica
        
        item.Fk_Fornecedor = varFk_Fornecedor
        
        item.Fk_Folio = varFk_Folio
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.DeletedOn = varDeletedOn
        
        item.DeletedBy = varDeletedBy
        
        ' Outside a web request HttpContext.Current is Nothing, so the name comes from the
        ' thread's principal instead; either name is handed to Save.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(varPk_FolhaVencimentosContabilidade As Integer,varAno As Integer,varMes As Integer,varFonteFinanciamento As Integer,varFk_Rubrica As Integer,varFk_Fornecedor As Integer,varFk_Folio As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
        ' No row is loaded: the record is filled entirely from the arguments, so every column,
        ' including the created and deleted pairs, takes the value passed in.
        Dim item As New FolhaVencimentosContabilidade()

        item.Pk_FolhaVencimentosContabilidade = varPk_FolhaVencimentosContabilidade
        
        item.Ano = varAno
        
        item.Mes = varMes
        
        item.FonteFinanciamento = varFonteFinanciamento
        
        item.Fk_Rubrica = varFk_Rubrica
        
        item.Fk_Fornecedor = varFk_Fornecedor
        
        item.Fk_Folio = varFk_Folio
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.DeletedOn = varDeletedOn
        
        item.DeletedBy = varDeletedBy
        
        ' Clearing IsNew after the values are set makes Save update the row whose key is
        ' varPk_FolhaVencimentosContabilidade instead of inserting a new one.
        item.IsNew = False
        ' Uses the same choice of user name as Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region


#Region "Typed Columns"

    ''' <summary>
    ''' Each accessor returns the schema column at a fixed index matching the order of Add calls in
    ''' GetTableSchema. Each goes through Schema, so it works before any record exists.
    ''' </summary>
    Public Shared ReadOnly Property Pk_FolhaVencimentosContabilidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property FonteFinanciamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_RubricaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FornecedorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FolioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    ''' <summary>
    ''' Index 12 is DeletedBy, the thirteenth and last column added in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

#End Region


#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names that the properties pass to GetColumnValue and SetColumnValue; each
    ''' value must equal the ColumnName set in GetTableSchema, as with FK_Fornecedor behind the
    ''' Fk_Fornecedor field.
    ''' </summary>
    Public Structure Columns
        
        Dim x As int32
        ''' <summary>
        ''' PK_FolhaVencimentosContabilidade : 
        ''' </summary>
        Public Shared Pk_FolhaVencimentosContabilidade As String = "PK_FolhaVencimentosContabilidade"
        ''' <summary>
        ''' Ano : 
        ''' </summary>
        Public Shared Ano As String = "Ano"
        ''' <summary>
        ''' Mes : 
        ''' </summary>
        Public Shared Mes As String = "Mes"
        ''' <summary>
        ''' FonteFinanciamento : 
        ''' </summary>
        Public Shared FonteFinanciamento As String = "FonteFinanciamento"
        ''' <summary>
        ''' Fk_Rubrica : 
        ''' </summary>
        Public Shared Fk_Rubrica As String = "Fk_Rubrica"
        ''' <summary>
        ''' FK_Fornecedor : 
        ''' </summary>
        Public Shared Fk_Fornecedor As String = "FK_Fornecedor"
        ''' <summary>
        ''' FK_Folio : 
        ''' </summary>
        Public Shared Fk_Folio As String = "FK_Folio"
        ''' <summary>
        ''' CreatedOn : 
        ''' </summary>
        Public Shared CreatedOn As String = "CreatedOn"
        ''' <summary>
        ''' CreatedBy : 
        ''' </summary>
        Public Shared CreatedBy As String = "CreatedBy"
        ''' <summary>
        ''' ModifiedOn : 
        ''' </summary>
        Public Shared ModifiedOn As String = "ModifiedOn"
        ''' <summary>
        ''' ModifiedBy : 
        ''' </summary>
        Public Shared ModifiedBy As String = "ModifiedBy"
        ''' <summary>
        ''' DeletedOn : 
        ''' </summary>
        Public Shared DeletedOn As String = "DeletedOn"
        ''' <summary>
        ''' DeletedBy : 
        ''' </summary>
        Public Shared DeletedBy As String = "DeletedBy"
    End Structure
#End Region
End Class
End Namespace

' Maps one database table, found through the provider "SubSonicProviderGalmelioPessoal", onto a
' SubSonic ActiveRecord class and an in-memory collection of its rows. The table schema is built
' once, on the first constructor call or the first read of Schema, and registered with the
' provider. Every property after that reads and writes through GetColumnValue/SetColumnValue,
' using the names held in Columns. Nullable columns appear as non-nullable values paired with
' HasValue flags. The shared Insert and Update methods fill a fresh record and save it under the
' current user's name, and Filter trims a loaded collection by its Equals conditions.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
'''<summary>
''' Strongly-typed collection for the FaltasApagadasExtra class.
'''</summary>
<Serializable()> _
Public Class FaltasApagadasExtraCollection
    Inherits ActiveList(Of FaltasApagadasExtra, FaltasApagadasExtraCollection)
    Public Sub New()
         
    End Sub
    ''' <summary>
    ''' Removes, in place, each item that fails any Equals condition in wheres, and returns this
    ''' same instance. The loop runs backwards so that a removal never shifts an item that has not
    ''' been visited yet. Comparison types other than Equals never remove anything.
    ''' </summary>
    Public Function Filter() As FaltasApagadasExtraCollection
        For i as Integer = Me.Count - 1 To 0 Step -1
            Dim item As FaltasApagadasExtra = Me(i)
            For Each col as SubSonic.Where In wheres
                Dim removeItem as Boolean = False
                ' The property is looked up by column name without regard to case, so the column
                ' "PK_FaltaApagadaExtra" still finds the property Pk_FaltaApagadaExtra.
                Dim val as System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                if (val.CanRead)
                    Dim testVal as Object = val.GetValue(item, Nothing)
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares both type and value, so a boxed Int32 5 does
                            ' not equal a boxed Int64 5. The value tested is the property's value,
                            ' not the raw column: NumProcesso returns 0 for a NULL column, so a
                            ' condition NumProcesso = 0 keeps rows whose NumProcesso is NULL.
                            if (Not Object.Equals(testVal, col.ParameterValue))
                                removeItem = true
                            End If
                    End Select
                End If
                if (removeItem)
                    Me.Remove(item)
                    ' One failed condition is enough to drop the item, so the remaining conditions
                    ' are skipped.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
    
End Class
'''<summary>
''' This is an ActiveRecord class which wraps the FaltasApagadasExtra table.
'''</summary>
<Serializable()> _
Public Class FaltasApagadasExtra
    Inherits ActiveRecord(Of FaltasApagadasExtra)
    #Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Builds the schema, applies the code-side defaults, then marks the record new so that Save
    ''' inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps
        InitSetDefaults
        MarkNew
    End Sub
    
    ''' <summary>
    ''' With True, database defaults are forced instead of the code-side ones. With False, no
    ''' defaults are applied at all. In both cases the record is marked new.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
        SetSQLProps
        if(useDatabaseDefaults)
            ForceDefaults
        End If
        MarkNew
    End Sub
    
    Private Sub InitSetDefaults()
        SetDefaults
    End Sub
    
    ''' <summary>
    ''' Applies defaults first; LoadByKey then overwrites them with the stored row for this primary
    ''' key value.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps
        InitSetDefaults
        LoadByKey(keyID)
    End Sub
     
    ''' <summary>
    ''' Loads the record whose column columnName equals columnValue, after defaults are set.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps
        InitSetDefaults
        LoadByParam(columnName,columnValue)
    End Sub
    
#End Region

#Region "Schema and Query Accessor"

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
                   ' Building the schema on demand lets the shared members (CreateQuery and the
                   ' *Column properties) work before any instance has been constructed.
                   If BaseSchema Is Nothing Then
                SetSQLProps
            End If
            Return BaseSchema
        End Get
    End Property
    
    Private Shared Sub GetTableSchema()
        ' The guard means the column list is built and registered with the provider only once. The
        ' column order set below is fixed, and the *Column properties depend on it.
        If (Not IsSchemaInitialized)Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("FaltasApagadasExtra", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_FaltaApagadaExtra As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The column name starts "PK_" in upper case, while the property is "Pk_";
            ' Columns.Pk_FaltaApagadaExtra holds the upper-case column spelling.
            colvarPk_FaltaApagadaExtra.ColumnName = "PK_FaltaApagadaExtra"
            colvarPk_FaltaApagadaExtra.DataType = DbType.Int32
            colvarPk_FaltaApagadaExtra.MaxLength = 0
            ' Auto-increment together with primary key means the database supplies this value on
            ' insert, so Insert never sets it.
            colvarPk_FaltaApagadaExtra.AutoIncrement = True
            colvarPk_FaltaApagadaExtra.IsNullable = False
            colvarPk_FaltaApagadaExtra.IsPrimaryKey = True
            colvarPk_FaltaApagadaExtra.IsForeignKey = False
            colvarPk_FaltaApagadaExtra.IsReadOnly = False
            schema.Columns.Add(colvarPk_FaltaApagadaExtra)

            Dim colvarNumProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNumProcesso.ColumnName = "NumProcesso"
            colvarNumProcesso.DataType = DbType.Int32
            colvarNumProcesso.MaxLength = 0
            colvarNumProcesso.AutoIncrement = False
            colvarNumProcesso.IsNullable = True
            colvarNumProcesso.IsPrimaryKey = False
            colvarNumProcesso.IsForeignKey = False
            colvarNumProcesso.IsReadOnly = False
            schema.Columns.Add(colvarNumProcesso)

            Dim colvarIDFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarIDFalta.ColumnName = "IDFalta"
            colvarIDFalta.DataType = DbType.AnsiString
            ' AnsiString with MaxLength 10 is a single-byte string column of at most 10
            ' characters.
            colvarIDFalta.MaxLength = 10
            colvarIDFalta.AutoIncrement = False
            colvarIDFalta.IsNullable = True
            colvarIDFalta.IsPrimaryKey = False
            colvarIDFalta.IsForeignKey = False
            colvarIDFalta.IsReadOnly = False
            schema.Columns.Add(colvarIDFalta)

            Dim colvarDataFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDataFalta.ColumnName = "DataFalta"
            colvarDataFalta.DataType = DbType.DateTime
            colvarDataFalta.MaxLength = 0
            colvarDataFalta.AutoIncrement = False
            colvarDataFalta.IsNullable = True
            colvarDataFalta.IsPrimaryKey = False
            colvarDataFalta.IsForeignKey = False
            colvarDataFalta.IsReadOnly = False
            schema.Columns.Add(colvarDataFalta)

            Dim colvarDataApagada As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDataApagada.ColumnName = "DataApagada"
            colvarDataApagada.DataType = DbType.DateTime
            colvarDataApagada.MaxLength = 0
            colvarDataApagada.AutoIncrement = False
            colvarDataApagada.IsNullable = True
            colvarDataApagada.IsPrimaryKey = False
            colvarDataApagada.IsForeignKey = False
            colvarDataApagada.IsReadOnly = False
            schema.Columns.Add(colvarDataApagada)

            Dim colvarFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFuncionario.ColumnName = "Funcionario"
            colvarFuncionario.DataType = DbType.AnsiString
            colvarFuncionario.MaxLength = 255
            colvarFuncionario.AutoIncrement = False
            colvarFuncionario.IsNullable = True
            colvarFuncionario.IsPrimaryKey = False
            colvarFuncionario.IsForeignKey = False
            colvarFuncionario.IsReadOnly = False
            schema.Columns.Add(colvarFuncionario)

            Dim colvarJanela As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarJanela.ColumnName = "Janela"
            colvarJanela.DataType = DbType.AnsiString
            colvarJanela.MaxLength = 50
            colvarJanela.AutoIncrement = False
            colvarJanela.IsNullable = True
            colvarJanela.IsPrimaryKey = False
            colvarJanela.IsForeignKey = False
            colvarJanela.IsReadOnly = False
            schema.Columns.Add(colvarJanela)

            ' BaseSchema is set before the schema is registered, so Schema returns it from this
            ' point on.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("FaltasApagadasExtra",schema)
        End If
    End Sub
    
    ''' <summary>
    ''' Returns a new query bound to this table's schema. Reading Schema builds the schema first if
    ''' needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
    
#End Region

    
#Region "Props"
          
    <XmlAttribute("Pk_FaltaApagadaExtra")> _
    Public Property Pk_FaltaApagadaExtra As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_FaltaApagadaExtra)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_FaltaApagadaExtra, value)
        End Set
    End Property
    
    <XmlAttribute("NumProcesso")> _
    Public Property NumProcesso As Integer
        Get
            ' A NULL column comes back as 0, because CType(Nothing, Integer) is 0. A stored 0 and
            ' NULL therefore look the same here; NumProcessoHasValue tells them apart.
            Dim ret as System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumProcesso)
            If not ret.HasValue Then 
                Return CType(Nothing, Integer)
            Else
                Return CType(ret, Integer)
            End If
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.NumProcesso, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Setting False writes NULL. Setting True writes 0 only when the column is NULL, so True on a
    ''' column that holds 7 leaves the 7 in place.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NumProcessoHasValue As Boolean
        Get
            if GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumProcesso).HasValue
                Return True
            Else
                Return False
            End if
        End Get
        Set(value As Boolean )
            Dim v as System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumProcesso)
            If Not value Then 
                SetColumnValue(Columns.NumProcesso, Nothing)
            ElseIf value And Not v.HasValue Then
                SetColumnValue(Columns.NumProcesso, 0)
            End If 
        End Set
    End Property
	
    <XmlAttribute("IDFalta")> _
    Public Property IDFalta As String
        Get
            Return GetColumnValue(Of String)(Columns.IDFalta)
        End Get
        Set(value As String)
            SetColumnValue(Columns.IDFalta, value)
        End Set
    End Property
    
    <XmlAttribute("DataFalta")> _
    Public Property DataFalta As DateTime
        Get
            ' A NULL column comes back as the fixed placeholder DateTime built here, not as an
            ' exception. Callers must check DataFaltaHasValue to tell NULL apart from that date.
            Dim ret as System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataFalta)
            If not ret.HasValue Then 
                Return New DateTime(1900, 1, 1)
            Else
                Return CType(ret, DateTime)
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.DataFalta, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property DataFaltaHasValue As Boolean
        Get
            if GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataFalta).HasValue
                Return True
            Else
                Return False
            End if
        End Get
        Set(value As Boolean )
            ' Setting True on a NULL column stores the same placeholder that the getter returns,
            ' so reading back gives the same value.
            Dim v as System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataFalta)
            If Not value Then 
                SetColumnValue(Columns.DataFalta, Nothing)
            ElseIf value And Not v.HasValue Then
                SetColumnValue(Columns.DataFalta, New DateTime(1900, 1, 1))
            End If 
        End Set
    End Property
	
    <XmlAttribute("DataApagada")> _
    Public Property DataApagada As DateTime
        Get
            ' Same NULL handling as DataFalta: NULL comes back as the placeholder DateTime, and
            ' DataApagadaHasValue tells the cases apart.
            Dim ret as System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataApagada)
            If not ret.HasValue Then 
                Return New DateTime(1900, 1, 1)
            Else
                Return CType(ret, DateTime)
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.DataApagada, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property DataApagadaHasValue As Boolean
        Get
            if GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataApagada).HasValue
                Return True
            Else
                Return False
            End if
        End Get
        Set(value As Boolean )
            Dim v as System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataApagada)
            If Not value Then 
                SetColumnValue(Columns.DataApagada, Nothing)
            ElseIf value And Not v.HasValue Then
                SetColumnValue(Columns.DataApagada, New DateTime(1900, 1, 1))
            End If 
        End Set
    End Property
	
    <XmlAttribute("Funcionario")> _
    Public Property Funcionario As String
        Get
            ' String columns pass NULL through, so this can return Nothing.
            Return GetColumnValue(Of String)(Columns.Funcionario)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Funcionario, value)
        End Set
    End Property
    
    <XmlAttribute("Janela")> _
    Public Property Janela As String
        Get
            Return GetColumnValue(Of String)(Columns.Janela)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Janela, value)
        End Set
    End Property
    
#End Region

#Region "Mapped Columns"
    
#End Region

#Region "ForeignKey Properties"
    
#End Region

#Region "Constraint Helper"
    
#End Region
#Region "Insert Method"
    ''' <summary>
    ''' Insert a Faltas Apagadas
    ''' </summary>
    ''' <param name="varNumProcesso"></param>
    ''' <param name="varIDFalta"></param>
    ''' <param name="varDataFalta"></param>
    ''' <param name="varDataApagada"></param>
    ''' <param name="varFuncionario"></param>
    ''' <param name="varJanela"></param>
    Public Shared Sub Insert(varNumProcesso as Integer,varIDFalta as String,varDataFalta as DateTime,varDataApagada as DateTime,varFuncionario as String,varJanela as String)

        ' The default constructor marks the record new, so Save inserts it. The primary key is
        ' left for the database to assign.
        Dim item As FaltasApagadasExtra = New FaltasApagadasExtra()
        
        item.NumProcesso = varNumProcesso
        
        item.IDFalta = varIDFalta
        
        item.DataFalta = varDataFalta
        
        item.DataApagada = varDataApagada
        
        item.Funcionario = varFuncionario
        
        item.Janela = varJanela
        
    	' The name passed to Save is the web request's user when there is an HTTP context;
    	' otherwise it is the current thread principal's name.
    	If(HttpContext.Current IsNot Nothing) Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
    		item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
    	End If
	End Sub

#End Region
	
#Region "Update Method"
    ''' <summary>
    ''' Update a Faltas Apagadas
    ''' </summary>
    ''' <param name="varPk_FaltaApagadaExtra"></param>
    ''' <param name="varNumProcesso"></param>
    ''' <param name="varIDFalta"></param>
    ''' <param name="varDataFalta"></param>
    ''' <param name="varDataApagada"></param>
    ''' <param name="varFuncionario"></param>
    ''' <param name="varJanela"></param>
    Public Shared Sub Update(varPk_FaltaApagadaExtra as Integer,varNumProcesso as Integer,varIDFalta as String,varDataFalta as DateTime,varDataApagada as DateTime,varFuncionario as String,varJanela as String)

        ' The record is never loaded from the database, so every column is overwritten with the
        ' arguments given. The Integer and DateTime parameters mean this method cannot write NULL
        ' into those columns.
        Dim item As FaltasApagadasExtra = New FaltasApagadasExtra()
        
        item.Pk_FaltaApagadaExtra = varPk_FaltaApagadaExtra
        
        item.NumProcesso = varNumProcesso
        
        item.IDFalta = varIDFalta
        
        item.DataFalta = varDataFalta
        
        item.DataApagada = varDataApagada
        
        item.Funcionario = varFuncionario
        
        item.Janela = varJanela
        
    	' Clearing IsNew before Save makes Save update the row with this primary key instead of
    	' inserting a new one.
    	item.IsNew = false
    	If(HttpContext.Current IsNot Nothing) Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
    		item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
    	End If
	End Sub

#End Region

#Region "Columns Struct"
    
    Public Shared ReadOnly Property Pk_FaltaApagadaExtraColumn As TableSchema.TableColumn
        Get
            ' The index is the position given when the column was added in GetTableSchema;
            ' reordering those additions changes what each of these properties returns.
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property NumProcessoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property IDFaltaColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataFaltaColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataApagadaColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property FuncionarioColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property JanelaColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' The shared fields hold the exact column names passed to GetColumnValue and SetColumnValue,
    ''' so each must match a name given in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        
        Public x As Integer
        
        Public Shared Pk_FaltaApagadaExtra As String = "PK_FaltaApagadaExtra"        
        Public Shared NumProcesso As String = "NumProcesso"        
        Public Shared IDFalta As String = "IDFalta"        
        Public Shared DataFalta As String = "DataFalta"        
        Public Shared DataApagada As String = "DataApagada"        
        Public Shared Funcionario As String = "Funcionario"        
        Public Shared Janela As String = "Janela"        
    End Structure
#End Region
End Class
End Namespace

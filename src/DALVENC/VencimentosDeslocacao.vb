' Maps the VencimentosDeslocacoes table to a SubSonic active record, VencimentosDeslocaco, and a
' list type for it. The table schema is built once into the shared BaseSchema and registered with
' the SubSonicProviderVencimentosP provider; the constructors, Schema, CreateQuery and the typed
' column accessors all reach it through SetSQLProps or Schema. Every column is read and written
' through GetColumnValue and SetColumnValue, keyed by the names in the Columns structure. Nullable
' columns get a plain-typed property that substitutes a default for null, plus a HasValue flag.
' Static Insert and Update save a fully populated record under the current user's name.
Imports System
Imports System.Data
Imports InovarMais.Core

Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
	''' <summary>
  ''' Strongly-typed collection for the VencimentosDeslocaco class.
  ''' </summary>
  <Serializable()> _
	Public Class VencimentosDeslocacoCollection
			Inherits ActiveList(Of VencimentosDeslocaco, VencimentosDeslocacoCollection)
		Public Sub New()

    End Sub

    ''' <summary>
    ''' Prunes the already loaded items in memory against the collection's where clauses and returns
    ''' this same instance, not a copy. Only Equals comparisons remove anything; a clause with any
    ''' other comparison keeps every item. Because nullable getters turn null into 0, a clause
    ''' "FK_Vencimento = 0" keeps both rows holding 0 and rows holding null.
    ''' </summary>
    Public Function Filter() As VencimentosDeslocacoCollection
      ' Walks from the last index down, so removing an item never shifts an item that has not been
      ' visited yet.
      For i As Integer = Me.Count - 1 To 0 Step -1
        Dim item As VencimentosDeslocaco = Me(i)
        For Each w As Where In wheres
          Dim remove As Boolean = False
          ' The lookup ignores case, so the database name "PK_VencimentoDeslocacao" from Columns
          ' finds the property Pk_VencimentoDeslocacao. Each clause's ColumnName must name a
          ' public instance property.
          Dim prop As Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
          If prop.CanRead Then
            Dim val As Object = prop.GetValue(item, Nothing)
            Select Case w.Comparison
              Case Comparison.Equals
                ' Object.Equals compares boxed values including their type, so a clause value must
                ' have the property's own type; a Long 5 never equals an Integer property holding
                ' 5.
                If Not Object.Equals(val, w.ParameterValue) Then
                  remove = True
                End If
            End Select
          End If
          If remove Then
            Me.Remove(item)
            ' Once an item is removed, its remaining clauses are skipped, so it is never removed
            ' twice.
            Exit For
          End If
        Next
      Next
      Return Me
    End Function

  End Class
	''' <summary>
  ''' This is an ActiveRecord class which wraps the VencimentosDeslocacoes table.
  ''' </summary>
  <Serializable()> _
	Public Class VencimentosDeslocaco
			Inherits ActiveRecord(Of VencimentosDeslocaco)
		#Region ".ctors and Default Settings"
    ''' <summary>
    ''' A fresh unsaved record: schema is ensured first, then the code-side defaults are applied,
    ''' and the record is flagged new so Save inserts it.
    ''' </summary>
    Public Sub New()
      Me.SetSQLProps()
      Me.InitSetDefaults()
      Me.MarkNew()
    End Sub

    ''' <summary>
    ''' Skips SetDefaults entirely; when useDatabaseDefaults is True, ForceDefaults is applied
    ''' instead. The record is still flagged new either way.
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

    ''' <summary>
    ''' Loads an existing row by primary key. MarkNew is not called here, so the record keeps
    ''' whatever new/old state the load gives it.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
      Me.SetSQLProps()
      InitSetDefaults()
      LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row whose named column equals columnValue; columnName should be one of the
    ''' database names held in Columns.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
      Me.SetSQLProps()
      InitSetDefaults()
      LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this before touching column values, so the schema exists before any
    ''' GetColumnValue or SetColumnValue call.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
      GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Lazily builds the schema on first access, so the shared accessors below work even if no
    ''' instance has been created yet.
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
		''' Builds the column list once per process; IsSchemaInitialized guards against rebuilding
		''' and re-registering the table.
		''' </summary>
		Private Shared Sub GetTableSchema()
      If Not IsSchemaInitialized Then
			'Schema declaration
      Dim tbl As TableSchema.Table = New TableSchema.Table("VencimentosDeslocacoes", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
      tbl.Columns = New TableSchema.TableColumnCollection()
      tbl.SchemaName = "dbo"
      Dim colvarPk_VencimentoDeslocacao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
      colvarPk_VencimentoDeslocacao.ColumnName = "PK_VencimentoDeslocacao"
      colvarPk_VencimentoDeslocacao.DataType = DbType.Int32
      colvarPk_VencimentoDeslocacao.MaxLength = 0
      ' The key is generated by the database, so an inserted record does not need
      ' Pk_VencimentoDeslocacao set beforehand.
      colvarPk_VencimentoDeslocacao.AutoIncrement = True
      colvarPk_VencimentoDeslocacao.IsNullable = False
      colvarPk_VencimentoDeslocacao.IsPrimaryKey = True
      colvarPk_VencimentoDeslocacao.IsForeignKey = False
      colvarPk_VencimentoDeslocacao.IsReadOnly = False
      
      ' Columns are added in a fixed order; the typed column accessors read them back by position
      ' 0 to 11, so adding, removing or reordering columns here shifts those indexes.
      tbl.Columns.Add(colvarPk_VencimentoDeslocacao)
      
      Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
      colvarFk_Vencimento.ColumnName = "FK_Vencimento"
      colvarFk_Vencimento.DataType = DbType.Int32
      colvarFk_Vencimento.MaxLength = 0
      colvarFk_Vencimento.AutoIncrement = False
      colvarFk_Vencimento.IsNullable = True
      colvarFk_Vencimento.IsPrimaryKey = False
      colvarFk_Vencimento.IsForeignKey = False
      colvarFk_Vencimento.IsReadOnly = False
      
      tbl.Columns.Add(colvarFk_Vencimento)
      
      Dim colvarValor As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
      colvarValor.ColumnName = "Valor"
      colvarValor.DataType = DbType.Double
      colvarValor.MaxLength = 0
      colvarValor.AutoIncrement = False
      colvarValor.IsNullable = True
      colvarValor.IsPrimaryKey = False
      colvarValor.IsForeignKey = False
      colvarValor.IsReadOnly = False
      
      tbl.Columns.Add(colvarValor)
      
      Dim colvarValorR As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
      colvarValorR.ColumnName = "ValorR"
      colvarValorR.DataType = DbType.Double
      colvarValorR.MaxLength = 0
      colvarValorR.AutoIncrement = False
      colvarValorR.IsNullable = True
      colvarValorR.IsPrimaryKey = False
      colvarValorR.IsForeignKey = False
      colvarValorR.IsReadOnly = False
      
      tbl.Columns.Add(colvarValorR)
      
      Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
      colvarCreatedOn.ColumnName = "CreatedOn"
      colvarCreatedOn.DataType = DbType.DateTime
      colvarCreatedOn.MaxLength = 0
      colvarCreatedOn.AutoIncrement = False
      colvarCreatedOn.IsNullable = True
      colvarCreatedOn.IsPrimaryKey = False
      colvarCreatedOn.IsForeignKey = False
      colvarCreatedOn.IsReadOnly = False
      
      tbl.Columns.Add(colvarCreatedOn)
      
      Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
      colvarCreatedBy.ColumnName = "CreatedBy"
      colvarCreatedBy.DataType = DbType.AnsiString
      ' The three user-name columns are ANSI strings of at most 250 characters.
      colvarCreatedBy.MaxLength = 250
      colvarCreatedBy.AutoIncrement = False
      colvarCreatedBy.IsNullable = True
      colvarCreatedBy.IsPrimaryKey = False
      colvarCreatedBy.IsForeignKey = False
      colvarCreatedBy.IsReadOnly = False
      
      tbl.Columns.Add(colvarCreatedBy)
      
      Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
      colvarModifiedOn.ColumnName = "ModifiedOn"
      colvarModifiedOn.DataType = DbType.DateTime
      colvarModifiedOn.MaxLength = 0
      colvarModifiedOn.AutoIncrement = False
      colvarModifiedOn.IsNullable = True
      colvarModifiedOn.IsPrimaryKey = False
      colvarModifiedOn.IsForeignKey = False
      colvarModifiedOn.IsReadOnly = False
      
      tbl.Columns.Add(colvarModifiedOn)
      
      Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
      colvarModifiedBy.ColumnName = "ModifiedBy"
      colvarModifiedBy.DataType = DbType.AnsiString
      colvarModifiedBy.MaxLength = 250
      colvarModifiedBy.AutoIncrement = False
      colvarModifiedBy.IsNullable = True
      colvarModifiedBy.IsPrimaryKey = False
      colvarModifiedBy.IsForeignKey = False
      colvarModifiedBy.IsReadOnly = False
      
      tbl.Columns.Add(colvarModifiedBy)
      
      Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
      colvarDeletedOn.ColumnName = "DeletedOn"
      colvarDeletedOn.DataType = DbType.DateTime
      colvarDeletedOn.MaxLength = 0
      colvarDeletedOn.AutoIncrement = False
      colvarDeletedOn.IsNullable = True
      colvarDeletedOn.IsPrimaryKey = False
      colvarDeletedOn.IsForeignKey = False
      colvarDeletedOn.IsReadOnly = False
      
      tbl.Columns.Add(colvarDeletedOn)
      
      Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
      colvarDeletedBy.ColumnName = "DeletedBy"
      colvarDeletedBy.DataType = DbType.AnsiString
      colvarDeletedBy.MaxLength = 250
      colvarDeletedBy.AutoIncrement = False
      colvarDeletedBy.IsNullable = True
      colvarDeletedBy.IsPrimaryKey = False
      colvarDeletedBy.IsForeignKey = False
      colvarDeletedBy.IsReadOnly = False
      
      tbl.Columns.Add(colvarDeletedBy)
      
      Dim colvarNumeroKms As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
      colvarNumeroKms.ColumnName = "NumeroKms"
      colvarNumeroKms.DataType = DbType.Double
      colvarNumeroKms.MaxLength = 0
      colvarNumeroKms.AutoIncrement = False
      colvarNumeroKms.IsNullable = True
      colvarNumeroKms.IsPrimaryKey = False
      colvarNumeroKms.IsForeignKey = False
      colvarNumeroKms.IsReadOnly = False
      
      tbl.Columns.Add(colvarNumeroKms)
      
      Dim colvarValorKm As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
      colvarValorKm.ColumnName = "ValorKm"
      colvarValorKm.DataType = DbType.Double
      colvarValorKm.MaxLength = 0
      colvarValorKm.AutoIncrement = False
      colvarValorKm.IsNullable = True
      colvarValorKm.IsPrimaryKey = False
      colvarValorKm.IsForeignKey = False
      colvarValorKm.IsReadOnly = False
      
      tbl.Columns.Add(colvarValorKm)
      
      ' Published to the shared BaseSchema before provider registration, which is what Schema
      ' checks to decide whether a build is needed.
      BaseSchema = tbl
			'add this schema to the provider
			'so we can query it later
      DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencimentosDeslocacoes",tbl)
    End If
  End Sub
		
		''' <summary>
		''' Starts a SubSonic query bound to this table's schema, building the schema first if
		''' needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
      Return New Query(Schema)
    End Function
		#End Region
		
		#Region "Props"
  	
		''' <summary>
		''' Serialized as an XML attribute, while each HasValue flag below is XmlIgnore, so a null
		''' column is written out as its substituted default.
		''' </summary>
		<XmlAttribute("Pk_VencimentoDeslocacao")> _
		Public Property Pk_VencimentoDeslocacao() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoDeslocacao)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_VencimentoDeslocacao, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_Vencimento")> _
		Public Property Fk_Vencimento() As Integer 
			Get
				' A null column reads as 0; use Fk_VencimentoHasValue to tell null apart from a
				' stored 0.
				Return GetColumnValue(Of Integer?)(Columns.Fk_Vencimento).GetValueOrDefault
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Vencimento, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting False writes null to the column. Setting True writes 0 only when the column is
		''' currently null and leaves an existing value untouched, so with Fk_Vencimento at 12,
		''' setting True keeps 12.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_VencimentoHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of Integer?)(Columns.Fk_Vencimento) Is Nothing, False, True)
			End Get
			Set(ByVal value As Boolean)
				Dim tmpValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
        If Not value Then
          SetColumnValue(Columns.Fk_Vencimento, Nothing)
        Else
          If value And tmpValue Is Nothing Then
            SetColumnValue(Columns.Fk_Vencimento, 0)
          End If
        End If
			End Set
		End Property
		
		<XmlAttribute("Valor")> _
		Public Property Valor() As Double 
			Get
				Return GetColumnValue(Of Double?)(Columns.Valor).GetValueOrDefault
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Valor, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of Double?)(Columns.Valor) Is Nothing, False, True)
			End Get
			Set(ByVal value As Boolean)
				Dim tmpValue As Double? = GetColumnValue(Of Double?)(Columns.Valor)
        If Not value Then
          SetColumnValue(Columns.Valor, Nothing)
        Else
          If value And tmpValue Is Nothing Then
            SetColumnValue(Columns.Valor, 0)
          End If
        End If
			End Set
		End Property
		
		<XmlAttribute("ValorR")> _
		Public Property ValorR() As Double 
			Get
				Return GetColumnValue(Of Double?)(Columns.ValorR).GetValueOrDefault
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorR, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorRHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of Double?)(Columns.ValorR) Is Nothing, False, True)
			End Get
			Set(ByVal value As Boolean)
				Dim tmpValue As Double? = GetColumnValue(Of Double?)(Columns.ValorR)
        If Not value Then
          SetColumnValue(Columns.ValorR, Nothing)
        Else
          If value And tmpValue Is Nothing Then
            SetColumnValue(Columns.ValorR, 0)
          End If
        End If
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime 
			Get
				' A null date reads as 1 January 1900, the same value CreatedOnHasValue writes
				' when set to True on a null column, so the getter cannot tell those two apart.
				Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing, False, True)
			End Get
			Set(ByVal value As Boolean)
				Dim tmpValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
        If Not value Then
          SetColumnValue(Columns.CreatedOn, Nothing)
        Else
          ' Same pattern for the date columns: True on a null column stores 1 January 1900, True
          ' on a set column changes nothing.
          If value And tmpValue Is Nothing Then
            SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
          End If
        End If
			End Set
		End Property
		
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
				Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing, False, True)
			End Get
			Set(ByVal value As Boolean)
				Dim tmpValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
        If Not value Then
          SetColumnValue(Columns.ModifiedOn, Nothing)
        Else
          If value And tmpValue Is Nothing Then
            SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
          End If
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
				Return GetColumnValue(Of DateTime?)(Columns.DeletedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing, False, True)
			End Get
			Set(ByVal value As Boolean)
				Dim tmpValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
        If Not value Then
          SetColumnValue(Columns.DeletedOn, Nothing)
        Else
          If value And tmpValue Is Nothing Then
            SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
          End If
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
		
		<XmlAttribute("NumeroKms")> _
		Public Property NumeroKms() As Double 
			Get
				Return GetColumnValue(Of Double?)(Columns.NumeroKms).GetValueOrDefault
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.NumeroKms, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property NumeroKmsHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of Double?)(Columns.NumeroKms) Is Nothing, False, True)
			End Get
			Set(ByVal value As Boolean)
				Dim tmpValue As Double? = GetColumnValue(Of Double?)(Columns.NumeroKms)
        If Not value Then
          SetColumnValue(Columns.NumeroKms, Nothing)
        Else
          If value And tmpValue Is Nothing Then
            SetColumnValue(Columns.NumeroKms, 0)
          End If
        End If
			End Set
		End Property
		
		<XmlAttribute("ValorKm")> _
		Public Property ValorKm() As Double 
			Get
				Return GetColumnValue(Of Double?)(Columns.ValorKm).GetValueOrDefault
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorKm, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorKmHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of Double?)(Columns.ValorKm) Is Nothing, False, True)
			End Get
			Set(ByVal value As Boolean)
				Dim tmpValue As Double? = GetColumnValue(Of Double?)(Columns.ValorKm)
        If Not value Then
          SetColumnValue(Columns.ValorKm, Nothing)
        Else
          If value And tmpValue Is Nothing Then
            SetColumnValue(Columns.ValorKm, 0)
          End If
        End If
			End Set
		End Property
		
		#End Region
    
    #Region "PrimaryKey Methods"
    


    #End Region

		
		#Region "ForeignKey Properties"
		#End Region
	
		#Region "ObjectDataSource support"
		
		''' <summary>
		''' Every column is assigned, so a nullable column can never be left null through this path:
		''' a caller with no value still sends 0 or a date. The primary key is not set, because the
		''' database generates it.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Vencimento As Integer, ByVal varValor As Double, ByVal varValorR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varNumeroKms As Double, ByVal varValorKm As Double)
      Dim item As VencimentosDeslocaco = New VencimentosDeslocaco()
      item.Fk_Vencimento = varFk_Vencimento
      item.Valor = varValor
      item.ValorR = varValorR
      item.CreatedOn = varCreatedOn
      item.CreatedBy = varCreatedBy
      item.ModifiedOn = varModifiedOn
      item.ModifiedBy = varModifiedBy
      item.DeletedOn = varDeletedOn
      item.DeletedBy = varDeletedBy
      item.NumeroKms = varNumeroKms
      item.ValorKm = varValorKm
      ' Saves under the web request's user name when running inside a request, and under the
      ' thread principal's name otherwise.
      If System.Web.HttpContext.Current IsNot Nothing Then
        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
      Else
        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
      End If
    End Sub
		
		''' <summary>
		''' Overwrites every column of the row with the given key, since all twelve values are
		''' assigned; passing only changed values would reset the others.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_VencimentoDeslocacao As Integer, ByVal varFk_Vencimento As Integer, ByVal varValor As Double, ByVal varValorR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varNumeroKms As Double, ByVal varValorKm As Double)
      Dim item As VencimentosDeslocaco = New VencimentosDeslocaco()
      item.Pk_VencimentoDeslocacao = varPk_VencimentoDeslocacao
      item.Fk_Vencimento = varFk_Vencimento
      item.Valor = varValor
      item.ValorR = varValorR
      item.CreatedOn = varCreatedOn
      item.CreatedBy = varCreatedBy
      item.ModifiedOn = varModifiedOn
      item.ModifiedBy = varModifiedBy
      item.DeletedOn = varDeletedOn
      item.DeletedBy = varDeletedBy
      item.NumeroKms = varNumeroKms
      item.ValorKm = varValorKm
      ' Clearing IsNew makes Save update the existing row identified by varPk_VencimentoDeslocacao
      ' instead of inserting a new one.
      item.IsNew = False
      If System.Web.HttpContext.Current IsNot Nothing Then
        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
      Else
        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
      End If
    End Sub
		
		#End Region
    
    #Region "Typed Columns"
    
    ''' <summary>
    ''' Position 0 matches the first column added in GetTableSchema; each accessor below relies on
    ''' that same add order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_VencimentoDeslocacaoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(0)
      End Get
    End Property
    
    Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(1)
      End Get
    End Property
    
    Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(2)
      End Get
    End Property
    
    Public Shared ReadOnly Property ValorRColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(3)
      End Get
    End Property
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(4)
      End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(5)
      End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(6)
      End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(7)
      End Get
    End Property
    
    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(8)
      End Get
    End Property
    
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(9)
      End Get
    End Property
    
    Public Shared ReadOnly Property NumeroKmsColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(10)
      End Get
    End Property
    
    Public Shared ReadOnly Property ValorKmColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(11)
      End Get
    End Property
    
    #End Region
    
    #Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names used as keys by GetColumnValue and SetColumnValue; each
    ''' string must equal the ColumnName given in GetTableSchema.
    ''' </summary>
    Public Structure Columns
		
			Dim x As Integer
        ''' <summary>
        ''' The database name differs in case from the property name, which Filter tolerates only
        ''' because its property lookup ignores case.
        ''' </summary>
        Public Shared Pk_VencimentoDeslocacao As String = "PK_VencimentoDeslocacao"
        Public Shared Fk_Vencimento As String = "FK_Vencimento"
        Public Shared Valor As String = "Valor"
        Public Shared ValorR As String = "ValorR"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
        Public Shared NumeroKms As String = "NumeroKms"
        Public Shared ValorKm As String = "ValorKm"
    End Structure

#End Region

	End Class
End Namespace

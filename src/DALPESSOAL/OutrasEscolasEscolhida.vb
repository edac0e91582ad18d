' Maps the dbo OutrasEscolasEscolhidas table to the OutrasEscolasEscolhida ActiveRecord entity and
' supplies an ActiveList collection of it with an in-memory Filter. The entity builds one shared
' three-column schema on first use and registers it with the SubSonicProviderInovarPessoal
' provider. It reads and writes IDEscola and FK_Agrupamento as nullable integers that surface as 0
' when NULL. Shared Insert and Update helpers save rows under the current user's name. Filter
' re-applies the collection's Equals conditions to items already loaded, using reflection to read
' each item's properties.
Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports System.Threading

Namespace LorroTix.DALPESSOAL
	
	''' <summary>
	''' Strongly-typed collection for the OutrasEscolasEscolhida class.
	''' </summary>
    <Serializable()> _
	Public Class OutrasEscolasEscolhidaCollection
	    Inherits ActiveList(Of OutrasEscolasEscolhida, OutrasEscolasEscolhidaCollection)
        
		''' <summary>
		''' Removes loaded items that fail any Equals condition in wheres by comparing each item's
		''' property value with the condition's ParameterValue. The collection is changed in place
		''' and returned for chaining.
		''' </summary>
		Public Function Filter() As OutrasEscolasEscolhidaCollection
            ' Walking from the end means Remove does not shift items not yet visited; a forward
            ' loop would skip the item after each removed one.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As OutrasEscolasEscolhida = Me(i)
                
                For Each col As SubSonic.Where In Me.wheres
                    Dim shouldRemove As Boolean = False
                    ' The lookup is case-insensitive, so a condition on column
                    ' PK_OutrasEscolasEscolhidas finds property Pk_OutrasEscolasEscolhidas.
                    Dim p As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance)
                    If p.CanRead Then
                        Dim itemValue As Object = p.GetValue(item, Nothing)
                        
                        Select Case col.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals compares boxed values, so types must match as
                                ' well. An Integer 5 parameter equals an Integer property holding
                                ' 5, but a Long 5 parameter does not, and the item is removed.
                                If Not (Object.Equals(itemValue, col.ParameterValue)) Then
                                        shouldRemove = True
                                End If
                            ' Comparisons other than Equals never cause removal, so such
                            ' conditions have no effect here.
                            Case Else
                            
                        End Select
                    End If
                    If shouldRemove Then
                    Me.Remove(item)
                    ' Once the item is gone, its remaining conditions are skipped.
                    Exit For
                    End If
                Next
            Next
            Return Me
        End Function
		
	End Class
	
	''' <summary>
	''' This is an ActiveRecord class which wraps the OutrasEscolasEscolhidas table.
	''' </summary>
	<Serializable()> _
	Partial Public Class OutrasEscolasEscolhida
	    Inherits ActiveRecord(Of OutrasEscolasEscolhida)
		
		#Region " Constructors "
  
		''' <summary>
		''' Blank record: schema, then SetDefaults, then MarkNew, so Save inserts.
		''' </summary>
		Public Sub New()
		SetSQLProps()
		InitSetDefaults()
		MarkNew()
		End Sub 
		
		''' <summary>
		''' SetDefaults is not called here; only ForceDefaults runs, and only when
		''' useDatabaseDefaults is True.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
        		
		Private Sub InitSetDefaults()
			Me.SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads the row whose PK_OutrasEscolasEscolhidas equals keyID; the loaded values overwrite
		''' the defaults set just before.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		 
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
        #Region " Schema Accessor "

        ''' <summary>
        ''' Builds the schema lazily, so shared members work before any instance exists.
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

			' Schema construction and provider registration run once; later calls reuse
			' BaseSchema.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As New TableSchema.Table("OutrasEscolasEscolhidas", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"

                ' columns
                Dim colvarPk_OutrasEscolasEscolhidas As New TableSchema.TableColumn(schemaTable)
                colvarPk_OutrasEscolasEscolhidas.ColumnName = "PK_OutrasEscolasEscolhidas"
                colvarPk_OutrasEscolasEscolhidas.DataType = DbType.Int32
                colvarPk_OutrasEscolasEscolhidas.MaxLength = 0
                ' Generated by the database, which is why Insert does not assign it.
                colvarPk_OutrasEscolasEscolhidas.AutoIncrement = True
                colvarPk_OutrasEscolasEscolhidas.IsNullable = False
                colvarPk_OutrasEscolasEscolhidas.IsPrimaryKey = True
                colvarPk_OutrasEscolasEscolhidas.IsForeignKey = False
                colvarPk_OutrasEscolasEscolhidas.IsReadOnly = False

				' Add order fixes the indexes used by the *Column accessors: PK 0, IDEscola 1,
				' FK_Agrupamento 2.
				schemaTable.Columns.Add(colvarPk_OutrasEscolasEscolhidas)
				
				Dim colvarIDEscola As New TableSchema.TableColumn(schemaTable)
				colvarIDEscola.ColumnName = "IDEscola"
				colvarIDEscola.DataType = DbType.Int32
				colvarIDEscola.MaxLength = 0
				colvarIDEscola.AutoIncrement = False
				colvarIDEscola.IsNullable = True
				colvarIDEscola.IsPrimaryKey = False
				colvarIDEscola.IsForeignKey = False
				colvarIDEscola.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarIDEscola)
				
				Dim colvarFk_Agrupamento As New TableSchema.TableColumn(schemaTable)
				' Declared as a plain nullable Int32; the schema records no foreign key for it.
				colvarFk_Agrupamento.ColumnName = "FK_Agrupamento"
				colvarFk_Agrupamento.DataType = DbType.Int32
				colvarFk_Agrupamento.MaxLength = 0
				colvarFk_Agrupamento.AutoIncrement = False
				colvarFk_Agrupamento.IsNullable = True
				colvarFk_Agrupamento.IsPrimaryKey = False
				colvarFk_Agrupamento.IsForeignKey = False
				colvarFk_Agrupamento.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarFk_Agrupamento)
				
				BaseSchema = schemaTable
				' add this schema to the provider
				' so we can query it later
				DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("OutrasEscolasEscolhidas",schemaTable)
			End If
		End Sub
		
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region " Props "
		
		<XmlAttribute("Pk_OutrasEscolasEscolhidas")> _
		Public Property Pk_OutrasEscolasEscolhidas() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_OutrasEscolasEscolhidas)
			End Get
			Set
				SetColumnValue(Columns.Pk_OutrasEscolasEscolhidas, value)
			End Set
		End Property
		<XmlAttribute("IDEscola")> _
		Public Property IDEscola() As Integer
			Get
				' A NULL IDEscola reads as 0; IDEscolaHasValue distinguishes NULL from a stored
				' zero.
				Return _
					If(GetColumnValue(Of [Nullable](Of Integer))(Columns.IDEscola), CInt(0))
			End Get
			Set
				SetColumnValue(Columns.IDEscola, value)
			End Set
		End Property
		''' <summary>
		''' The setter writes NULL for False. For True it writes 0 only if the column is NULL, so an
		''' existing value such as 12 is kept.
		''' </summary>
		<XmlIgnore()> Public Property IDEscolaHasValue() As Boolean
			Get 
				Return Not GetColumnValue(Of [Nullable](Of Integer))(Columns.IDEscola) Is Nothing
			End Get
			Set
				Dim valColumnValue As [Nullable](Of Integer) = GetColumnValue(Of [Nullable](Of Integer))(Columns.IDEscola)
				If value = False Then
					SetColumnValue(Columns.IDEscola, Nothing)
				ElseIf value And valColumnValue Is Nothing Then
					SetColumnValue(Columns.IDEscola, CInt(0))
				End If
			End Set
		End Property
		<XmlAttribute("Fk_Agrupamento")> _
		Public Property Fk_Agrupamento() As Integer
			Get
				' Same NULL-to-0 mapping; Fk_AgrupamentoHasValue tells the cases apart.
				Return _
					If(GetColumnValue(Of [Nullable](Of Integer))(Columns.Fk_Agrupamento), CInt(0))
			End Get
			Set
				SetColumnValue(Columns.Fk_Agrupamento, value)
			End Set
		End Property
		''' <summary>
		''' Same semantics as IDEscolaHasValue: False clears to NULL, and True fills 0 only when
		''' empty.
		''' </summary>
		<XmlIgnore()> Public Property Fk_AgrupamentoHasValue() As Boolean
			Get 
				Return Not GetColumnValue(Of [Nullable](Of Integer))(Columns.Fk_Agrupamento) Is Nothing
			End Get
			Set
				Dim valColumnValue As [Nullable](Of Integer) = GetColumnValue(Of [Nullable](Of Integer))(Columns.Fk_Agrupamento)
				If value = False Then
					SetColumnValue(Columns.Fk_Agrupamento, Nothing)
				ElseIf value And valColumnValue Is Nothing Then
					SetColumnValue(Columns.Fk_Agrupamento, CInt(0))
				End If
			End Set
		End Property
		
		#End Region
		
		
		#Region " Columns Struct "

        ''' <summary>
        ''' Both nullable columns are assigned through their properties, so neither is stored as
        ''' NULL; passing 0 stores 0.
        ''' </summary>
        Public Shared Sub Insert(varIDEscola As Integer, varFk_Agrupamento As Integer)
			Dim item As New OutrasEscolasEscolhida()
			
			item.IDEscola = varIDEscola
			
			item.Fk_Agrupamento = varFk_Agrupamento
			
	        ' Save receives the web user's name during an ASP.NET request and the thread
	        ' principal's name otherwise.
	        if HttpContext.Current IsNot Nothing Then
	            item.Save(HttpContext.Current.User.Identity.Name)
	        Else
	            item.Save(Thread.CurrentPrincipal.Identity.Name)
	        End If
		End Sub
		
        Public Shared Sub Update(varPk_OutrasEscolasEscolhidas As Integer, varIDEscola As Integer, varFk_Agrupamento As Integer)
			' Builds an unloaded object carrying every column for the given key, so Save
			' overwrites all columns without reading the row first.
			Dim item As New OutrasEscolasEscolhida()
			
			item.Pk_OutrasEscolasEscolhidas = varPk_OutrasEscolasEscolhidas
			
			item.IDEscola = varIDEscola
			
			item.Fk_Agrupamento = varFk_Agrupamento
			
	        ' Clears the MarkNew set by the constructor; without it Save would insert a duplicate
	        ' row instead of updating.
	        item.IsNew = False
	        If HttpContext.Current IsNot Nothing Then
	            item.Save(HttpContext.Current.User.Identity.Name)
	        Else
	            item.Save(Thread.CurrentPrincipal.Identity.Name)
	        End If
		End Sub
		
		Public Shared ReadOnly Property Pk_OutrasEscolasEscolhidasColumn() As TableSchema.TableColumn
			Get
				' Positional; depends on the Add order in GetTableSchema.
				Return Schema.Columns(0)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property IDEscolaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property Fk_AgrupamentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		
		#End Region	
		
		#Region "Columns Struct"
	''' <summary>
	''' Database column names keyed by the properties; each must match the ColumnName set in
	''' GetTableSchema.
	''' </summary>
	Public Structure _
		Columns 
			
			Public x As Integer
			
			Public Shared      Pk_OutrasEscolasEscolhidas As string = "PK_OutrasEscolasEscolhidas"
			
			Public Shared      IDEscola As string = "IDEscola"
			
			Public Shared      Fk_Agrupamento As string = "FK_Agrupamento"
			
	End Structure
		
		#End Region	
	End Class
End Namespace

' Maps the dbo.Tipo table for SubSonic, reached through the SubSonicProviderVencimentosP provider.
' It also gives a list type with an in-memory filter. The Tipo record builds its table schema
' once, on first use. It then registers that schema with the provider, so queries and loads can
' find it. Property getters and setters read and write column values by the names in the Columns
' structure, which must match the schema's column names. The shared Insert and Update methods
' build a record from arguments and save it under the current user's name.
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Web
Imports System.Xml.Serialization


namespace LorroTix.DALVENC
	''' <summary>
	''' Strongly-typed collection for the Tipo class.
	''' </summary>
    <Serializable> _
	Public Class TipoCollection
	    Inherits ActiveList(Of Tipo, TipoCollection)
		
		Public Sub New()
		End Sub

        ''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>TipoCollection</returns>
        Public Function Filter() As TipoCollection
            ' The loop walks backwards because matching items are removed while it runs.
            For i As Integer = Me.Count - 1 To 0 Step - 1
                Dim item As Tipo = Me(i)

                For Each Where As Where In Wheres

                    ' The flag is reset for each criterion, and the first failing one removes the
                    ' item.
                    Dim isMatch As Boolean = True
                    ' ColumnName is looked up as a public property name, ignoring case. It may
                    ' be "Minedu" or "Id_Tipo", or the database names "MINEDU" or "ID_Tipo".
                    Dim pi As Reflection.PropertyInfo = item.[GetType]().GetProperty(Where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)

                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        ' Only an Equals criterion is tested. Object.Equals needs the same boxed
                        ' type, so Integer 3 matches Id_Tipo 3 but Short 3 does not.
                        Select Case Where.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, Where.ParameterValue) Then
                                    isMatch = False
                                End If
                                Exit Select
                        End Select
                    End If
                    If isMatch = False Then
                        Me.Remove(item)
                        ' The item is already removed, so its later criteria are not checked.
                        Exit For
                    End If

                Next
            Next
            ' The caller's own list is returned, now trimmed.
            Return Me
        End Function
		
	End Class

	''' <summary>
	''' This is an ActiveRecord class which wraps the Tipo table.
	''' </summary>
    <Serializable> _
	Public Class Tipo
		Inherits ActiveRecord(Of Tipo)
		
		#Region " .ctors and Default Settings "
		
		''' <summary>
		''' Sets the schema, then code defaults, then marks the record new so that Save inserts it.
		''' </summary>
		Public Sub New()
			SetSQLProps
			InitSetDefaults
			MarkNew
		End Sub
		
		''' <summary>
		''' When the flag is true, database defaults replace code defaults. When it is false, no
		''' defaults are applied at all, and the record is still marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps
			If useDatabaseDefaults Then
                ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		Private Sub InitSetDefaults()
            SetDefaults()
		End Sub
		
		''' <summary>
		''' The schema must be in place before LoadByKey, which looks up the primary key ID_Tipo.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' columnName is a database column name, for example Columns.Minedu, which is "MINEDU".
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
		
		#End Region
		
		#Region " Schema and Query Accessor  "
		
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		''' <summary>
		''' Reading Schema builds it on demand, so the shared column accessors below work before any
		''' Tipo is created.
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
			' The guard makes the schema be built and registered only once.
			If (Not IsSchemaInitialized) Then
				'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("Tipo", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
				schema.Columns = New TableSchema.TableColumnCollection
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarOrdem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarOrdem.ColumnName = "Ordem"
				colvarOrdem.DataType = DbType.Int16
				colvarOrdem.MaxLength = 0
				colvarOrdem.AutoIncrement = false
				colvarOrdem.IsNullable = true
				colvarOrdem.IsPrimaryKey = false
				colvarOrdem.IsForeignKey = false
				colvarOrdem.IsReadOnly = false
				schema.Columns.Add(colvarOrdem)
				
				' ID_Tipo is the only key and is not auto-incremented, so a new record needs
				' Id_Tipo set before Save.
				Dim colvarId_Tipo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarId_Tipo.ColumnName = "ID_Tipo"
				colvarId_Tipo.DataType = DbType.Int32
				colvarId_Tipo.MaxLength = 0
				colvarId_Tipo.AutoIncrement = false
				colvarId_Tipo.IsNullable = false
				colvarId_Tipo.IsPrimaryKey = true
				colvarId_Tipo.IsForeignKey = false
				colvarId_Tipo.IsReadOnly = false
				schema.Columns.Add(colvarId_Tipo)
				
				Dim colvarDesignaçao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDesignaçao.ColumnName = "Designaçao"
				colvarDesignaçao.DataType = DbType.String
				' MaxLength counts characters, so Designaçao holds at most 15 and Designaçao2 at
				' most 60.
				colvarDesignaçao.MaxLength = 15
				colvarDesignaçao.AutoIncrement = false
				colvarDesignaçao.IsNullable = true
				colvarDesignaçao.IsPrimaryKey = false
				colvarDesignaçao.IsForeignKey = false
				colvarDesignaçao.IsReadOnly = false
				schema.Columns.Add(colvarDesignaçao)
				
				Dim colvarDesignaçao2 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDesignaçao2.ColumnName = "Designaçao2"
				colvarDesignaçao2.DataType = DbType.String
				colvarDesignaçao2.MaxLength = 60
				colvarDesignaçao2.AutoIncrement = false
				colvarDesignaçao2.IsNullable = true
				colvarDesignaçao2.IsPrimaryKey = false
				colvarDesignaçao2.IsForeignKey = false
				colvarDesignaçao2.IsReadOnly = false
				schema.Columns.Add(colvarDesignaçao2)
				
				Dim colvarMinedu As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarMinedu.ColumnName = "MINEDU"
				colvarMinedu.DataType = DbType.String
				colvarMinedu.MaxLength = 5
				colvarMinedu.AutoIncrement = false
				colvarMinedu.IsNullable = true
				colvarMinedu.IsPrimaryKey = false
				colvarMinedu.IsForeignKey = false
				colvarMinedu.IsReadOnly = false
				schema.Columns.Add(colvarMinedu)
				
				Dim colvarAÇORES As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAÇORES.ColumnName = "AÇORES"
				colvarAÇORES.DataType = DbType.String
				colvarAÇORES.MaxLength = 5
				colvarAÇORES.AutoIncrement = false
				colvarAÇORES.IsNullable = true
				colvarAÇORES.IsPrimaryKey = false
				colvarAÇORES.IsForeignKey = false
				colvarAÇORES.IsReadOnly = false
				schema.Columns.Add(colvarAÇORES)
				
				Dim colvarMadeira As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarMadeira.ColumnName = "MADEIRA"
				colvarMadeira.DataType = DbType.String
				colvarMadeira.MaxLength = 5
				colvarMadeira.AutoIncrement = false
				colvarMadeira.IsNullable = true
				colvarMadeira.IsPrimaryKey = false
				colvarMadeira.IsForeignKey = false
				colvarMadeira.IsReadOnly = false
				schema.Columns.Add(colvarMadeira)
				
				' BaseSchema is set before registration, so Schema stops rebuilding from here on.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("Tipo", schema)
            End If
        End Sub
		
		Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

        #End Region
		
		#Region " Props "
		
		  
		<XmlAttribute("Ordem")> _
		Public Property Ordem() As Short 
			Get
				' A null Ordem reads as 0, so 0 cannot be told apart from no value. Use
				' OrdemHasValue for that.
				Dim val As Nullable(Of Short) = GetColumnValue(Of Nullable(Of Short))(Columns.Ordem)
				If Not val.HasValue Then
					Return 0
				Else
					Return val.Value
				End If
			End Get
			Set 
				SetColumnValue(Columns.Ordem, Value)
			End Set
		End Property

        <XmlIgnore()> _
        Public Property OrdemHasValue() As Boolean
            Get
                Return not GetColumnValue(Of Nullable(Of Short))(Columns.Ordem) Is Nothing
            End Get
            Set (ByVal value As Boolean)
	             ' Setting False stores null. Setting True stores 0 only if the column was null,
	             ' so an existing 7 stays 7.
	             dim val as Nullable(Of Short) = GetColumnValue(Of Nullable(Of Short))(Columns.Ordem)
	  	    If not value Then
	  	        SetColumnValue(Columns.Ordem,Nothing)
	  	    Else
	  	        If value AND val is nothing then
	  	            SetColumnValue(Columns.Ordem, 0)
	  	        End if
	  	    End If
            End Set
        End Property
		  
		<XmlAttribute("Id_Tipo")> _
		Public Property Id_Tipo() As Integer
			Get
				' Id_Tipo is read as a plain Integer because the column is not nullable.
				Return GetColumnValue(Of Integer)(Columns.Id_Tipo)
			End Get
			Set 
				SetColumnValue(Columns.Id_Tipo, Value)
			End Set
		End Property
		  
		<XmlAttribute("Designaçao")> _
		Public Property Designaçao() As String 
			Get
				Return GetColumnValue(Of String)(Columns.Designaçao)
			End Get
			Set 
				SetColumnValue(Columns.Designaçao, Value)
			End Set
		End Property
		  
		<XmlAttribute("Designaçao2")> _
		Public Property Designaçao2() As String 
			Get
				Return GetColumnValue(Of String)(Columns.Designaçao2)
			End Get
			Set 
				SetColumnValue(Columns.Designaçao2, Value)
			End Set
		End Property
		  
		<XmlAttribute("Minedu")> _
		Public Property Minedu() As String 
			Get
				Return GetColumnValue(Of String)(Columns.Minedu)
			End Get
			Set 
				SetColumnValue(Columns.Minedu, Value)
			End Set
		End Property
		  
		<XmlAttribute("AÇORES")> _
		Public Property AÇORES() As String 
			Get
				Return GetColumnValue(Of String)(Columns.AÇORES)
			End Get
			Set 
				SetColumnValue(Columns.AÇORES, Value)
			End Set
		End Property
		  
		<XmlAttribute("Madeira")> _
		Public Property Madeira() As String 
			Get
				Return GetColumnValue(Of String)(Columns.Madeira)
			End Get
			Set 
				SetColumnValue(Columns.Madeira, Value)
			End Set
		End Property
		
		#End Region
		
		
		#Region " Foreign Key Properties "
		
		#End Region
		
		
		#Region " ObjectDataSource support "
		
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varOrdem As Short,varId_Tipo As Integer,varDesignaçao As String,varDesignaçao2 As String,varMinedu As String,varAÇORES As String,varMadeira As String)
			' New Tipo() marks the record new, so the Save below inserts a row using all seven
			' arguments.
			Dim item As Tipo = New Tipo()
			
				item.Ordem = varOrdem

				item.Id_Tipo = varId_Tipo

				item.Designaçao = varDesignaçao

				item.Designaçao2 = varDesignaçao2

				item.Minedu = varMinedu

				item.AÇORES = varAÇORES

				item.Madeira = varMadeira

		    ' Inside a web request the user comes from HttpContext. Otherwise it comes from the
		    ' thread principal.
		    If HttpContext.Current IsNot Nothing Then
					item.Save(HttpContext.Current.User.Identity.Name)
                Else
                    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
                End If
		End Sub
		
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varOrdem As Short,varId_Tipo As Integer,varDesignaçao As String,varDesignaçao2 As String,varMinedu As String,varAÇORES As String,varMadeira As String)
			' The record is never loaded. Every column is taken from the arguments, and Id_Tipo
			' picks the row.
			Dim item As Tipo = New Tipo()
			
				item.Ordem = varOrdem

				item.Id_Tipo = varId_Tipo

				item.Designaçao = varDesignaçao

				item.Designaçao2 = varDesignaçao2

				item.Minedu = varMinedu

				item.AÇORES = varAÇORES

				item.Madeira = varMadeira

				' Clearing IsNew makes Save update the existing row instead of inserting one.
				item.IsNew = false
				If HttpContext.Current IsNot Nothing Then
					item.Save(HttpContext.Current.User.Identity.Name)
				Else
                    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
                End If
		End Sub
		
		#End Region
		
			
		#Region " Columns Struct "
		''' <summary>
		''' These accessors fetch columns by position, so they break if the Add order in
		''' GetTableSchema changes.
		''' </summary>
		Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Id_TipoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property DesignaçaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property Designaçao2Column() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property MineduColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property AÇORESColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property MadeiraColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Shared column-name strings used by the getters, setters and LoadByParam. Each must equal
		''' a ColumnName in the schema, so Minedu is "MINEDU" and Id_Tipo is "ID_Tipo".
		''' </summary>
		Public Structure Columns
			 ''' <summary>
			 ''' A Visual Basic Structure needs at least one instance field, and the shared strings
			 ''' do not count toward that.
			 ''' </summary>
			 Public x as Integer
			 Public Shared Ordem As String = "Ordem"
			 Public Shared Id_Tipo As String = "ID_Tipo"
			 Public Shared Designaçao As String = "Designaçao"
			 Public Shared Designaçao2 As String = "Designaçao2"
			 Public Shared Minedu As String = "MINEDU"
			 Public Shared AÇORES As String = "AÇORES"
			 Public Shared Madeira As String = "MADEIRA"
			
		End Structure
		#End Region
		
	End Class
End Namespace

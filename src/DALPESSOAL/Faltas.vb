' Maps the Faltas table in the dbo schema, reached through the SubSonicProviderInovarPessoal
' provider, to the Falta record class, and gives FaltaCollection an in-memory filter over rows
' already loaded. Every constructor first builds the shared table schema once, so column metadata
' exists before any value is read or written. Properties read and write row values by column name
' through the base record class. Nullable integer and boolean columns appear as a plain value plus
' a separate HasValue flag. The shared Insert and Update methods fill a fresh record and save it
' under the current user's name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports LorroTix
Imports System.Linq

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the Falta class.
	''' </summary>
    <Serializable()> _
	Public Class FaltaCollection
        Inherits ActiveList(Of Falta, FaltaCollection)
		Public Sub New()
		End Sub
	
		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>FaltaCollection</returns>
		Public Function Filter() As FaltaCollection
            ' Walks from the last index down so that removing an item never shifts positions still
            ' to be visited; with three items, removing index 2 leaves indexes 1 and 0 where they
            ' were.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Falta = Me(i)
                ' An item is dropped as soon as one Equals criterion fails, so only items whose
                ' properties equal every criterion's value stay.
                For Each next_test As Where In wheres
                    Dim isMatch As Boolean = False
                    ' The property is looked up by the criterion's column name, ignoring case,
                    ' so that name has to match a readable property of Falta apart from case.
                    Dim prop As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(next_test.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)
                        ' Only Equals comparisons are evaluated; a criterion with any other
                        ' comparison leaves the item in place.
                        Select Case next_test.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares boxed values by type as well as value, so
                                ' an Integer property holding 5 does not equal a Long 5 or the
                                ' string "5", and that item is removed.
                                If Not Object.Equals(val, next_test.ParameterValue) Then
                                    isMatch = True
                                End If
                        End Select
                    End If
                    If isMatch Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' The collection it was called on is returned, reduced in place, not a copy.
            Return Me
		End Function
	
	End Class
	
	''' <summary>
	''' This is an ActiveRecord class which wraps the Faltas table.
	''' </summary>
    <Serializable()> _
	Public Class Falta
        Inherits ActiveRecord(Of Falta)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds the schema first, applies the base class defaults, then flags the record as new
		''' so a later Save inserts it.
		''' </summary>
		Public Sub New()
			SetSQLProps
			InitSetDefaults
			MarkNew
		End Sub
		
		''' <summary>
		''' ForceDefaults runs only when useDatabaseDefaults is True; with False neither it nor
		''' SetDefaults is called, and the record is still marked new.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			SetSQLProps
			If (useDatabaseDefaults) Then
				ForceDefaults
			End If
			MarkNew
		End Sub

		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
		
		''' <summary>
		''' Unlike the two constructors above, this one does not call MarkNew before loading the row
		''' by its primary key.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub
			
		''' <summary>
		''' The column name is passed straight to LoadByParam, so one of the Columns strings, such
		''' as Columns.Letra, fits here.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
		
		#End Region
		
		
		#Region "Schema and Query Accessor"
	    ''' <summary>
	    ''' Built lazily: the first read with no schema yet runs SetSQLProps, so shared members such
	    ''' as CreateQuery and the column accessors work without any instance.
	    ''' </summary>
	    Public Shared ReadOnly Property Schema() As TableSchema.Table
	        Get
	            If BaseSchema Is Nothing Then
	                SetSQLProps()
	            End If
	            Return BaseSchema
	        End Get
	    End Property
	
		
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

			
		Private Shared Sub GetTableSchema()
			
			' The guard makes the build run once; later calls, including the one in each
			' constructor, neither rebuild the schema nor register it with the provider again.
			If (Not IsSchemaInitialized) Then
			'Schema declaration
			Dim schema As TableSchema.Table = New TableSchema.Table("Faltas", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
			schema.Columns = New TableSchema.TableColumnCollection()
			schema.SchemaName = "dbo"
			'columns
			
				Dim colvarPk_Falta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPk_Falta.ColumnName = "PK_Falta"
				colvarPk_Falta.DataType = DbType.Int32
				colvarPk_Falta.MaxLength = 0
				' The key is generated by the database, which is why Insert never assigns
				' Pk_Falta.
				colvarPk_Falta.AutoIncrement = true
				colvarPk_Falta.IsNullable = false
				colvarPk_Falta.IsPrimaryKey = true
				colvarPk_Falta.IsForeignKey = false
				colvarPk_Falta.IsReadOnly = false
				
				' Columns are added in a fixed order, PK_Falta at index 0 through CodME at index
				' 7, and the column accessors further down read them by those indexes, so
				' reordering or inserting a column here shifts every accessor.
				schema.Columns.Add(colvarPk_Falta)
				
				Dim colvarLetra As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarLetra.ColumnName = "Letra"
				colvarLetra.DataType = DbType.String
				colvarLetra.MaxLength = 50
				colvarLetra.AutoIncrement = false
				colvarLetra.IsNullable = true
				colvarLetra.IsPrimaryKey = false
				colvarLetra.IsForeignKey = false
				colvarLetra.IsReadOnly = false
				
				schema.Columns.Add(colvarLetra)
				
				Dim colvarDescr As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDescr.ColumnName = "Descr"
				colvarDescr.DataType = DbType.String
				colvarDescr.MaxLength = 255
				colvarDescr.AutoIncrement = false
				colvarDescr.IsNullable = true
				colvarDescr.IsPrimaryKey = false
				colvarDescr.IsForeignKey = false
				colvarDescr.IsReadOnly = false
				
				schema.Columns.Add(colvarDescr)
				
				Dim colvarCor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCor.ColumnName = "Cor"
				colvarCor.DataType = DbType.String
				colvarCor.MaxLength = 50
				colvarCor.AutoIncrement = false
				colvarCor.IsNullable = true
				colvarCor.IsPrimaryKey = false
				colvarCor.IsForeignKey = false
				colvarCor.IsReadOnly = false
				
				schema.Columns.Add(colvarCor)
				
				Dim colvarArtigo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarArtigo.ColumnName = "Artigo"
				colvarArtigo.DataType = DbType.Int32
				colvarArtigo.MaxLength = 0
				colvarArtigo.AutoIncrement = false
				colvarArtigo.IsNullable = true
				colvarArtigo.IsPrimaryKey = false
				colvarArtigo.IsForeignKey = false
				colvarArtigo.IsReadOnly = false
				
				schema.Columns.Add(colvarArtigo)
				
				Dim colvarDiasUteis As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDiasUteis.ColumnName = "DiasUteis"
				colvarDiasUteis.DataType = DbType.Boolean
				colvarDiasUteis.MaxLength = 0
				colvarDiasUteis.AutoIncrement = false
				colvarDiasUteis.IsNullable = true
				colvarDiasUteis.IsPrimaryKey = false
				colvarDiasUteis.IsForeignKey = false
				colvarDiasUteis.IsReadOnly = false
				
				schema.Columns.Add(colvarDiasUteis)
				
				Dim colvarAntigas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAntigas.ColumnName = "Antigas"
				colvarAntigas.DataType = DbType.Boolean
				colvarAntigas.MaxLength = 0
				colvarAntigas.AutoIncrement = false
				colvarAntigas.IsNullable = true
				colvarAntigas.IsPrimaryKey = false
				colvarAntigas.IsForeignKey = false
				colvarAntigas.IsReadOnly = false
				
				schema.Columns.Add(colvarAntigas)
				
				Dim colvarCodME As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCodME.ColumnName = "CodME"
				colvarCodME.DataType = DbType.Int32
				colvarCodME.MaxLength = 0
				colvarCodME.AutoIncrement = false
				colvarCodME.IsNullable = true
				colvarCodME.IsPrimaryKey = false
				colvarCodME.IsForeignKey = false
				colvarCodME.IsReadOnly = false
				
				schema.Columns.Add(colvarCodME)
				
				' Schema returns whatever is assigned to BaseSchema here; registering with the
				' provider afterwards lets queries find the table under the name Faltas.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("Faltas",schema)
			End If
		End Sub
		
        ''' <summary>
        ''' Reading Schema builds it on first use, so a query can be created before any Falta
        ''' exists.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
		#End Region
		
		#Region "Props"
		  
		''' <summary>
		''' The XML attribute and property are spelled Pk_Falta, while Columns.Pk_Falta holds the
		''' table's spelling PK_Falta, which is what the getter and setter pass on.
		''' </summary>
		<XmlAttribute("Pk_Falta")> 
		Public Property Pk_Falta As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_Falta)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Pk_Falta, value)
			End Set
		End Property
		
		  
		<XmlAttribute("Letra")> 
		Public Property Letra As String
			Get
				Return GetColumnValue(Of String)(Columns.Letra)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Letra, value)
			End Set
		End Property
		
		  
		<XmlAttribute("Descr")> 
		Public Property Descr As String
			Get
				Return GetColumnValue(Of String)(Columns.Descr)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Descr, value)
			End Set
		End Property
		
		  
		<XmlAttribute("Cor")> 
		Public Property Cor As String
			Get
				Return GetColumnValue(Of String)(Columns.Cor)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Cor, value)
			End Set
		End Property
		
		  
		<XmlAttribute("Artigo")> 
		Public Property Artigo As Integer
			Get
				' A NULL Artigo reads as 0, the same as a stored 0; only ArtigoHasValue tells the
				' two apart.
				Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Artigo)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
                End If
            End Get
            Set(value As Integer)
                ' This setter stores whatever Integer it receives, so it cannot put NULL back;
                ' setting ArtigoHasValue to False does that.
                SetColumnValue(Columns.Artigo, value)
            End Set
		End Property
		<XmlIgnore()> 
		Public Property ArtigoHasValue As Boolean
			Get
                Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Artigo) IsNot Nothing, True, False)
            End Get
            Set(value As Boolean)
                ' False clears the column to NULL; True writes 0 only when the column is NULL and
                ' leaves an existing value alone, so with Artigo at 7 setting True keeps 7, while
                ' with NULL it becomes 0.
                Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Artigo)
                If Not value Then
                    SetColumnValue(Columns.Artigo, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.Artigo, 0)
                End If
            End Set
		End Property
		
		  
		<XmlAttribute("DiasUteis")> 
		Public Property DiasUteis As Boolean
			Get
				' A NULL DiasUteis reads as False, indistinguishable here from a stored False;
				' DiasUteisHasValue separates them.
				Dim c As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.DiasUteis)
				If Not c.HasValue Then
					Return False
				Else
					Return c.Value
                End If
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.DiasUteis, value)
            End Set
		End Property
		<XmlIgnore()> 
		Public Property DiasUteisHasValue As Boolean
			Get
                Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.DiasUteis) IsNot Nothing, True, False)
            End Get
            Set(value As Boolean)
                ' False writes NULL; True writes False only when the column is NULL, so a stored
                ' True stays True.
                Dim c As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.DiasUteis)
                If Not value Then
                    SetColumnValue(Columns.DiasUteis, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.DiasUteis, False)
                End If
            End Set
		End Property
		
		  
		<XmlAttribute("Antigas")> 
		Public Property Antigas As Boolean
			Get
				' A NULL Antigas reads as False; AntigasHasValue reports whether any value is
				' stored.
				Dim c As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Antigas)
				If Not c.HasValue Then
					Return False
				Else
					Return c.Value
                End If
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Antigas, value)
            End Set
		End Property
		<XmlIgnore()> 
		Public Property AntigasHasValue As Boolean
			Get
                Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.Antigas) IsNot Nothing, True, False)
            End Get
            Set(value As Boolean)
                ' False writes NULL; True fills a NULL column with False and keeps any stored
                ' value.
                Dim c As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Antigas)
                If Not value Then
                    SetColumnValue(Columns.Antigas, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.Antigas, False)
                End If
            End Set
		End Property
		
		  
		<XmlAttribute("CodME")> 
		Public Property CodME As Integer
			Get
				' A NULL CodME reads as 0; CodMEHasValue distinguishes that from a stored 0.
				Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodME)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.CodME, value)
            End Set
		End Property
		<XmlIgnore()> 
		Public Property CodMEHasValue As Boolean
			Get
                Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.CodME) IsNot Nothing, True, False)
            End Get
            Set(value As Boolean)
                ' False writes NULL; True fills a NULL column with 0, while a stored value such as
                ' 12 stays 12.
                Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodME)
                If Not value Then
                    SetColumnValue(Columns.CodME, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.CodME, 0)
                End If
            End Set
		End Property
		
		#End Region
		
	
		
		
	    ''' <summary>
	    ''' Inserts a record, can be used with the Object Data Source
	    ''' </summary>
		Public Shared Sub Insert(varLetra As String,varDescr As String,varCor As String,varArtigo As Integer,varDiasUteis As Boolean,varAntigas As Boolean,varCodME As Integer)
			' The parameterless constructor marks the record new, so Save inserts it.
			Dim item As New Falta()
			
			item.Letra = varLetra
			
			item.Descr = varDescr
			
			item.Cor = varCor
			
			' The parameters are not nullable, so Artigo, DiasUteis, Antigas and CodME are always
			' written with a value and never NULL through this method.
			item.Artigo = varArtigo
			
			item.DiasUteis = varDiasUteis
			
			item.Antigas = varAntigas
			
			item.CodME = varCodME
			
			' The name passed to Save is the web request's user when a web request is running,
			' otherwise the current thread principal's name.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
	
	    ''' <summary>
	    ''' Updates a record, can be used with the Object Data Source
	    ''' </summary>
		Public Shared Sub Update(varPk_Falta As Integer,varLetra As String,varDescr As String,varCor As String,varArtigo As Integer,varDiasUteis As Boolean,varAntigas As Boolean,varCodME As Integer)
			' A fresh record is filled from the arguments rather than loaded from the table, so
			' every column of the row is overwritten, and nullable columns receive values, never
			' NULL.
			Dim item As New Falta()
			
				item.Pk_Falta = varPk_Falta
			
				item.Letra = varLetra
			
				item.Descr = varDescr
			
				item.Cor = varCor
			
				item.Artigo = varArtigo
			
				item.DiasUteis = varDiasUteis
			
				item.Antigas = varAntigas
			
				item.CodME = varCodME
			
			' Clearing IsNew makes Save treat the record as an existing row identified by
			' Pk_Falta, so it issues an update instead of an insert.
			item.IsNew = false
			If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#Region "Columns Struct"
 	    ''' <summary>
 	    ''' Each column accessor reads Schema.Columns by the position at which GetTableSchema added
 	    ''' that column.
 	    ''' </summary>
 	    Public Shared ReadOnly Property Pk_FaltaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
		
 	    Public Shared ReadOnly Property LetraColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
		
 	    Public Shared ReadOnly Property DescrColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
		
 	    Public Shared ReadOnly Property CorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
		
 	    Public Shared ReadOnly Property ArtigoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
		
 	    Public Shared ReadOnly Property DiasUteisColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
		
 	    Public Shared ReadOnly Property AntigasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
		
 	    Public Shared ReadOnly Property CodMEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
		
		#End Region	
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the table's column names as shared strings, used by every property getter and
		''' setter.
		''' </summary>
		Public Structure Columns
			
			Public x As Integer
			 
			''' <summary>
			''' Filter still finds the Pk_Falta property from this PK_Falta spelling because its
			''' property lookup ignores case.
			''' </summary>
			Public Shared Pk_Falta As String = "PK_Falta"
			 
			Public Shared Letra As String = "Letra"
			 
			Public Shared Descr As String = "Descr"
			 
			Public Shared Cor As String = "Cor"
			 
			Public Shared Artigo As String = "Artigo"
			 
			Public Shared DiasUteis As String = "DiasUteis"
			 
			Public Shared Antigas As String = "Antigas"
			 
			Public Shared CodME As String = "CodME"
			
		End Structure
		#End Region
	End Class
End Namespace

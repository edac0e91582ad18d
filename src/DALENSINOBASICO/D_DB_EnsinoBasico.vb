' Maps two tables reached through the "SubSonicProviderEnsinoBasico" data provider onto SubSonic
' ActiveRecord classes, and adds a collection type that filters loaded rows in memory. Each record
' class builds its table schema lazily, the first time a constructor runs or Schema is read, and
' registers it with the provider so queries can find it by table name. Typed properties read and
' write column values by the names held in a nested Columns structure. The *Column accessors
' instead pick schema columns by position, so the order in which columns are added matters. The
' shared Insert and Update helpers fill a fresh record from their arguments and save it under the
' current user's name.
Option Strict Off
Option Explicit On
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
#Region "D_AutocarroEscolar"
	''' <summary>
	''' Represents one row of D_AutocarroEscolar; Serializable and the XmlAttribute markers on the
	''' properties let a record be written as XML with one attribute per column.
	''' </summary>
	<Serializable>
Public Class AutocarroEscolar
    Inherits ActiveRecord(Of AutocarroEscolar)
#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds a blank record for insertion. The schema is ensured first because SetDefaults and
		''' MarkNew work against it, then defaults are applied and the record is flagged new so Save
		''' inserts it.
		''' </summary>
		Public Sub New()
			Me.SetSQLProps()
			Me.InitSetDefaults()
			Me.MarkNew()
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, this one never calls SetDefaults. With True it
		''' applies defaults through ForceDefaults instead; with False the columns keep whatever the
		''' base class gives them. Either way the record is still marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			Me.SetSQLProps()
			If useDatabaseDefaults Then
				Me.ForceDefaults
			End If
			Me.MarkNew()
		End Sub
		
		Private Sub InitSetDefaults()
			Me.SetDefaults
		End Sub
		
        ''' <summary>
        ''' Loads an existing row by its primary key value. MarkNew is not called here, so whether
        ''' the record counts as new after loading is left to LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            Me.InitSetDefaults()
            Me.LoadByKey(keyID)
        End Sub
		
        ''' <summary>
        ''' Loads by matching columnName against columnValue; the name should be a database column
        ''' name, such as one of the strings in Columns.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            Me.SetSQLProps()
            Me.InitSetDefaults()
            Me.LoadByParam(columnName,columnValue)
        End Sub
		
		''' <summary>
		''' Runs on every construction but does real work only the first time, because
		''' GetTableSchema checks IsSchemaInitialized.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
#End Region
		
#Region "Schema Accessor"
		''' <summary>
		''' Builds the schema on demand when no instance has been constructed yet. This lets static
		''' callers such as CreateQuery and the typed column accessors work before any record
		''' exists.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps
				End If
				Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' Columns are added in the order PK, CodigoAutocarro, DesignacaoAutocarro, CreatedOn,
		''' CreatedBy, ModifiedOn, ModifiedBy, DeletedOn, DeletedBy. That is exactly the index order
		''' 0 to 8 used by the typed column accessors below, so inserting or moving a column here
		''' shifts those indexes.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim tbl As TableSchema.Table = New TableSchema.Table("D_AutocarroEscolar", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				tbl.Columns = New TableSchema.TableColumnCollection()
				tbl.SchemaName = "dbo"
				'columns
				Dim colvarPkAutocarroEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarPkAutocarroEscolar.ColumnName = "PK_AutocarroEscolar"
				colvarPkAutocarroEscolar.DataType = DbType.[Int32]
				colvarPkAutocarroEscolar.MaxLength = 0
				colvarPkAutocarroEscolar.AutoIncrement = true
				colvarPkAutocarroEscolar.IsNullable = false
				colvarPkAutocarroEscolar.IsPrimaryKey = true
				colvarPkAutocarroEscolar.IsForeignKey = false
				colvarPkAutocarroEscolar.IsReadOnly = false
				tbl.Columns.Add(colvarPkAutocarroEscolar)
				
				' AnsiString with MaxLength 50 describes a non-Unicode text column of at most 50
				' characters; every text column in both tables is nullable.
				Dim colvarCodigoAutocarro As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarCodigoAutocarro.ColumnName = "CodigoAutocarro"
				colvarCodigoAutocarro.DataType = DbType.AnsiString
				colvarCodigoAutocarro.MaxLength = 50
				colvarCodigoAutocarro.AutoIncrement = false
				colvarCodigoAutocarro.IsNullable = true
				colvarCodigoAutocarro.IsPrimaryKey = false
				colvarCodigoAutocarro.IsForeignKey = false
				colvarCodigoAutocarro.IsReadOnly = false
				tbl.Columns.Add(colvarCodigoAutocarro)
				
				Dim colvarDesignacaoAutocarro As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarDesignacaoAutocarro.ColumnName = "DesignacaoAutocarro"
				colvarDesignacaoAutocarro.DataType = DbType.AnsiString
				colvarDesignacaoAutocarro.MaxLength = 100
				colvarDesignacaoAutocarro.AutoIncrement = false
				colvarDesignacaoAutocarro.IsNullable = true
				colvarDesignacaoAutocarro.IsPrimaryKey = false
				colvarDesignacaoAutocarro.IsForeignKey = false
				colvarDesignacaoAutocarro.IsReadOnly = false
				tbl.Columns.Add(colvarDesignacaoAutocarro)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				tbl.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 255
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = false
				colvarCreatedBy.IsReadOnly = false
				tbl.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = true
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = false
				colvarModifiedOn.IsReadOnly = false
				tbl.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 255
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				tbl.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = false
				colvarDeletedOn.IsNullable = true
				colvarDeletedOn.IsPrimaryKey = false
				colvarDeletedOn.IsForeignKey = false
				colvarDeletedOn.IsReadOnly = false
				tbl.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 255
				colvarDeletedBy.AutoIncrement = false
				colvarDeletedBy.IsNullable = true
				colvarDeletedBy.IsPrimaryKey = false
				colvarDeletedBy.IsForeignKey = false
				colvarDeletedBy.IsReadOnly = false
				tbl.Columns.Add(colvarDeletedBy)
				
				' BaseSchema is assigned before the provider registration, so Schema can return it
				' at once. AddSchema then lets the provider resolve "D_AutocarroEscolar" by name
				' for later queries.
				BaseSchema = tbl
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_AutocarroEscolar",tbl)
			End If
		End Sub
#End Region
		
#Region "Query Accessor"
		''' <summary>
		''' Starts a SubSonic Query over this table; going through Schema guarantees the table
		''' definition exists first.
		''' </summary>
		Public Shared Function CreateQuery() As Query
				Return New Query(Schema)
		End Function
#End Region
		
#Region "Props"
		
		''' <summary>
		''' Each property reads and writes through the base class by column name, using the strings
		''' from Columns. Those strings must equal the ColumnName values set in GetTableSchema.
		''' </summary>
		<XmlAttribute("Pk_AutocarroEscolar")> _
		Public Property Pk_AutocarroEscolar() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_AutocarroEscolar)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Pk_AutocarroEscolar, value)
			End Set
		End Property
		<XmlAttribute("CodigoAutocarro")> _
		Public Property CodigoAutocarro() As String
			Get
				Return GetColumnValue(Of String)(Columns.CodigoAutocarro)
			End Get
			Set(value As String)
				SetColumnValue(Columns.CodigoAutocarro, value)
			End Set
		End Property
		<XmlAttribute("DesignacaoAutocarro")> _
		Public Property DesignacaoAutocarro() As String
			Get
				Return GetColumnValue(Of String)(Columns.DesignacaoAutocarro)
			End Get
			Set(value As String)
				SetColumnValue(Columns.DesignacaoAutocarro, value)
			End Set
		End Property
		''' <summary>
		''' A null CreatedOn reads back as 1 January 1900 rather than failing, so without
		''' CreatedOnHasValue a stored 1900 date cannot be told from a missing one. The setter
		''' always stores a non-null value, so reading a null column and assigning the result back
		''' turns it into a stored 1900-01-01.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
		Get
			Dim value As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
		    
			If Not value.HasValue Then
			    Return New DateTime(1900,1,1)
			Else
			    Return value.Value
			End If
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		''' <summary>
		''' XmlIgnore keeps this flag out of XML, so serialized output carries only the date, with
		''' nulls appearing as 1900-01-01. Setting False stores Nothing. Setting True on a null
		''' column stores 1900-01-01, and setting True when a date is already present leaves it
		''' unchanged. Example: a null column set to True then reads HasValue True and CreatedOn
		''' 1900-01-01.
		''' </summary>
		<XmlIgnore> _
		Public Property CreatedOnHasValue() As Boolean 
			Get
				If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
				Dim val As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value and Not val.HasValue Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
					End If
			End Set
		End Property
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		''' <summary>
		''' Same null-to-1900 mapping as CreatedOn, applied to ModifiedOn.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
		Get
			Dim value As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
		    
			If Not value.HasValue Then
			    Return New DateTime(1900,1,1)
			Else
			    Return value.Value
			End If
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		''' <summary>
		''' Same rules as CreatedOnHasValue, applied to ModifiedOn.
		''' </summary>
		<XmlIgnore> _
		Public Property ModifiedOnHasValue() As Boolean 
			Get
				If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
				Dim val As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value and Not val.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
					End If
			End Set
		End Property
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		''' <summary>
		''' Same null-to-1900 mapping as CreatedOn, so a record whose DeletedOn is null reads as
		''' 1900-01-01.
		''' </summary>
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As DateTime
		Get
			Dim value As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
		    
			If Not value.HasValue Then
			    Return New DateTime(1900,1,1)
			Else
			    Return value.Value
			End If
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		''' <summary>
		''' Same rules as CreatedOnHasValue. Within this class, setting False is the only way to
		''' store a null DeletedOn.
		''' </summary>
		<XmlIgnore> _
		Public Property DeletedOnHasValue() As Boolean 
			Get
				If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
				Dim val As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
				If Not value Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value and Not val.HasValue Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900,1,1))
					End If
			End Set
		End Property
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property
#End Region
#Region "Methods"
		
		''' <summary>
		''' Creates and saves a new row from the arguments. The key is not an argument because the
		''' database generates it. The date parameters are plain DateTime, so each date column
		''' receives a value and none can be stored as null through this method.
		''' </summary>
		Public Shared Sub Insert(varCodigoAutocarro As String, varDesignacaoAutocarro As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
		    Dim item As New AutocarroEscolar()
		    item.CodigoAutocarro = varCodigoAutocarro
		    item.DesignacaoAutocarro = varDesignacaoAutocarro
		    item.CreatedOn = varCreatedOn
		    item.CreatedBy = varCreatedBy
		    item.ModifiedOn = varModifiedOn
		    item.ModifiedBy = varModifiedBy
		    item.DeletedOn = varDeletedOn
		    item.DeletedBy = varDeletedBy
		    
		    ' The user name passed to Save comes from the current web request when one exists,
		    ' otherwise from the thread's principal, so the same helper serves web and non-web
		    ' callers.
		    If System.Web.HttpContext.Current IsNot Nothing Then
		        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
		        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		
		''' <summary>
		''' Writes an existing row without reading it first. A fresh record gets the key and every
		''' column from the arguments, so each value, including the audit fields, comes from the
		''' caller rather than from the stored row.
		''' </summary>
		Public Shared Sub Update(varPk_AutocarroEscolar As Integer, varCodigoAutocarro As String, varDesignacaoAutocarro As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
		    Dim item As New AutocarroEscolar()
		    item.Pk_AutocarroEscolar = varPk_AutocarroEscolar
		    item.CodigoAutocarro = varCodigoAutocarro
		    item.DesignacaoAutocarro = varDesignacaoAutocarro
		    item.CreatedOn = varCreatedOn
		    item.CreatedBy = varCreatedBy
		    item.ModifiedOn = varModifiedOn
		    item.ModifiedBy = varModifiedBy
		    item.DeletedOn = varDeletedOn
		    item.DeletedBy = varDeletedBy
		    ' Clearing IsNew after the constructor's MarkNew makes Save update the row keyed on
		    ' Pk_AutocarroEscolar instead of inserting a new one.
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
		''' Indexes by position, so it relies on the column order built in GetTableSchema; index 0
		''' is the primary key.
		''' </summary>
		Public Shared ReadOnly Property Pk_AutocarroEscolarColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property CodigoAutocarroColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property DesignacaoAutocarroColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		''' <summary>
		''' Index 7 is DeletedOn, the eighth column added in GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
#End Region		
		
#Region "Columns Struct"
		''' <summary>
		''' Holds the column names as shared strings that the property getters and setters use as
		''' keys.
		''' </summary>
		Public Structure Columns
			
			 ''' <summary>
			 ''' A Visual Basic structure must declare at least one instance member, which this
			 ''' field provides; the useful members are the shared strings.
			 ''' </summary>
			 Dim x As Integer
			''' <summary>
			''' The field is named Pk_ but the stored name is "PK_", matching the schema column;
			''' lookups use this value, not the field name.
			''' </summary>
			Public Shared Pk_AutocarroEscolar As String = "PK_AutocarroEscolar"
			Public Shared CodigoAutocarro As String = "CodigoAutocarro"
			Public Shared DesignacaoAutocarro As String = "DesignacaoAutocarro"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			Public Shared DeletedBy As String = "DeletedBy"
			
		End Structure
#End Region
		
End Class
#End Region
#Region "D_AvaliacaoMatricula"
    ''' <summary>
    ''' Collection of AvaliacaoMatricula records that can narrow its loaded contents in memory using
    ''' the where conditions it holds.
    ''' </summary>
    <Serializable>
Public Class AvaliacaoMatriculaCollection
    Inherits ActiveList(Of AvaliacaoMatricula, AvaliacaoMatriculaCollection)
#Region "Filter"
    ''' <summary>
    ''' Removes, in place, every item that fails any Equals condition in the where list, and returns
    ''' the same collection. The index runs from the last item down to 0 so that removing an item
    ''' never shifts one still to be visited. Example: with items A, B, C and one Equals condition
    ''' that only B meets, i visits C (removed), B (kept) and A (removed), leaving just B.
    ''' </summary>
    Public Function Filter() As AvaliacaoMatriculaCollection
        Dim i As Integer = Me.Count - 1
        Dim wheres = Me.wheres

        Do Until (i < 0)
            Dim item = Me(i)

            For Each where As Where In wheres
                Dim u = False
                ' The where column name is looked up as a property name of the record, so it must
                ' match that property's spelling, ignoring case.
                Dim p = item.[GetType]().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                ' Properties that cannot be read are skipped, and conditions with any Comparison
                ' other than Equals never mark an item, so neither removes anything.
                If p.CanRead Then
                    Dim val = p.GetValue(item, Nothing)

                    Select Case where.Comparison
                        Case Comparison.Equals

                            ' Object.Equals compares boxed values by type as well as value, so an
                            ' Integer property never equals a Long parameter of the same number.
                            ' Two Nothing values count as equal.
                            If Not Object.Equals(val, where.ParameterValue) Then
                                u = True
                            End If
                    End Select
                End If

                ' One failed condition is enough, so Exit For skips the remaining conditions for
                ' this item; the conditions are effectively combined with AND.
                If u Then
                    Me.Remove(item)
                    Exit For
                End If
            Next

            i -= 1
        Loop

        Return Me
    End Function
#End Region

End Class

	''' <summary>
	''' Represents one row of D_AvaliacaoMatricula. It is built the same way as AutocarroEscolar but
	''' has six columns and no Deleted fields.
	''' </summary>
	<Serializable>
Public Class AvaliacaoMatricula
    Inherits ActiveRecord(Of AvaliacaoMatricula)
#Region ".ctors and Default Settings"
		
		Public Sub New()
			Me.SetSQLProps()
			Me.InitSetDefaults()
			Me.MarkNew()
		End Sub
		
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			Me.SetSQLProps()
			If useDatabaseDefaults Then
				Me.ForceDefaults
			End If
			Me.MarkNew()
		End Sub
		
		Private Sub InitSetDefaults()
			Me.SetDefaults
		End Sub
		
        Public Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            Me.InitSetDefaults()
            Me.LoadByKey(keyID)
        End Sub
		
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            Me.SetSQLProps()
            Me.InitSetDefaults()
            Me.LoadByParam(columnName,columnValue)
        End Sub
		
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
#End Region
		
#Region "Schema Accessor"
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps
				End If
				Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' Same lazy build as for D_AutocarroEscolar. Here the column order PK, Avaliacao,
		''' CreatedOn, CreatedBy, ModifiedOn, ModifiedBy fixes indexes 0 to 5 for the typed column
		''' accessors.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim tbl As TableSchema.Table = New TableSchema.Table("D_AvaliacaoMatricula", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				tbl.Columns = New TableSchema.TableColumnCollection()
				tbl.SchemaName = "dbo"
				'columns
				Dim colvarPkAvaliacaoMatricula As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarPkAvaliacaoMatricula.ColumnName = "PK_AvaliacaoMatricula"
				colvarPkAvaliacaoMatricula.DataType = DbType.[Int32]
				colvarPkAvaliacaoMatricula.MaxLength = 0
				colvarPkAvaliacaoMatricula.AutoIncrement = true
				colvarPkAvaliacaoMatricula.IsNullable = false
				colvarPkAvaliacaoMatricula.IsPrimaryKey = true
				colvarPkAvaliacaoMatricula.IsForeignKey = false
				colvarPkAvaliacaoMatricula.IsReadOnly = false
				tbl.Columns.Add(colvarPkAvaliacaoMatricula)
				
				' Avaliacao allows up to 4000 characters, the widest text column in either table.
				Dim colvarAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarAvaliacao.ColumnName = "Avaliacao"
				colvarAvaliacao.DataType = DbType.AnsiString
				colvarAvaliacao.MaxLength = 4000
				colvarAvaliacao.AutoIncrement = false
				colvarAvaliacao.IsNullable = true
				colvarAvaliacao.IsPrimaryKey = false
				colvarAvaliacao.IsForeignKey = false
				colvarAvaliacao.IsReadOnly = false
				tbl.Columns.Add(colvarAvaliacao)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				tbl.Columns.Add(colvarCreatedOn)
				
				' CreatedBy and ModifiedBy are limited to 50 characters here, against 255 in
				' D_AutocarroEscolar, so values that fit one table may be too long for the other.
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = false
				colvarCreatedBy.IsReadOnly = false
				tbl.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = true
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = false
				colvarModifiedOn.IsReadOnly = false
				tbl.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				tbl.Columns.Add(colvarModifiedBy)
				
				' Registers under "D_AvaliacaoMatricula" with the same provider as the other
				' table.
				BaseSchema = tbl
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_AvaliacaoMatricula",tbl)
			End If
		End Sub
#End Region
		
#Region "Query Accessor"
		Public Shared Function CreateQuery() As Query
				Return New Query(Schema)
		End Function
#End Region
		
#Region "Props"
		
		<XmlAttribute("Pk_AvaliacaoMatricula")> _
		Public Property Pk_AvaliacaoMatricula() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_AvaliacaoMatricula)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Pk_AvaliacaoMatricula, value)
			End Set
		End Property
		<XmlAttribute("Avaliacao")> _
		Public Property Avaliacao() As String
			Get
				Return GetColumnValue(Of String)(Columns.Avaliacao)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Avaliacao, value)
			End Set
		End Property
		''' <summary>
		''' A null CreatedOn reads as 1900-01-01, as in AutocarroEscolar.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
		Get
			Dim value As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
		    
			If Not value.HasValue Then
			    Return New DateTime(1900,1,1)
			Else
			    Return value.Value
			End If
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		''' <summary>
		''' False stores Nothing; True only fills a null column with 1900-01-01 and otherwise keeps
		''' the stored date.
		''' </summary>
		<XmlIgnore> _
		Public Property CreatedOnHasValue() As Boolean 
			Get
				If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
				Dim val As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value and Not val.HasValue Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
					End If
			End Set
		End Property
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
		Get
			Dim value As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
		    
			If Not value.HasValue Then
			    Return New DateTime(1900,1,1)
			Else
			    Return value.Value
			End If
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		<XmlIgnore> _
		Public Property ModifiedOnHasValue() As Boolean 
			Get
				If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
				Dim val As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value and Not val.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
					End If
			End Set
		End Property
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
#End Region
#Region "Methods"
		
		''' <summary>
		''' Like AutocarroEscolar.Insert, there is no key argument, and both dates are always stored
		''' as non-null values.
		''' </summary>
		Public Shared Sub Insert(varAvaliacao As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
		    Dim item As New AvaliacaoMatricula()
		    item.Avaliacao = varAvaliacao
		    item.CreatedOn = varCreatedOn
		    item.CreatedBy = varCreatedBy
		    item.ModifiedOn = varModifiedOn
		    item.ModifiedBy = varModifiedBy
		    
		    If System.Web.HttpContext.Current IsNot Nothing Then
		        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
		        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		
		''' <summary>
		''' The record is not loaded first: all five columns are taken from the arguments, and IsNew
		''' = False makes Save update the row whose key is varPk_AvaliacaoMatricula.
		''' </summary>
		Public Shared Sub Update(varPk_AvaliacaoMatricula As Integer, varAvaliacao As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
		    Dim item As New AvaliacaoMatricula()
		    item.Pk_AvaliacaoMatricula = varPk_AvaliacaoMatricula
		    item.Avaliacao = varAvaliacao
		    item.CreatedOn = varCreatedOn
		    item.CreatedBy = varCreatedBy
		    item.ModifiedOn = varModifiedOn
		    item.ModifiedBy = varModifiedBy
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
		''' Position-based like the other table; here index 0 is PK_AvaliacaoMatricula and index 5
		''' is ModifiedBy.
		''' </summary>
		Public Shared ReadOnly Property Pk_AvaliacaoMatriculaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property AvaliacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
#End Region		
		
#Region "Columns Struct"
		Public Structure Columns
			
			 ''' <summary>
			 ''' Present only because a structure needs an instance member.
			 ''' </summary>
			 Dim x As Integer
			Public Shared Pk_AvaliacaoMatricula As String = "PK_AvaliacaoMatricula"
			Public Shared Avaliacao As String = "Avaliacao"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			
		End Structure
#End Region
		
End Class
#End Region
End Namespace

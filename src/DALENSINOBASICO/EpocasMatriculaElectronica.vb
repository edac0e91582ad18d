' Maps the D_EpocasMatriculaElectronica table to an active-record object through SubSonic. The
' table schema is built once, lazily, by GetTableSchema and registered with the
' "SubSonicProviderEnsinoBasico" provider. Every constructor and the Schema getter route through
' SetSQLProps, so the schema exists before any column value is read, written or loaded. Typed
' properties read and write column values keyed by the name strings in the Columns structure.
' Nullable columns are exposed as plain values that use a placeholder when null, with a companion
' HasValue property to test or clear the null. The shared Insert and Update methods fill a fresh
' instance and save it under the current user's name.
Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO

	''' <summary>
	''' This is an ActiveRecord class which wraps the D_EpocasMatriculaElectronica table.
	''' </summary>
    <Serializable> _
	Partial Public Class EpocasMatriculaElectronica
		Inherits ActiveRecord(Of EpocasMatriculaElectronica)

		''' <summary>
		''' Builds the schema, applies the ActiveRecord defaults, then marks the instance new so a
		''' later Save issues an insert.
		''' </summary>
		Public Sub New()
			Me.SetSQLProps()
			Me.InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, this skips InitSetDefaults; the database defaults
		''' are forced only when the flag is True. In both cases the instance is marked new.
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
		''' Defaults are applied first and then overwritten by whatever row LoadByKey finds for the
		''' primary key value.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads the record by matching an arbitrary column, given by its database name, against
		''' the given value, after the same schema and default setup as the key constructor.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Shared, so the schema is bound to the type rather than to an instance. Every constructor
		''' calls it before touching any column.
		''' </summary>
		Protected Shared Sub SetSQLProps() 
			GetTableSchema()
		End Sub
		
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
						' Lazy initialisation lets static callers such as CreateQuery and the
						' typed column properties use the schema before any instance has been
						' created.
						If BaseSchema Is Nothing Then
							SetSQLProps()
						End If
			Return BaseSchema
			End Get
		End Property
		
		Private Shared Sub GetTableSchema() 
			' Guards against rebuilding; once the base class reports the schema initialised, later
			' calls do nothing, so the column list is created only once per type.
			If Not IsSchemaInitialized Then
			
				'Schema declaration
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("D_EpocasMatriculaElectronica", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns
				
				Dim colvarPkEpocaMe As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' The primary key is an auto-increment identity, so the database assigns it on
				' insert; Insert never sets it, while Update must supply it.
				colvarPkEpocaMe.ColumnName = "PK_EpocaME"
				colvarPkEpocaMe.DataType = DbType.Int32
				colvarPkEpocaMe.MaxLength = 0
				colvarPkEpocaMe.AutoIncrement = True
				colvarPkEpocaMe.IsNullable = False
				colvarPkEpocaMe.IsPrimaryKey = True
				colvarPkEpocaMe.IsForeignKey = False
				colvarPkEpocaMe.IsReadOnly = False
				
					schemaTable.Columns.Add(colvarPkEpocaMe)
				
				Dim colvarAnoCurricular As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarAnoCurricular.ColumnName = "AnoCurricular"
				' AnsiString maps to a non-Unicode character column, limited here to 50
				' characters; the same applies to CreatedBy and ModifiedBy.
				colvarAnoCurricular.DataType = DbType.AnsiString
				colvarAnoCurricular.MaxLength = 50
				colvarAnoCurricular.AutoIncrement = False
				colvarAnoCurricular.IsNullable = True
				colvarAnoCurricular.IsPrimaryKey = False
				colvarAnoCurricular.IsForeignKey = False
				colvarAnoCurricular.IsReadOnly = False
				
					schemaTable.Columns.Add(colvarAnoCurricular)
				
				Dim colvarDataInicio As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDataInicio.ColumnName = "DataInicio"
				colvarDataInicio.DataType = DbType.DateTime
				colvarDataInicio.MaxLength = 0
				colvarDataInicio.AutoIncrement = False
				' Every column other than the key is nullable. This is why the value-typed
				' properties below pair each getter with a HasValue companion.
				colvarDataInicio.IsNullable = True
				colvarDataInicio.IsPrimaryKey = False
				colvarDataInicio.IsForeignKey = False
				colvarDataInicio.IsReadOnly = False
				
					schemaTable.Columns.Add(colvarDataInicio)
				
				Dim colvarDataFim As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDataFim.ColumnName = "DataFim"
				colvarDataFim.DataType = DbType.DateTime
				colvarDataFim.MaxLength = 0
				colvarDataFim.AutoIncrement = False
				colvarDataFim.IsNullable = True
				colvarDataFim.IsPrimaryKey = False
				colvarDataFim.IsForeignKey = False
				colvarDataFim.IsReadOnly = False
				
					schemaTable.Columns.Add(colvarDataFim)
				
				Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarAnoLectivo.ColumnName = "AnoLectivo"
				colvarAnoLectivo.DataType = DbType.Int32
				colvarAnoLectivo.MaxLength = 0
				colvarAnoLectivo.AutoIncrement = False
				colvarAnoLectivo.IsNullable = True
				colvarAnoLectivo.IsPrimaryKey = False
				colvarAnoLectivo.IsForeignKey = False
				colvarAnoLectivo.IsReadOnly = False
				
					schemaTable.Columns.Add(colvarAnoLectivo)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				
					schemaTable.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				
					schemaTable.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				
					schemaTable.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				
					schemaTable.Columns.Add(colvarModifiedBy)
				
				Dim colvarDataFimAvaliacoes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDataFimAvaliacoes.ColumnName = "DataFimAvaliacoes"
				colvarDataFimAvaliacoes.DataType = DbType.DateTime
				colvarDataFimAvaliacoes.MaxLength = 0
				colvarDataFimAvaliacoes.AutoIncrement = False
				colvarDataFimAvaliacoes.IsNullable = True
				colvarDataFimAvaliacoes.IsPrimaryKey = False
				colvarDataFimAvaliacoes.IsForeignKey = False
				colvarDataFimAvaliacoes.IsReadOnly = False
				
					schemaTable.Columns.Add(colvarDataFimAvaliacoes)
				
				' The order of the Add calls above fixes each column's index (key at 0 up to
				' DataFimAvaliacoes at 9). The typed column properties depend on these indices, so
				' reordering the Adds would silently remap them. Registering the schema with the
				' provider lets later queries look up the table by name.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_EpocasMatriculaElectronica",schemaTable)
			End If
		End Sub
		
		''' <summary>
		''' Reading Schema builds the table definition if needed, so a query can be created before
		''' any instance exists.
		''' </summary>
		Public Shared Function CreateQuery() As Query
		    Return New Query(Schema)
		End Function
		
#Region "Table Properties"
		
		''' <summary>
		''' Gets or sets the Pk_EpocaME property 
		''' </summary>
		<XmlAttribute("Pk_EpocaME")> _
		Public Property Pk_EpocaME As Integer
            Get
                Return CInt(GetColumnValue(Of Integer)(Columns.Pk_EpocaME))
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_EpocaME, value) 
            End Set
        End Property
		
		
		''' <summary>
		''' Gets or sets the AnoCurricular property 
		''' </summary>
        <XmlAttribute("AnoCurricular")> 
        Public Property AnoCurricular() As String
            Get
                Return CStr(GetColumnValue(Of String)(Columns.AnoCurricular))
            End Get
			Set(value As String)
                SetColumnValue(Columns.AnoCurricular, value)  
			End Set
		End Property		

		''' <summary>
		''' Gets or sets the DataInicio property. 
		''' </summary>
        <XmlAttribute("DataInicio")> 
        Public Property DataInicio() As DateTime
            Get
                ' A null column is reported as the fixed placeholder date, so a stored value equal
                ' to that placeholder cannot be told apart from null here; use DataInicioHasValue
                ' to distinguish them. The other date properties behave the same way.
                Dim dateNullable As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataInicio)
                If Not dateNullable.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return dateNullable.Value
                End If
            End Get
            Set(value As DateTime)
                ' The setter always stores a non-null date; the only way to return the column to
                ' null is to set DataInicioHasValue to False.
                SetColumnValue(Columns.DataInicio, value)
            End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DataInicioHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.DataInicio) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                ' False clears the column to null. True writes the placeholder date only when the
                ' column is currently null, so an existing date is left untouched. For example,
                ' setting True on a null column makes the getter return the placeholder and
                ' HasValue return True.
                Dim col As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataInicio)
                If Not value Then
                    SetColumnValue(Columns.DataInicio, Nothing)
                ElseIf value And Not col.HasValue Then
                    SetColumnValue(Columns.DataInicio, New DateTime(1900, 1, 1))
                End If
            End Set
		End Property
		
		''' <summary>
		''' Gets or sets the DataFim property. 
		''' </summary>
        <XmlAttribute("DataFim")> 
        Public Property DataFim() As DateTime
            Get
                Dim dateNullable As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataFim)
                If Not dateNullable.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return dateNullable.Value
                End If
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.DataFim, value)
            End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DataFimHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.DataFim) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim col As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataFim)
                If Not value Then
                    SetColumnValue(Columns.DataFim, Nothing)
                ElseIf value And Not col.HasValue Then
                    SetColumnValue(Columns.DataFim, New DateTime(1900, 1, 1))
                End If
            End Set
		End Property
		
		''' <summary>
		''' Gets or sets the AnoLectivo property. 
		''' </summary>
        <XmlAttribute("AnoLectivo")> 
        Public Property AnoLectivo() As Integer
            Get
                ' Returning Nothing from an Integer property yields 0, so a null AnoLectivo reads
                ' as 0 and cannot be told apart from a stored 0 without AnoLectivoHasValue.
                Dim intNullable As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
                If Not intNullable.HasValue Then
                    Return Nothing
                Else
                    Return intNullable.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.AnoLectivo, value)
            End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AnoLectivoHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.AnoLectivo) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim col As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
                If Not value Then
                    SetColumnValue(Columns.AnoLectivo, Nothing)
                ElseIf value And Not col.HasValue Then
                    ' Uses 0 as the placeholder, which matches the value the getter returns for
                    ' null.
                    SetColumnValue(Columns.AnoLectivo, 0)
                End If
            End Set
		End Property
		
		''' <summary>
		''' Gets or sets the CreatedOn property. 
		''' </summary>
        <XmlAttribute("CreatedOn")> 
        Public Property CreatedOn() As DateTime
            Get
                Dim dateNullable As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not dateNullable.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return dateNullable.Value
                End If
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim col As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not col.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
		End Property
		
		''' <summary>
		''' Gets or sets the CreatedBy property 
		''' </summary>
        <XmlAttribute("CreatedBy")> 
        Public Property CreatedBy() As String
            Get
                Return CStr(GetColumnValue(Of String)(Columns.CreatedBy))
            End Get
			Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)  
			End Set
		End Property		

		''' <summary>
		''' Gets or sets the ModifiedOn property. 
		''' </summary>
        <XmlAttribute("ModifiedOn")> 
        Public Property ModifiedOn() As DateTime
            Get
                Dim dateNullable As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not dateNullable.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return dateNullable.Value
                End If
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim col As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not col.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
		End Property
		
		''' <summary>
		''' Gets or sets the ModifiedBy property 
		''' </summary>
        <XmlAttribute("ModifiedBy")> 
        Public Property ModifiedBy() As String
            Get
                Return CStr(GetColumnValue(Of String)(Columns.ModifiedBy))
            End Get
			Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)  
			End Set
		End Property		

		''' <summary>
		''' Gets or sets the DataFimAvaliacoes property. 
		''' </summary>
        <XmlAttribute("DataFimAvaliacoes")> 
        Public Property DataFimAvaliacoes() As DateTime
            Get
                Dim dateNullable As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataFimAvaliacoes)
                If Not dateNullable.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return dateNullable.Value
                End If
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.DataFimAvaliacoes, value)
            End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DataFimAvaliacoesHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.DataFimAvaliacoes) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim col As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataFimAvaliacoes)
                If Not value Then
                    SetColumnValue(Columns.DataFimAvaliacoes, Nothing)
                ElseIf value And Not col.HasValue Then
                    SetColumnValue(Columns.DataFimAvaliacoes, New DateTime(1900, 1, 1))
                End If
            End Set
		End Property
		
#End Region
	
    ''' <summary>
    ''' The new item is already marked new by its constructor, and the key is left for the database
    ''' to assign. Every one of the nine values is written as non-null, so this method cannot store
    ''' null in any nullable column.
    ''' </summary>
    Public Shared Sub Insert(varAnoCurricular As String,varDataInicio As DateTime,varDataFim As DateTime,varAnoLectivo As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDataFimAvaliacoes As DateTime)
        Dim item As New EpocasMatriculaElectronica()

        item.AnoCurricular = varAnoCurricular
        item.DataInicio = varDataInicio
        item.DataFim = varDataFim
        item.AnoLectivo = varAnoLectivo
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DataFimAvaliacoes = varDataFimAvaliacoes


        ' Inside a web request the saving user is taken from the HTTP context. Otherwise it is
        ' taken from the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub
    ''' <summary>
    ''' The item is not loaded from the database. Every column is assigned from the arguments, so
    ''' each passed value, including CreatedOn and CreatedBy, is written to the row whose key is
    ''' varPk_EpocaME.
    ''' </summary>
    Public Shared Sub Update(varPk_EpocaME As Integer,varAnoCurricular As String,varDataInicio As DateTime,varDataFim As DateTime,varAnoLectivo As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDataFimAvaliacoes As DateTime)
        Dim item As New EpocasMatriculaElectronica()

        item.Pk_EpocaME = varPk_EpocaME
        item.AnoCurricular = varAnoCurricular
        item.DataInicio = varDataInicio
        item.DataFim = varDataFim
        item.AnoLectivo = varAnoLectivo
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DataFimAvaliacoes = varDataFimAvaliacoes
        ' Must come after the assignments and before Save. Left as True, Save would insert a new
        ' row instead of updating the keyed one.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#Region "Typed Columns"
    ''' <summary>
    ''' Columns are fetched by position, so each index must match the Add order in GetTableSchema.
    ''' Going through Schema also builds the schema on first access.
    ''' </summary>
    Public Shared ReadOnly Property Pk_EpocaMEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property AnoCurricularColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DataInicioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property DataFimColumn() As TableSchema.TableColumn
        Get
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
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property DataFimAvaliacoesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
#End Region

#Region "Columns Struct"
	''' <summary>
	''' A holder for the database column name strings that the properties pass to GetColumnValue and
	''' SetColumnValue.
	''' </summary>
	Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member; all the other
        ''' members here are Shared.
        ''' </summary>
        Dim x As Integer
		''' <summary>
		''' The string follows the schema spelling "PK_EpocaME", not the property spelling
		''' Pk_EpocaME. Lookups use this string, so it must match the column name given in
		''' GetTableSchema.
		''' </summary>
		Public Shared Pk_EpocaME As String = "PK_EpocaME"
		Public Shared AnoCurricular As String = "AnoCurricular"
		Public Shared DataInicio As String = "DataInicio"
		Public Shared DataFim As String = "DataFim"
		Public Shared AnoLectivo As String = "AnoLectivo"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
		Public Shared DataFimAvaliacoes As String = "DataFimAvaliacoes"
	End Structure
#End Region

End Class
End Namespace

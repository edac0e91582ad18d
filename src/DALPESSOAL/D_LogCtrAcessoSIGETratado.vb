' Maps one database table to an ActiveRecord class and a matching list class. Each row holds a
' nullable person key, a day, three text fields and six nullable audit columns for creation,
' change and deletion. The shared table description is built once by GetTableSchema and registered
' with the SubSonicProviderInovarPessoal provider. Every constructor, Schema and CreateQuery make
' sure that description exists before any column is touched. The typed properties read and write
' column values by the names in the Columns structure, and the shared Insert and Update save a
' whole row under the current user's identity name. The list class can also prune its loaded items
' in memory against its Where conditions.
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Web
Imports System.Xml.Serialization


Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the D_LogCtrAcessoSIGETratado class.
	''' </summary>
    <Serializable()> _
	Public Class D_LogCtrAcessoSIGETratadoCollection
        Inherits ActiveList(Of D_LogCtrAcessoSIGETratado, D_LogCtrAcessoSIGETratadoCollection)
		''' <summary>
		''' Empty constructor; the items and the wheres list that Filter reads come from the
		''' inherited ActiveList members.
		''' </summary>
		Public Sub New()
		End Sub

        ''' <summary>
        ''' Prunes the items already loaded in memory against every entry in wheres and returns this
        ''' same collection, not a copy, so any other reference to it sees the removals. An item
        ''' stays only if it passes every condition, so the conditions combine as a logical AND.
        ''' </summary>
        Public Function Filter() As D_LogCtrAcessoSIGETratadoCollection
            ' Walks from the last index down to 0 so that removing the item at i does not shift
            ' the indexes still to be visited; a forward loop would skip the element that follows
            ' each removal. An empty collection never enters the loop.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As D_LogCtrAcessoSIGETratado = Me(i)
                For Each _where As [Where] In Me.wheres
                    ' Reset for each condition; a condition the item passes leaves this False, and
                    ' the next condition is then checked.
                    Dim removeItem As Boolean = False
                    ' The lookup is by reflection on the item's own type, so ColumnName must be
                    ' spelled as a property name of this class, apart from case, which the lookup
                    ' ignores.
                    Dim property_Renamed As Reflection.PropertyInfo = item.GetType().GetProperty(_where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    ' Only readable properties are compared; a property that cannot be read leaves
                    ' the item in place for this condition.
                    If property_Renamed.CanRead Then
                        Dim val As Object = property_Renamed.GetValue(item, Nothing)
                        ' Only Comparison.Equals is acted on; any other comparison falls through
                        ' the Select, so such a condition never removes an item.
                        Select Case _where.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares boxed values by type as well as by value,
                                ' so an Integer property of 5 against a ParameterValue held as
                                ' Long 5 counts as unequal and the item is removed. Nothing equals
                                ' Nothing, but getters such as Fk_Pessoal return 0 for a null
                                ' column, so a condition with ParameterValue Nothing on such a
                                ' property removes those rows, because 0 is compared with Nothing.
                                If Not Object.Equals(val, _where.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        ' Leaves the conditions loop as soon as the item is gone, so no further
                        ' condition reads a removed item and the outer loop moves on to index i -
                        ' 1.
                        Exit For
                    End If
                Next
            Next
            ' The same instance is returned so calls can be chained, for example on a freshly
            ' loaded list.
            Return Me
        End Function

	End Class
	''' <summary>
	''' This is an ActiveRecord class which wraps the D_LogCtrAcessoSIGETratado table.
	''' </summary>
	<Serializable()> _
	Partial Public Class D_LogCtrAcessoSIGETratado
        Inherits ActiveRecord(Of D_LogCtrAcessoSIGETratado)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Blank record: the schema is ensured first so the column set exists before defaults are
		''' applied, and MarkNew then flags the record so that a later Save inserts it.
		''' </summary>
		Public Sub New()
			Me.SetSQLProps()
			Me.InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' With True, ForceDefaults is used instead of SetDefaults; with False, neither runs, so
		''' the columns start without defaults. The record is marked new in both cases.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			Me.SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		''' <summary>
		''' Used only by the constructors that apply defaults; the Boolean constructor bypasses it.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
        End Sub
		
		''' <summary>
		''' Loads an existing row by primary key once schema and defaults are in place; New(5), for
		''' example, looks up the row whose PK_LogCtrAcessoSIGETratado is 5.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by a single column match; columnName should be one of the Columns strings, as in
		''' New(Columns.Fk_Pessoal, 12).
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Called first by every constructor and by Schema; GetTableSchema does its work only while
		''' IsSchemaInitialized is False, so repeated calls do not rebuild anything.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
        ''' <summary>
        ''' Builds the schema on first use from shared code, such as CreateQuery or the Column
        ''' properties, even when no instance has been constructed yet.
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
          ''' Builds the table description in schema dbo for the SubSonicProviderInovarPessoal
          ''' provider. The order in which columns are added is their index in Schema.Columns, and
          ''' the Column properties below read positions 0 through 11, so inserting or reordering a
          ''' column here shifts every one of them.
          ''' </summary>
          Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("D_LogCtrAcessoSIGETratado", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
                'columns
                
                Dim colvarPkLogCtrAcessoSIGETratado as TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' Identity key: AutoIncrement with IsNullable False, so Insert never assigns it
				' and the database supplies the value.
				colvarPkLogCtrAcessoSIGETratado.ColumnName = "PK_LogCtrAcessoSIGETratado"
                colvarPkLogCtrAcessoSIGETratado.DataType = DbType.Int32
                colvarPkLogCtrAcessoSIGETratado.MaxLength = 0
                colvarPkLogCtrAcessoSIGETratado.AutoIncrement = True
                colvarPkLogCtrAcessoSIGETratado.IsNullable = False
                colvarPkLogCtrAcessoSIGETratado.IsPrimaryKey = True
                colvarPkLogCtrAcessoSIGETratado.IsForeignKey = False
                colvarPkLogCtrAcessoSIGETratado.IsReadOnly = False
                
                 schemaTable.Columns.Add(colvarPkLogCtrAcessoSIGETratado)
                
                ' The Integer and DateTime columns use MaxLength 0; only the AnsiString columns
                ' carry a length.
                Dim colvarFkPessoal As New TableSchema.TableColumn(schemaTable)
                colvarFkPessoal.ColumnName = "FK_Pessoal"
                colvarFkPessoal.DataType = DbType.Int32
                colvarFkPessoal.MaxLength = 0
                colvarFkPessoal.AutoIncrement = false
                colvarFkPessoal.IsNullable = true
                colvarFkPessoal.IsPrimaryKey = false
                colvarFkPessoal.IsForeignKey = false
                colvarFkPessoal.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarFkPessoal)
                
                Dim colvarDia As New TableSchema.TableColumn(schemaTable)
                colvarDia.ColumnName = "Dia"
                colvarDia.DataType = DbType.DateTime
                colvarDia.MaxLength = 0
                colvarDia.AutoIncrement = false
                colvarDia.IsNullable = true
                colvarDia.IsPrimaryKey = false
                colvarDia.IsForeignKey = false
                colvarDia.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarDia)
                
                Dim colvarHorario As New TableSchema.TableColumn(schemaTable)
                colvarHorario.ColumnName = "Horario"
                ' Horario is stored as AnsiString of up to 50 characters, so its value is text and
                ' not a date type.
                colvarHorario.DataType = DbType.AnsiString
                colvarHorario.MaxLength = 50
                colvarHorario.AutoIncrement = false
                colvarHorario.IsNullable = true
                colvarHorario.IsPrimaryKey = false
                colvarHorario.IsForeignKey = false
                colvarHorario.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarHorario)
                
                Dim colvarEntrada As New TableSchema.TableColumn(schemaTable)
                colvarEntrada.ColumnName = "Entrada"
                ' Entrada and Saida are each text of up to 100 characters, not date types.
                colvarEntrada.DataType = DbType.AnsiString
                colvarEntrada.MaxLength = 100
                colvarEntrada.AutoIncrement = false
                colvarEntrada.IsNullable = true
                colvarEntrada.IsPrimaryKey = false
                colvarEntrada.IsForeignKey = false
                colvarEntrada.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarEntrada)
                
                Dim colvarSaida As New TableSchema.TableColumn(schemaTable)
                colvarSaida.ColumnName = "Saida"
                colvarSaida.DataType = DbType.AnsiString
                colvarSaida.MaxLength = 100
                colvarSaida.AutoIncrement = false
                colvarSaida.IsNullable = true
                colvarSaida.IsPrimaryKey = false
                colvarSaida.IsForeignKey = false
                colvarSaida.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarSaida)
                
                ' The six audit columns follow in pairs: each DateTime column is followed by an
                ' AnsiString column of length 250, and all six are nullable.
                Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = false
                colvarCreatedOn.IsNullable = true
                colvarCreatedOn.IsPrimaryKey = false
                colvarCreatedOn.IsForeignKey = false
                colvarCreatedOn.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarCreatedOn)
                
                Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = false
                colvarCreatedBy.IsNullable = true
                colvarCreatedBy.IsPrimaryKey = false
                colvarCreatedBy.IsForeignKey = false
                colvarCreatedBy.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarCreatedBy)
                
                Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = false
                colvarModifiedOn.IsNullable = true
                colvarModifiedOn.IsPrimaryKey = false
                colvarModifiedOn.IsForeignKey = false
                colvarModifiedOn.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarModifiedOn)
                
                Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = false
                colvarModifiedBy.IsNullable = true
                colvarModifiedBy.IsPrimaryKey = false
                colvarModifiedBy.IsForeignKey = false
                colvarModifiedBy.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarModifiedBy)
                
                Dim colvarDeletedOn As New TableSchema.TableColumn(schemaTable)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = false
                colvarDeletedOn.IsNullable = true
                colvarDeletedOn.IsPrimaryKey = false
                colvarDeletedOn.IsForeignKey = false
                colvarDeletedOn.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarDeletedOn)
                
                Dim colvarDeletedBy As New TableSchema.TableColumn(schemaTable)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = false
                colvarDeletedBy.IsNullable = true
                colvarDeletedBy.IsPrimaryKey = false
                colvarDeletedBy.IsForeignKey = false
                colvarDeletedBy.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarDeletedBy)
                
                ' Once BaseSchema is assigned, Schema returns this table without rebuilding it;
                ' the provider registration that follows lets queries on this table name find the
                ' same description.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("D_LogCtrAcessoSIGETratado",schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Going through Schema builds the table description first if no instance or other call has
        ''' done so yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

		#End Region
		
		#Region "Props"
        <XmlAttribute("Pk_LogCtrAcessoSIGETratado")> _
		Public Property Pk_LogCtrAcessoSIGETratado() As Integer
            Get
				' Read as a plain Integer because the key column is not nullable.
				Return GetColumnValue(Of Integer)(Columns.Pk_LogCtrAcessoSIGETratado)
            End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_LogCtrAcessoSIGETratado, value)
			End Set
        End Property
        <XmlAttribute("Fk_Pessoal")> _
		Public Property Fk_Pessoal() As Integer
            Get
                ' A null FK_Pessoal is returned as 0, so a stored zero and a missing value look
                ' the same here; Fk_PessoalHasValue tells them apart.
                Dim columnValue as System.Nullable(Of Integer) 
                columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal)
                If Not columnValue.HasValue Then 
                    Return 0
                Else
                    Return columnValue.Value
                End If
                
            End Get
            Set(ByVal value As Integer)
                ' This setter always stores an Integer and so cannot write null; clearing the
                ' column goes through Fk_PessoalHasValue = False.
                SetColumnValue(Columns.Fk_Pessoal, value)
            End Set
        End Property
		''' <summary>
		''' XmlIgnore keeps the HasValue flags out of XML serialization, which then carries only the
		''' value attributes.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_PessoalHasValue() As Boolean
			Get
                Dim columnValue as System.Nullable(Of Integer) 
                columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal)
                If columnValue.HasValue Then
                    Return True
                Else
                    Return False
                End If
			End Get
			Set(ByVal value As Boolean)
                Dim columnValue as System.Nullable(Of Integer)
                columnValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal)
                ' False writes null. True only fills in 0 when the column is currently null and
                ' otherwise keeps the value: with FK_Pessoal 7, setting True leaves 7; with null,
                ' it becomes 0.
                If Not value Then 
                    SetColumnValue(Columns.Fk_Pessoal, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.Fk_Pessoal, 0)
                End If
			End Set
		End Property
        <XmlAttribute("Dia")> _
		Public Property Dia() As DateTime
            Get
                Dim columnValue as System.Nullable(Of DateTime) 
                columnValue = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.Dia)
                If Not columnValue.HasValue Then 
                    ' A null Dia is returned as 1 January 1900, so a row whose stored day really
                    ' is that date reads the same as one with no day; DiaHasValue separates the
                    ' two.
                    Return New DateTime(1900,01,01)
                Else
                    Return columnValue.Value
                End If
                
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.Dia, value)
            End Set
        End Property
		<XmlIgnore()> _
		Public Property DiaHasValue() As Boolean
			Get
                Dim columnValue as System.Nullable(Of DateTime) 
                columnValue = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.Dia)
                If columnValue.HasValue Then
                    Return True
                Else
                    Return False
                End If
			End Get
			Set(ByVal value As Boolean)
                Dim columnValue as System.Nullable(Of DateTime)
                columnValue = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.Dia)
                If Not value Then 
                    SetColumnValue(Columns.Dia, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    ' Setting True on a null Dia stores the same 1900-01-01 the getter returns for
                    ' null, so Dia reads the same afterwards but the column is no longer null.
                    SetColumnValue(Columns.Dia, New DateTime(1900,01,01))
                End If
			End Set
		End Property
        <XmlAttribute("Horario")> _
		Public Property Horario() As String
			Get
				' String columns pass straight through to the column value; no null-to-default
				' mapping is applied, unlike the Integer and DateTime properties.
				Return GetColumnValue(Of String)(Columns.Horario)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Horario, value)
			End Set
		End Property
        <XmlAttribute("Entrada")> _
		Public Property Entrada() As String
			Get
				Return GetColumnValue(Of String)(Columns.Entrada)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Entrada, value)
			End Set
		End Property
        <XmlAttribute("Saida")> _
		Public Property Saida() As String
			Get
				Return GetColumnValue(Of String)(Columns.Saida)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Saida, value)
			End Set
		End Property
        <XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
            Get
                Dim columnValue as System.Nullable(Of DateTime) 
                columnValue = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not columnValue.HasValue Then 
                    ' As with Dia, a null CreatedOn reads as 1900-01-01; check CreatedOnHasValue
                    ' before treating the result as a real time.
                    Return New DateTime(1900,01,01)
                Else
                    Return columnValue.Value
                End If
                
            End Get
            Set(ByVal value As DateTime)
                ' DateTime is a value type, so this setter never writes null; null is reached only
                ' through CreatedOnHasValue = False.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
                Dim columnValue as System.Nullable(Of DateTime) 
                columnValue = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If columnValue.HasValue Then
                    Return True
                Else
                    Return False
                End If
			End Get
			Set(ByVal value As Boolean)
                Dim columnValue as System.Nullable(Of DateTime)
                columnValue = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then 
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    ' Fills in 1900-01-01 only when CreatedOn is null; an existing time is kept.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900,01,01))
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
                Dim columnValue as System.Nullable(Of DateTime) 
                columnValue = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not columnValue.HasValue Then 
                    ' A null ModifiedOn reads as 1900-01-01, the same as for the other DateTime
                    ' columns.
                    Return New DateTime(1900,01,01)
                Else
                    Return columnValue.Value
                End If
                
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
                Dim columnValue as System.Nullable(Of DateTime) 
                columnValue = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If columnValue.HasValue Then
                    Return True
                Else
                    Return False
                End If
			End Get
			Set(ByVal value As Boolean)
                Dim columnValue as System.Nullable(Of DateTime)
                columnValue = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then 
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    ' Fills in 1900-01-01 only when ModifiedOn is null; an existing time is kept.
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900,01,01))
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
                Dim columnValue as System.Nullable(Of DateTime) 
                columnValue = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
                If Not columnValue.HasValue Then 
                    ' A null DeletedOn reads as 1900-01-01, so DeletedOnHasValue is the way to
                    ' tell whether a deletion time is stored at all.
                    Return New DateTime(1900,01,01)
                Else
                    Return columnValue.Value
                End If
                
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
                Dim columnValue as System.Nullable(Of DateTime) 
                columnValue = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
                If columnValue.HasValue Then
                    Return True
                Else
                    Return False
                End If
			End Get
			Set(ByVal value As Boolean)
                Dim columnValue as System.Nullable(Of DateTime)
                columnValue = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
                If Not value Then 
                    ' Writing null here is the only way to empty DeletedOn, since the DeletedOn
                    ' setter always stores a DateTime.
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900,01,01))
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
		#End Region
	
        
        ''' <summary>
        ''' Creates and saves a new row in one call. Every column except the auto-increment key is
        ''' assigned, so the Integer and DateTime columns always receive a value on this path; to
        ''' leave one null, build an instance and use its HasValue properties instead. The new key
        ''' is not returned to the caller.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Pessoal As Integer,ByVal varDia As DateTime,ByVal varHorario As String,ByVal varEntrada As String,ByVal varSaida As String,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varDeletedOn As DateTime,ByVal varDeletedBy As String)
            Dim item As New D_LogCtrAcessoSIGETratado()
			
			item.Fk_Pessoal = varFk_Pessoal
			
			item.Dia = varDia
			
			item.Horario = varHorario
			
			item.Entrada = varEntrada
			
			item.Saida = varSaida
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy
			
        ' The name passed to Save is the web request user's when an HttpContext exists, otherwise
        ' the thread principal's, so the same method serves both web and non-web callers.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
        End Sub
		
        ''' <summary>
        ''' Writes an existing row without reading it first: a fresh instance is given every value,
        ''' the key included, and is then marked as not new. Because every column is assigned,
        ''' callers must pass the current values of any column they mean to keep, such as CreatedOn
        ''' and CreatedBy.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_LogCtrAcessoSIGETratado As Integer,ByVal varFk_Pessoal As Integer,ByVal varDia As DateTime,ByVal varHorario As String,ByVal varEntrada As String,ByVal varSaida As String,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varDeletedOn As DateTime,ByVal varDeletedBy As String)
            Dim item As New D_LogCtrAcessoSIGETratado()
				
				item.Pk_LogCtrAcessoSIGETratado = varPk_LogCtrAcessoSIGETratado
				
				item.Fk_Pessoal = varFk_Pessoal
				
				item.Dia = varDia
				
				item.Horario = varHorario
				
				item.Entrada = varEntrada
				
				item.Saida = varSaida
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
				item.DeletedOn = varDeletedOn
				
				item.DeletedBy = varDeletedBy
				
	            ' This is what makes Save update the row with the given key instead of inserting
	            ' one; it has to come after the constructor, whose MarkNew flags the record as
	            ' new.
	            item.IsNew = False
	            
        ' Same choice of identity name as in Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
        End Sub
		
		
		#Region "Shared Column Schema"
		
        ''' <summary>
        ''' Positional lookup: index 0 is correct only while PK_LogCtrAcessoSIGETratado is the first
        ''' column added in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_LogCtrAcessoSIGETratadoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        
        
        ''' <summary>
        ''' Index 1 is the second column built, FK_Pessoal; each property in this region mirrors
        ''' that build order.
        ''' </summary>
        Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property DiaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        
        
        ''' <summary>
        ''' Indexes 3 to 5 are the three text columns, in the order Horario, Entrada, Saida.
        ''' </summary>
        Public Shared ReadOnly Property HorarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property EntradaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property SaidaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        
        
        ''' <summary>
        ''' Indexes 6 to 11 are the audit columns in the order they are built, each DateTime column
        ''' followed by its name column.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
        
        
        
        ''' <summary>
        ''' Index 11 is the last column, so adding a new column at the end of GetTableSchema leaves
        ''' all of these indexes valid.
        ''' </summary>
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        
        
		#End Region	

		''' <summary>
		''' Column name strings used as keys by GetColumnValue and SetColumnValue in the properties;
		''' each must match the ColumnName set in GetTableSchema, for example Fk_Pessoal holds
		''' FK_Pessoal and Pk_LogCtrAcessoSIGETratado holds PK_LogCtrAcessoSIGETratado.
		''' </summary>
		Public Structure Columns
            Dim x As Integer
		    Public Shared Pk_LogCtrAcessoSIGETratado As String = "PK_LogCtrAcessoSIGETratado"
            Public Shared Fk_Pessoal As String = "FK_Pessoal"
            Public Shared Dia As String = "Dia"
            Public Shared Horario As String = "Horario"
            Public Shared Entrada As String = "Entrada"
            Public Shared Saida As String = "Saida"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
        End Structure


End Class
End Namespace

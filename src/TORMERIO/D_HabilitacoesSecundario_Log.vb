' Maps the D_HabilitacoesSecundario_Log table of the SubSonicProviderIdentificacao provider to a
' SubSonic ActiveRecord class, and pairs it with a list class that can narrow an already loaded
' set in memory. The record class builds its twelve-column table schema once, on first use. It
' stores the schema in BaseSchema and registers it with the provider, and every constructor, the
' Schema property and CreateQuery go through that step before touching data. Typed properties read
' and write values by the names held in the Columns structure, turning database NULLs into fixed
' fallbacks, while the HasValue properties expose and control the NULL state. The shared Insert
' and Update helpers fill a fresh instance from their parameters and save it under the current web
' or thread user's name.
Option Strict On
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.Common
Imports SubSonic
Imports System.Linq.Expressions
Imports System.Linq
Imports System.Xml.Serialization
Imports System.Web


Namespace LorroTix.TORMERIO
	''' <summary>
	''' Strongly-typed collection for the HabilitacoesSecundario_Log class.
	''' </summary>
	<Serializable> _
	Public Class HabilitacoesSecundario_LogCollection
		Inherits ActiveList(Of HabilitacoesSecundario_Log, HabilitacoesSecundario_LogCollection)
		''' <summary>
		''' Does nothing beyond the base ActiveList setup, so the new collection starts empty.
		''' </summary>
		Public Sub New()
		End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>HabilitacoesSecundario_LogCollection</returns>
        Public Function Filter() As HabilitacoesSecundario_LogCollection
            ' Walks from the last index down to 0, so removing the current item never shifts an
            ' item that is still to be visited; walking upward would skip the element after each
            ' removal.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As HabilitacoesSecundario_Log = Me(i)
                ' Every condition must hold for the item to stay, because the first one that fails
                ' removes it, so the conditions combine as AND.
                For Each w As Where In Me.wheres
                    Dim shouldRemove As Boolean = False
                    ' ColumnName is looked up as a property name ignoring case, so the property's
                    ' spelling, such as "Ip" or "Pk_HabilitacoesSecundario_Log", matches, as does
                    ' the column's "IP" or "PK_HabilitacoesSecundario_Log".
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    ' GetProperty returns Nothing when no public instance property has that name,
                    ' so each ColumnName has to name a property of HabilitacoesSecundario_Log
                    ' before CanRead is read here.
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        ' Only Comparison.Equals can remove an item; any other comparison leaves
                        ' shouldRemove False, so such a condition keeps every row.
                        Select Case w.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares type as well as value. A condition on
                                ' Fk_HabilitacoesSecundario with ParameterValue 7 as an Integer
                                ' keeps a row holding 7, while 7 given as a Long or the string "7"
                                ' removes it. Because the getter reads NULL as 0, a value of 0
                                ' also keeps rows whose column is NULL.
                                If Not Object.Equals(val, w.ParameterValue) Then
                                    shouldRemove = True
                                End If
                        End Select
                    End If
                    If shouldRemove Then
                        ' Removes the item object rather than index i; Exit For then skips the
                        ' remaining conditions, since the item is already gone.
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Items are removed in place, so the collection returned is the same one, and the
            ' removed items are no longer in it.
            Return Me
        End Function


    End Class

	''' <summary>
	''' This is an ActiveRecord class which wraps the D_HabilitacoesSecundario_Log table.
	''' </summary>
	<Serializable> _
	Partial Public Class HabilitacoesSecundario_Log
		Inherits ActiveRecord(Of HabilitacoesSecundario_Log)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved record. The schema is set up first, then SetDefaults fills the column
		''' defaults, and MarkNew flags the record so that Save inserts it.
		''' </summary>
		Public Sub New()
		  SetSQLProps()
		  InitSetDefaults()
		  MarkNew()
		End Sub
		''' <summary>
		''' Works like the parameterless constructor, but SetDefaults is skipped. ForceDefaults runs
		''' only when useDatabaseDefaults is True, and when it is False no defaults are applied
		''' before MarkNew.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub

		''' <summary>
		''' Gives the constructors that apply defaults one shared call to the base SetDefaults.
		''' </summary>
		Private Sub InitSetDefaults()
        SetDefaults()
		End Sub
		
		
		''' <summary>
		''' Loads an existing row by its PK_HabilitacoesSecundario_Log value; unlike the first two
		''' constructors, it does not call MarkNew.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads a row whose column columnName holds columnValue; pass a database name from the
		''' Columns structure, such as Columns.Utilizador.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Called first by every constructor and by Schema; GetTableSchema builds the schema only
		''' on the first call, and later calls only find it already initialized.
		''' </summary>
		Protected Shared Sub SetSQLProps() 
				GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema when BaseSchema is still Nothing, so shared members such as
		''' CreateQuery and the Column accessors work before any instance exists.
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
			' IsSchemaInitialized guards the build, so the table is described and registered with
			' the provider only once.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim tbl As TableSchema.Table = New TableSchema.Table("D_HabilitacoesSecundario_Log", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
				' Columns are added below in a fixed order, and the shared Column accessors read
				' them back by position, so PK_HabilitacoesSecundario_Log must stay at index 0 and
				' DisciplinasJSON at index 11.
				tbl.Columns = New TableSchema.TableColumnCollection()
				tbl.SchemaName = "dbo"
				'columns
				
				Dim colvarPkHabilitacoesSecundarioLog As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				' Each ColumnName set here must equal the matching value in the Columns structure,
				' since the properties read and write data through those strings.
				colvarPkHabilitacoesSecundarioLog.ColumnName = "PK_HabilitacoesSecundario_Log"
				colvarPkHabilitacoesSecundarioLog.DataType = DbType.Int32
				' MaxLength 0 is used for the fixed-size Int32, DateTime and Boolean columns; only
				' the string columns carry a real length.
				colvarPkHabilitacoesSecundarioLog.MaxLength = 0
				' AutoIncrement marks the key as generated by the database, which is why Insert
				' never assigns Pk_HabilitacoesSecundario_Log.
				colvarPkHabilitacoesSecundarioLog.AutoIncrement = true
				' The key is the only column declared non-nullable; every column after it allows
				' NULL, which the nullable getters in Props turn into fallbacks.
				colvarPkHabilitacoesSecundarioLog.IsNullable = False
				colvarPkHabilitacoesSecundarioLog.IsPrimaryKey = true
				colvarPkHabilitacoesSecundarioLog.IsForeignKey = false
				colvarPkHabilitacoesSecundarioLog.IsReadOnly = false
				
				' Becomes index 0 of tbl.Columns, the position read by
				' Pk_HabilitacoesSecundario_LogColumn.
				tbl.Columns.Add(colvarPkHabilitacoesSecundarioLog)
				
				Dim colvarFkHabilitacoesSecundario As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarFkHabilitacoesSecundario.ColumnName = "FK_HabilitacoesSecundario"
				colvarFkHabilitacoesSecundario.DataType = DbType.Int32
				colvarFkHabilitacoesSecundario.MaxLength = 0
				colvarFkHabilitacoesSecundario.AutoIncrement = false
				' A NULL here reads as 0 through Fk_HabilitacoesSecundario and as False through
				' Fk_HabilitacoesSecundarioHasValue.
				colvarFkHabilitacoesSecundario.IsNullable = true
				colvarFkHabilitacoesSecundario.IsPrimaryKey = false
				colvarFkHabilitacoesSecundario.IsForeignKey = false
				colvarFkHabilitacoesSecundario.IsReadOnly = false
				
				tbl.Columns.Add(colvarFkHabilitacoesSecundario)
				
				Dim colvarIp As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarIp.ColumnName = "IP"
				' IP and Utilizador are non-Unicode AnsiString columns capped at 255 characters.
				colvarIp.DataType = DbType.AnsiString
				colvarIp.MaxLength = 255
				colvarIp.AutoIncrement = false
				colvarIp.IsNullable = true
				colvarIp.IsPrimaryKey = false
				colvarIp.IsForeignKey = false
				colvarIp.IsReadOnly = false
				
				tbl.Columns.Add(colvarIp)
				
				Dim colvarUtilizador As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarUtilizador.ColumnName = "Utilizador"
				colvarUtilizador.DataType = DbType.AnsiString
				colvarUtilizador.MaxLength = 255
				colvarUtilizador.AutoIncrement = false
				colvarUtilizador.IsNullable = true
				colvarUtilizador.IsPrimaryKey = false
				colvarUtilizador.IsForeignKey = false
				colvarUtilizador.IsReadOnly = false
				
				tbl.Columns.Add(colvarUtilizador)
				
				Dim colvarDataHora As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarDataHora.ColumnName = "DataHora"
				' DataHora may be NULL, and its getter then returns a fixed fallback DateTime
				' instead.
				colvarDataHora.DataType = DbType.DateTime
				colvarDataHora.MaxLength = 0
				colvarDataHora.AutoIncrement = false
				colvarDataHora.IsNullable = true
				colvarDataHora.IsPrimaryKey = false
				colvarDataHora.IsForeignKey = false
				colvarDataHora.IsReadOnly = false
				
				tbl.Columns.Add(colvarDataHora)
				
				Dim colvarValorInicialTransita10Ano As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarValorInicialTransita10Ano.ColumnName = "ValorInicialTransita10Ano"
				' The six Boolean columns from ValorInicialTransita10Ano to
				' ValorActualTransita12Ano are all nullable, and their getters read NULL as False.
				colvarValorInicialTransita10Ano.DataType = DbType.Boolean
				colvarValorInicialTransita10Ano.MaxLength = 0
				colvarValorInicialTransita10Ano.AutoIncrement = false
				colvarValorInicialTransita10Ano.IsNullable = true
				colvarValorInicialTransita10Ano.IsPrimaryKey = false
				colvarValorInicialTransita10Ano.IsForeignKey = false
				colvarValorInicialTransita10Ano.IsReadOnly = false
				
				tbl.Columns.Add(colvarValorInicialTransita10Ano)
				
				Dim colvarValorActualTransita10Ano As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarValorActualTransita10Ano.ColumnName = "ValorActualTransita10Ano"
				colvarValorActualTransita10Ano.DataType = DbType.Boolean
				colvarValorActualTransita10Ano.MaxLength = 0
				colvarValorActualTransita10Ano.AutoIncrement = false
				colvarValorActualTransita10Ano.IsNullable = true
				colvarValorActualTransita10Ano.IsPrimaryKey = false
				colvarValorActualTransita10Ano.IsForeignKey = false
				colvarValorActualTransita10Ano.IsReadOnly = false
				
				tbl.Columns.Add(colvarValorActualTransita10Ano)
				
				Dim colvarValorInicialTransita11Ano As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarValorInicialTransita11Ano.ColumnName = "ValorInicialTransita11Ano"
				colvarValorInicialTransita11Ano.DataType = DbType.Boolean
				colvarValorInicialTransita11Ano.MaxLength = 0
				colvarValorInicialTransita11Ano.AutoIncrement = false
				colvarValorInicialTransita11Ano.IsNullable = true
				colvarValorInicialTransita11Ano.IsPrimaryKey = false
				colvarValorInicialTransita11Ano.IsForeignKey = false
				colvarValorInicialTransita11Ano.IsReadOnly = false
				
				tbl.Columns.Add(colvarValorInicialTransita11Ano)
				
				Dim colvarValorActualTransita11Ano As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarValorActualTransita11Ano.ColumnName = "ValorActualTransita11Ano"
				colvarValorActualTransita11Ano.DataType = DbType.Boolean
				colvarValorActualTransita11Ano.MaxLength = 0
				colvarValorActualTransita11Ano.AutoIncrement = false
				colvarValorActualTransita11Ano.IsNullable = true
				colvarValorActualTransita11Ano.IsPrimaryKey = false
				colvarValorActualTransita11Ano.IsForeignKey = false
				colvarValorActualTransita11Ano.IsReadOnly = false
				
				tbl.Columns.Add(colvarValorActualTransita11Ano)
				
				Dim colvarValorInicialTransita12Ano As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarValorInicialTransita12Ano.ColumnName = "ValorInicialTransita12Ano"
				colvarValorInicialTransita12Ano.DataType = DbType.Boolean
				colvarValorInicialTransita12Ano.MaxLength = 0
				colvarValorInicialTransita12Ano.AutoIncrement = false
				colvarValorInicialTransita12Ano.IsNullable = true
				colvarValorInicialTransita12Ano.IsPrimaryKey = false
				colvarValorInicialTransita12Ano.IsForeignKey = false
				colvarValorInicialTransita12Ano.IsReadOnly = false
				
				tbl.Columns.Add(colvarValorInicialTransita12Ano)
				
				Dim colvarValorActualTransita12Ano As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarValorActualTransita12Ano.ColumnName = "ValorActualTransita12Ano"
				colvarValorActualTransita12Ano.DataType = DbType.Boolean
				colvarValorActualTransita12Ano.MaxLength = 0
				colvarValorActualTransita12Ano.AutoIncrement = false
				colvarValorActualTransita12Ano.IsNullable = true
				colvarValorActualTransita12Ano.IsPrimaryKey = false
				colvarValorActualTransita12Ano.IsForeignKey = false
				colvarValorActualTransita12Ano.IsReadOnly = false
				
				tbl.Columns.Add(colvarValorActualTransita12Ano)
				
				Dim colvarDisciplinasJSON As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
				colvarDisciplinasJSON.ColumnName = "DisciplinasJSON"
				colvarDisciplinasJSON.DataType = DbType.AnsiString
				' Integer.MaxValue is the largest length the schema can express, so
				' DisciplinasJSON is not held to the 255-character cap of IP and Utilizador.
				colvarDisciplinasJSON.MaxLength = Integer.MaxValue
				colvarDisciplinasJSON.AutoIncrement = false
				colvarDisciplinasJSON.IsNullable = true
				colvarDisciplinasJSON.IsPrimaryKey = false
				colvarDisciplinasJSON.IsForeignKey = false
				colvarDisciplinasJSON.IsReadOnly = false
				
				' Index 11, the last column, is the position read by DisciplinasJSONColumn.
				tbl.Columns.Add(colvarDisciplinasJSON)
				
				' BaseSchema and the provider registration below receive the same tbl object, so
				' Schema and provider-side queries use one definition.
				BaseSchema = tbl
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_HabilitacoesSecundario_Log",tbl)
			End If
		End Sub
		
		''' <summary>
		''' Reading Schema builds the schema first if needed, so the Query is never created over a
		''' missing table definition.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' Column properties serialize as XML attributes named with the property spelling, such as
		''' Pk_HabilitacoesSecundario_Log and Ip, not the column spelling PK_ or IP.
		''' </summary>
		<XmlAttribute("Pk_HabilitacoesSecundario_Log")> _
		Public Property Pk_HabilitacoesSecundario_Log() As Integer
			Get
				' Read as a plain Integer with no NULL fallback, since the schema declares the key
				' non-nullable.
				Return GetColumnValue(Of Integer)(Columns.Pk_HabilitacoesSecundario_Log)
			End Get
			Set
				SetColumnValue(Columns.Pk_HabilitacoesSecundario_Log, Value)
			End Set
		End Property
		
		<XmlAttribute("Fk_HabilitacoesSecundario")> _
		Public Property Fk_HabilitacoesSecundario() As Integer
			Get
				' A NULL column reads as 0, so a stored 0 and a NULL look the same here; check
				' Fk_HabilitacoesSecundarioHasValue to tell them apart.
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_HabilitacoesSecundario)
				Return If(temp.HasValue, temp.Value, 0)
			End Get
			Set
				' Assignment always stores a non-null Integer; the only way to write NULL is to
				' set Fk_HabilitacoesSecundarioHasValue to False.
				SetColumnValue(Columns.Fk_HabilitacoesSecundario, Value)
			End Set
		End Property
		
		''' <summary>
		''' XmlIgnore keeps this flag out of XML, so serialized output carries the getter's 0 and
		''' not the NULL state.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_HabilitacoesSecundarioHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_HabilitacoesSecundario).HasValue Then
					return True
				Else
					Return False
				End If
			End Get
			Set
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_HabilitacoesSecundario)
				' False writes NULL. True writes the fallback 0 only when the column is NULL and
				' leaves an existing value alone: with 5 stored, assigning True keeps 5, while
				' with NULL the column becomes 0.
				If (Not(Value)) Then
					SetColumnValue(Columns.Fk_HabilitacoesSecundario, Nothing)
				ElseIf (Value And Not temp.HasValue) Then
					SetColumnValue(Columns.Fk_HabilitacoesSecundario, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Ip")> _
		Public Property Ip() As String
			Get
				Return GetColumnValue(Of String)(Columns.Ip)
			End Get
			Set
				SetColumnValue(Columns.Ip, Value)
			End Set
		End Property
		
		<XmlAttribute("Utilizador")> _
		Public Property Utilizador() As String
			Get
				Return GetColumnValue(Of String)(Columns.Utilizador)
			End Get
			Set
				SetColumnValue(Columns.Utilizador, Value)
			End Set
		End Property
		
		<XmlAttribute("DataHora")> _
		Public Property DataHora() As DateTime
			Get
				Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataHora)
				' A NULL column reads as the same fallback DateTime that DataHoraHasValue writes
				' when switched on, so test DataHoraHasValue rather than comparing dates to detect
				' NULL.
				Return If(temp.HasValue, temp.Value, New DateTime(1900, 1, 1))
			End Get
			Set
				' Assignment always stores a non-null DateTime, so a plain set can never clear the
				' column.
				SetColumnValue(Columns.DataHora, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DataHoraHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataHora).HasValue Then
					return True
				Else
					Return False
				End If
			End Get
			Set
				Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataHora)
				' Works as the same NULL switch as Fk_HabilitacoesSecundarioHasValue. False writes
				' NULL, and True writes the fallback DateTime only when the column is NULL.
				If (Not(Value)) Then
					SetColumnValue(Columns.DataHora, Nothing)
				ElseIf (Value And Not temp.HasValue) Then
					SetColumnValue(Columns.DataHora, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("ValorInicialTransita10Ano")> _
		Public Property ValorInicialTransita10Ano() As Boolean
			Get
				Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ValorInicialTransita10Ano)
				' NULL reads as False, so an unset flag and a stored False look alike;
				' ValorInicialTransita10AnoHasValue tells them apart. The other five Boolean
				' properties follow this pattern.
				Return If(temp.HasValue, temp.Value, False)
			End Get
			Set
				SetColumnValue(Columns.ValorInicialTransita10Ano, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorInicialTransita10AnoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.ValorInicialTransita10Ano).HasValue Then
					return True
				Else
					Return False
				End If
			End Get
			Set
				Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ValorInicialTransita10Ano)
				If (Not(Value)) Then
					SetColumnValue(Columns.ValorInicialTransita10Ano, Nothing)
				ElseIf (Value And Not temp.HasValue) Then
					' True on a NULL column stores False, which still reads as False through the
					' getter but now counts as a value for HasValue.
					SetColumnValue(Columns.ValorInicialTransita10Ano, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("ValorActualTransita10Ano")> _
		Public Property ValorActualTransita10Ano() As Boolean
			Get
				Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ValorActualTransita10Ano)
				' Reads NULL as False, as ValorInicialTransita10Ano does.
				Return If(temp.HasValue, temp.Value, False)
			End Get
			Set
				SetColumnValue(Columns.ValorActualTransita10Ano, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorActualTransita10AnoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.ValorActualTransita10Ano).HasValue Then
					return True
				Else
					Return False
				End If
			End Get
			Set
				Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ValorActualTransita10Ano)
				If (Not(Value)) Then
					SetColumnValue(Columns.ValorActualTransita10Ano, Nothing)
				ElseIf (Value And Not temp.HasValue) Then
					' Same switch on a NULL column: the stored False reads the same through the
					' getter, but ValorActualTransita10AnoHasValue becomes True.
					SetColumnValue(Columns.ValorActualTransita10Ano, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("ValorInicialTransita11Ano")> _
		Public Property ValorInicialTransita11Ano() As Boolean
			Get
				Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ValorInicialTransita11Ano)
				' Reads NULL as False; ValorInicialTransita11AnoHasValue separates NULL from a
				' stored False.
				Return If(temp.HasValue, temp.Value, False)
			End Get
			Set
				SetColumnValue(Columns.ValorInicialTransita11Ano, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorInicialTransita11AnoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.ValorInicialTransita11Ano).HasValue Then
					return True
				Else
					Return False
				End If
			End Get
			Set
				Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ValorInicialTransita11Ano)
				If (Not(Value)) Then
					SetColumnValue(Columns.ValorInicialTransita11Ano, Nothing)
				ElseIf (Value And Not temp.HasValue) Then
					SetColumnValue(Columns.ValorInicialTransita11Ano, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("ValorActualTransita11Ano")> _
		Public Property ValorActualTransita11Ano() As Boolean
			Get
				Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ValorActualTransita11Ano)
				' Reads NULL as False; ValorActualTransita11AnoHasValue separates NULL from a
				' stored False.
				Return If(temp.HasValue, temp.Value, False)
			End Get
			Set
				SetColumnValue(Columns.ValorActualTransita11Ano, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorActualTransita11AnoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.ValorActualTransita11Ano).HasValue Then
					return True
				Else
					Return False
				End If
			End Get
			Set
				Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ValorActualTransita11Ano)
				If (Not(Value)) Then
					SetColumnValue(Columns.ValorActualTransita11Ano, Nothing)
				ElseIf (Value And Not temp.HasValue) Then
					SetColumnValue(Columns.ValorActualTransita11Ano, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("ValorInicialTransita12Ano")> _
		Public Property ValorInicialTransita12Ano() As Boolean
			Get
				Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ValorInicialTransita12Ano)
				' Reads NULL as False; ValorInicialTransita12AnoHasValue separates NULL from a
				' stored False.
				Return If(temp.HasValue, temp.Value, False)
			End Get
			Set
				SetColumnValue(Columns.ValorInicialTransita12Ano, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorInicialTransita12AnoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.ValorInicialTransita12Ano).HasValue Then
					return True
				Else
					Return False
				End If
			End Get
			Set
				Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ValorInicialTransita12Ano)
				If (Not(Value)) Then
					SetColumnValue(Columns.ValorInicialTransita12Ano, Nothing)
				ElseIf (Value And Not temp.HasValue) Then
					SetColumnValue(Columns.ValorInicialTransita12Ano, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("ValorActualTransita12Ano")> _
		Public Property ValorActualTransita12Ano() As Boolean
			Get
				Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ValorActualTransita12Ano)
				' Reads NULL as False; ValorActualTransita12AnoHasValue separates NULL from a
				' stored False.
				Return If(temp.HasValue, temp.Value, False)
			End Get
			Set
				SetColumnValue(Columns.ValorActualTransita12Ano, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorActualTransita12AnoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.ValorActualTransita12Ano).HasValue Then
					return True
				Else
					Return False
				End If
			End Get
			Set
				Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ValorActualTransita12Ano)
				If (Not(Value)) Then
					SetColumnValue(Columns.ValorActualTransita12Ano, Nothing)
				ElseIf (Value And Not temp.HasValue) Then
					SetColumnValue(Columns.ValorActualTransita12Ano, False)
				End If
			End Set
		End Property
		
		<XmlAttribute("DisciplinasJSON")> _
		Public Property DisciplinasJSON() As String
			Get
				' The text is stored and returned as given; nothing here parses or checks it as
				' JSON.
				Return GetColumnValue(Of String)(Columns.DisciplinasJSON)
			End Get
			Set
				SetColumnValue(Columns.DisciplinasJSON, Value)
			End Set
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names as shared strings used by every property accessor and
		''' available to callers building queries; each value must equal a ColumnName set in
		''' GetTableSchema.
		''' </summary>
		Public Structure Columns
			''' <summary>
			''' A Visual Basic Structure must declare at least one instance member, and this field
			''' fills that need because all the names below are Shared.
			''' </summary>
			Dim x As Integer
			
			''' <summary>
			''' The field name and its value differ in case, as Pk_ against PK_; the value is what
			''' reaches the database.
			''' </summary>
			Public   Shared Pk_HabilitacoesSecundario_Log As String = "PK_HabilitacoesSecundario_Log"
			Public   Shared Fk_HabilitacoesSecundario As String = "FK_HabilitacoesSecundario"
			Public   Shared Ip As String = "IP"
			Public   Shared Utilizador As String = "Utilizador"
			Public   Shared DataHora As String = "DataHora"
			Public   Shared ValorInicialTransita10Ano As String = "ValorInicialTransita10Ano"
			Public   Shared ValorActualTransita10Ano As String = "ValorActualTransita10Ano"
			Public   Shared ValorInicialTransita11Ano As String = "ValorInicialTransita11Ano"
			Public   Shared ValorActualTransita11Ano As String = "ValorActualTransita11Ano"
			Public   Shared ValorInicialTransita12Ano As String = "ValorInicialTransita12Ano"
			Public   Shared ValorActualTransita12Ano As String = "ValorActualTransita12Ano"
			Public   Shared DisciplinasJSON As String = "DisciplinasJSON"
			
		End Structure
		
		#End Region
		
		''' <summary>
		''' Inserts one row in a single call. A new instance, with its schema set up, defaults
		''' applied and marked new, receives every column except the generated key, and then Save
		''' writes it. Because the parameters are non-nullable, FK_HabilitacoesSecundario, DataHora
		''' and the six flags are always written as values, so storing NULL needs an instance and
		''' the HasValue setters.
		''' </summary>
		Public Shared Sub Insert(
			ByVal varFk_HabilitacoesSecundario As Integer,
			ByVal varIp As String,
			ByVal varUtilizador As String,
			ByVal varDataHora As DateTime,
			ByVal varValorInicialTransita10Ano As Boolean,
			ByVal varValorActualTransita10Ano As Boolean,
			ByVal varValorInicialTransita11Ano As Boolean,
			ByVal varValorActualTransita11Ano As Boolean,
			ByVal varValorInicialTransita12Ano As Boolean,
			ByVal varValorActualTransita12Ano As Boolean,
			ByVal varDisciplinasJSON As String)
			Dim item As HabilitacoesSecundario_Log = New HabilitacoesSecundario_Log()
			
			item.Fk_HabilitacoesSecundario = varFk_HabilitacoesSecundario
			
			item.Ip = varIp
			
			item.Utilizador = varUtilizador
			
			item.DataHora = varDataHora
			
			item.ValorInicialTransita10Ano = varValorInicialTransita10Ano
			
			item.ValorActualTransita10Ano = varValorActualTransita10Ano
			
			item.ValorInicialTransita11Ano = varValorInicialTransita11Ano
			
			item.ValorActualTransita11Ano = varValorActualTransita11Ano
			
			item.ValorInicialTransita12Ano = varValorInicialTransita12Ano
			
			item.ValorActualTransita12Ano = varValorActualTransita12Ano
			
			item.DisciplinasJSON = varDisciplinasJSON
			
		    ' Save gets the current request user's name while an HTTP context exists, and
		    ' otherwise the thread principal's name, so the call also runs outside a web request.
		    If HttpContext.Current IsNot Nothing Then
			    item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub
		
		''' <summary>
		''' Writes the row identified by varPk_HabilitacoesSecundario_Log without reading it first,
		''' assigning every column from the parameters.
		''' </summary>
		Public Shared Sub Update(
			ByVal varPk_HabilitacoesSecundario_Log As Integer,
			ByVal varFk_HabilitacoesSecundario As Integer,
			ByVal varIp As String,
			ByVal varUtilizador As String,
			ByVal varDataHora As DateTime,
			ByVal varValorInicialTransita10Ano As Boolean,
			ByVal varValorActualTransita10Ano As Boolean,
			ByVal varValorInicialTransita11Ano As Boolean,
			ByVal varValorActualTransita11Ano As Boolean,
			ByVal varValorInicialTransita12Ano As Boolean,
			ByVal varValorActualTransita12Ano As Boolean,
			ByVal varDisciplinasJSON As String)
			' A fresh instance is used, so nothing is loaded from the database, and the
			' constructor's MarkNew is reversed by IsNew = False below.
			Dim item As HabilitacoesSecundario_Log = New HabilitacoesSecundario_Log()
			
				item.Pk_HabilitacoesSecundario_Log = varPk_HabilitacoesSecundario_Log
				
				item.Fk_HabilitacoesSecundario = varFk_HabilitacoesSecundario
				
				item.Ip = varIp
				
				item.Utilizador = varUtilizador
				
				item.DataHora = varDataHora
				
				item.ValorInicialTransita10Ano = varValorInicialTransita10Ano
				
				item.ValorActualTransita10Ano = varValorActualTransita10Ano
				
				item.ValorInicialTransita11Ano = varValorInicialTransita11Ano
				
				item.ValorActualTransita11Ano = varValorActualTransita11Ano
				
				item.ValorInicialTransita12Ano = varValorInicialTransita12Ano
				
				item.ValorActualTransita12Ano = varValorActualTransita12Ano
				
				item.DisciplinasJSON = varDisciplinasJSON
				
			' With IsNew False, Save updates the row whose key was set above instead of inserting
			' a new one; without this line the values would go in as a new row.
			item.IsNew = False
			
		    If HttpContext.Current IsNot Nothing Then
			    item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub
		
		#Region "Shared Columns Struct"
		
		''' <summary>
		''' The shared accessors return column definitions by position in Schema.Columns, matching
		''' the order of GetTableSchema, with 0 for the key and 11 for DisciplinasJSON. Reordering
		''' or inserting a column there shifts every index after it.
		''' </summary>
		Public Shared ReadOnly Property Pk_HabilitacoesSecundario_LogColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_HabilitacoesSecundarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property IpColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataHoraColumn() As TableSchema.TableColumn
			Get
				' Index 4 is DataHora, the fifth column added.
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorInicialTransita10AnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorActualTransita10AnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorInicialTransita11AnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorActualTransita11AnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorInicialTransita12AnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorActualTransita12AnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property DisciplinasJSONColumn() As TableSchema.TableColumn
			Get
				' Index 11 is the last column added; a column appended after DisciplinasJSON would
				' take index 12.
				Return Schema.Columns(11)
			End Get
		End Property
		
		#End Region
		
	End Class
End Namespace

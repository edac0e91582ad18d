' Maps one row of the D_HabilitacaoLicenciaturaDisciplina table onto a SubSonic ActiveRecord
' object. The row holds an auto-increment key, two integer link ids, a discipline name, a text
' grade, ECTS credits, an order number, a manual-entry flag and six audit columns. Every
' constructor first builds or reuses a shared table schema, which is registered once with the
' SubSonicProviderIdentificacao provider and also backs the typed column accessors by position.
' Instance properties read and write values through GetColumnValue and SetColumnValue, keyed by
' the strings in the Columns structure; each nullable non-string column is exposed as a plain
' value plus a companion HasValue flag. The shared Insert and Update methods build a fresh object
' from their parameters and save it under the current web or thread user name.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.TORMERIO
	''' <summary>
	''' This is an ActiveRecord class which wraps the D_HabilitacaoLicenciaturaDisciplina table.
	''' </summary>
	<Serializable()> _
	Public Class HabilitacaoLicenciaturaDisciplina
		Inherits ActiveRecord(Of HabilitacaoLicenciaturaDisciplina)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved record in a fixed order: the schema first, so column values have
		''' somewhere to live, then code-side defaults through InitSetDefaults, then MarkNew so that
		''' a later Save inserts rather than updates.
		''' </summary>
		Public Sub New()
			MyBase.New
			SetSQLProps
			InitSetDefaults
			MarkNew
		End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is True, ForceDefaults applies the database defaults. When it
		''' is False, no defaults step runs at all, unlike the parameterless constructor, which
		''' always calls InitSetDefaults.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			MyBase.New
			SetSQLProps
			if useDatabaseDefaults Then
				ForceDefaults		
			End If
			MarkNew
		End Sub

		''' <summary>
		''' Thin wrapper so that every constructor reaches the base SetDefaults through one call.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
		
		''' <summary>
		''' Loads an existing row by primary key value. Defaults are applied before LoadByKey, so
		''' any column the load fills overwrites its default.
		''' </summary>
		Public Sub New(keyID As Object)
			MyBase.New
			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads the row whose column columnName equals columnValue. columnName should be one of
		''' the database names held in Columns, for example Columns.Ects, which is "ECTS".
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			MyBase.New
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName, columnValue)
		End Sub
			
		''' <summary>
		''' Every constructor calls this. GetTableSchema builds the schema only while it is not yet
		''' initialized, so later calls do no rebuilding.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

		#End Region

		#Region "Schema and Query Accessor"
	
		''' <summary>
		''' Builds the schema lazily on first access, so shared members such as CreateQuery and the
		''' typed column properties work before any instance exists.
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
            ' The IsSchemaInitialized guard keeps the column list from being rebuilt and
            ' registered with the provider again on every construction.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("D_HabilitacaoLicenciaturaDisciplina", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                ' Columns are added in a fixed order, and the typed column properties further down
                ' read them back by position. Inserting or reordering a column here shifts every
                ' index after it.
                schema.Columns = new TableSchema.TableColumnCollection()
                ' VB names are case-insensitive, so Schema here is the local variable declared
                ' just above, not the shared Schema property.
                Schema.SchemaName = "dbo"
                '------------------------------------------------------------------------------- 
                'user table columns
                '------------------------------------------------------------------------------- 
                Dim colvarPk_HabilitacaoLicenciaturaDisciplina As New TableSchema.TableColumn(schema)
                ' Auto-increment primary key. The database assigns it on insert, which is why
                ' Insert never sets Pk_HabilitacaoLicenciaturaDisciplina.
                colvarPk_HabilitacaoLicenciaturaDisciplina.ColumnName = "PK_HabilitacaoLicenciaturaDisciplina"
                colvarPk_HabilitacaoLicenciaturaDisciplina.DataType = DbType.Int32
                colvarPk_HabilitacaoLicenciaturaDisciplina.MaxLength = 0
                colvarPk_HabilitacaoLicenciaturaDisciplina.AutoIncrement = True
                colvarPk_HabilitacaoLicenciaturaDisciplina.IsNullable = False
                colvarPk_HabilitacaoLicenciaturaDisciplina.IsPrimaryKey = True
                colvarPk_HabilitacaoLicenciaturaDisciplina.IsForeignKey = false
                colvarPk_HabilitacaoLicenciaturaDisciplina.IsReadOnly = False
                schema.Columns.Add(colvarPk_HabilitacaoLicenciaturaDisciplina)
                
                ' Both link ids are nullable Int32 columns declared with IsForeignKey False, so
                ' the schema itself records no relationship to another table.
                Dim colvarFk_HabilitacaoLicenciatura As New TableSchema.TableColumn(schema)
                colvarFk_HabilitacaoLicenciatura.ColumnName = "FK_HabilitacaoLicenciatura"
                colvarFk_HabilitacaoLicenciatura.DataType = DbType.Int32
                colvarFk_HabilitacaoLicenciatura.MaxLength = 0
                colvarFk_HabilitacaoLicenciatura.AutoIncrement = False
                colvarFk_HabilitacaoLicenciatura.IsNullable = True
                colvarFk_HabilitacaoLicenciatura.IsPrimaryKey = False
                colvarFk_HabilitacaoLicenciatura.IsForeignKey = false
                colvarFk_HabilitacaoLicenciatura.IsReadOnly = False
                schema.Columns.Add(colvarFk_HabilitacaoLicenciatura)
                
                Dim colvarFk_Disciplina As New TableSchema.TableColumn(schema)
                colvarFk_Disciplina.ColumnName = "FK_Disciplina"
                colvarFk_Disciplina.DataType = DbType.Int32
                colvarFk_Disciplina.MaxLength = 0
                colvarFk_Disciplina.AutoIncrement = False
                colvarFk_Disciplina.IsNullable = True
                colvarFk_Disciplina.IsPrimaryKey = False
                colvarFk_Disciplina.IsForeignKey = false
                colvarFk_Disciplina.IsReadOnly = False
                schema.Columns.Add(colvarFk_Disciplina)
                
                ' AnsiString with MaxLength 255 describes a non-Unicode text column of up to 255
                ' characters.
                Dim colvarNomeDisciplina As New TableSchema.TableColumn(schema)
                colvarNomeDisciplina.ColumnName = "NomeDisciplina"
                colvarNomeDisciplina.DataType = DbType.AnsiString
                colvarNomeDisciplina.MaxLength = 255
                colvarNomeDisciplina.AutoIncrement = False
                colvarNomeDisciplina.IsNullable = True
                colvarNomeDisciplina.IsPrimaryKey = False
                colvarNomeDisciplina.IsForeignKey = false
                colvarNomeDisciplina.IsReadOnly = False
                schema.Columns.Add(colvarNomeDisciplina)
                
                ' The grade is stored as text rather than as a number, so whatever string is set
                ' passes through without parsing.
                Dim colvarNotaFinal As New TableSchema.TableColumn(schema)
                colvarNotaFinal.ColumnName = "NotaFinal"
                colvarNotaFinal.DataType = DbType.AnsiString
                colvarNotaFinal.MaxLength = 255
                colvarNotaFinal.AutoIncrement = False
                colvarNotaFinal.IsNullable = True
                colvarNotaFinal.IsPrimaryKey = False
                colvarNotaFinal.IsForeignKey = false
                colvarNotaFinal.IsReadOnly = False
                schema.Columns.Add(colvarNotaFinal)
                
                Dim colvarEcts As New TableSchema.TableColumn(schema)
                ' The database spells this column ECTS while the property is named Ects; lookups
                ' go through Columns.Ects, which carries the database spelling.
                colvarEcts.ColumnName = "ECTS"
                colvarEcts.DataType = DbType.Double
                colvarEcts.MaxLength = 0
                colvarEcts.AutoIncrement = False
                colvarEcts.IsNullable = True
                colvarEcts.IsPrimaryKey = False
                colvarEcts.IsForeignKey = false
                colvarEcts.IsReadOnly = False
                schema.Columns.Add(colvarEcts)
                
                ' Ordem is a nullable Int32; its getter further down reports a null as 0.
                Dim colvarOrdem As New TableSchema.TableColumn(schema)
                colvarOrdem.ColumnName = "Ordem"
                colvarOrdem.DataType = DbType.Int32
                colvarOrdem.MaxLength = 0
                colvarOrdem.AutoIncrement = False
                colvarOrdem.IsNullable = True
                colvarOrdem.IsPrimaryKey = False
                colvarOrdem.IsForeignKey = false
                colvarOrdem.IsReadOnly = False
                schema.Columns.Add(colvarOrdem)
                
                ' Nullable Boolean; its getter reports a null as False.
                Dim colvarRegistoManual As New TableSchema.TableColumn(schema)
                colvarRegistoManual.ColumnName = "RegistoManual"
                colvarRegistoManual.DataType = DbType.Boolean
                colvarRegistoManual.MaxLength = 0
                colvarRegistoManual.AutoIncrement = False
                colvarRegistoManual.IsNullable = True
                colvarRegistoManual.IsPrimaryKey = False
                colvarRegistoManual.IsForeignKey = false
                colvarRegistoManual.IsReadOnly = False
                schema.Columns.Add(colvarRegistoManual)
                
                ' The six audit columns that follow pair a nullable DateTime with a 250-character
                ' AnsiString for each of creation, modification and deletion.
                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = false
                colvarCreatedOn.IsReadOnly = False
                schema.Columns.Add(colvarCreatedOn)
                
                Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = false
                colvarCreatedBy.IsReadOnly = False
                schema.Columns.Add(colvarCreatedBy)
                
                Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = false
                colvarModifiedOn.IsReadOnly = False
                schema.Columns.Add(colvarModifiedOn)
                
                Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = false
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)
                
                Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = false
                colvarDeletedOn.IsReadOnly = False
                schema.Columns.Add(colvarDeletedOn)
                
                Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = false
                colvarDeletedBy.IsReadOnly = False
                schema.Columns.Add(colvarDeletedBy)
                
                ' BaseSchema is assigned before the provider registration that follows, and once
                ' it is set the Schema property stops calling SetSQLProps.
                BaseSchema = schema
                'add this schema to the provider
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_HabilitacaoLicenciaturaDisciplina",schema)
            End If
        End Sub
		
		''' <summary>
		''' Returns a Query over this table. Going through the Schema property forces the schema to
		''' be built first if needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function		
		#End Region
		
		#Region "Props"
		  
		''' <summary>
		''' The primary key is non-nullable, so it is read directly as Integer and has no HasValue
		''' companion.
		''' </summary>
		<XmlAttribute("Pk_HabilitacaoLicenciaturaDisciplina")> _
		Public Property Pk_HabilitacaoLicenciaturaDisciplina As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_HabilitacaoLicenciaturaDisciplina)
			End Get
			Set
				SetColumnValue(Columns.Pk_HabilitacaoLicenciaturaDisciplina, Value)
			End Set
		End Property
		  
		<XmlAttribute("Fk_HabilitacaoLicenciatura")> _
		Public Property Fk_HabilitacaoLicenciatura As Integer
			Get
                ' A database null comes back as 0, which cannot be told apart from a stored 0. Use
                ' Fk_HabilitacaoLicenciaturaHasValue to distinguish them.
                Dim tmp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_HabilitacaoLicenciatura)
                If Not tmp.HasValue Then
                    Return 0
                Else
                   Return tmp.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.Fk_HabilitacaoLicenciatura, Value)
			End Set
		End Property

		''' <summary>
		''' Setting False writes Nothing to the column. Setting True writes 0 only when the column
		''' is null and leaves an existing value alone, so a stored 7 stays 7. The 0 matches the
		''' getter's null default, so switching the flag on never changes what
		''' Fk_HabilitacaoLicenciatura reports.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_HabilitacaoLicenciaturaHasValue As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_HabilitacaoLicenciatura).HasValue
			End Get
			Set (ByVal value As Boolean)
				Dim tmp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_HabilitacaoLicenciatura)
				If Not value Then
					SetColumnValue(Columns.Fk_HabilitacaoLicenciatura, Nothing)
				ElseIf value And Not tmp.HasValue Then
					SetColumnValue(Columns.Fk_HabilitacaoLicenciatura, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Fk_Disciplina")> _
		Public Property Fk_Disciplina As Integer
			Get
                ' Uses the same null-to-0 mapping as Fk_HabilitacaoLicenciatura; check
                ' Fk_DisciplinaHasValue wherever 0 could be a real id.
                Dim tmp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
                If Not tmp.HasValue Then
                    Return 0
                Else
                   Return tmp.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.Fk_Disciplina, Value)
			End Set
		End Property

		''' <summary>
		''' Follows the same rules as Fk_HabilitacaoLicenciaturaHasValue: False clears the column to
		''' null, and True fills a null with 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_DisciplinaHasValue As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina).HasValue
			End Get
			Set (ByVal value As Boolean)
				Dim tmp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
				If Not value Then
					SetColumnValue(Columns.Fk_Disciplina, Nothing)
				ElseIf value And Not tmp.HasValue Then
					SetColumnValue(Columns.Fk_Disciplina, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("NomeDisciplina")> _
		Public Property NomeDisciplina As String
			Get
				' String columns have no HasValue companion, since a String property can itself
				' hold Nothing.
				Return GetColumnValue(Of String)(Columns.NomeDisciplina)
			End Get
			Set
				SetColumnValue(Columns.NomeDisciplina, Value)
			End Set
		End Property
		  
		<XmlAttribute("NotaFinal")> _
		Public Property NotaFinal As String
			Get
				Return GetColumnValue(Of String)(Columns.NotaFinal)
			End Get
			Set
				SetColumnValue(Columns.NotaFinal, Value)
			End Set
		End Property
		  
		<XmlAttribute("Ects")> _
		Public Property Ects As Double
			Get
                ' A null ECTS reads as 0.0, so a missing credit value and a real zero look alike
                ' unless EctsHasValue is checked.
                Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Ects)
                If Not tmp.HasValue Then
                    Return 0
                Else
                   Return tmp.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.Ects, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property EctsHasValue As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Double))(Columns.Ects).HasValue
			End Get
			Set (ByVal value As Boolean)
				' Same rules as the other HasValue setters. The fill value 0 equals the getter's
				' null result, so Ects reads the same before and after.
				Dim tmp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Ects)
				If Not value Then
					SetColumnValue(Columns.Ects, Nothing)
				ElseIf value And Not tmp.HasValue Then
					SetColumnValue(Columns.Ects, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Ordem")> _
		Public Property Ordem As Integer
			Get
                ' A null Ordem reads as 0, so a missing position and an explicit position 0 are
                ' indistinguishable through this getter alone.
                Dim tmp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ordem)
                If Not tmp.HasValue Then
                    Return 0
                Else
                   Return tmp.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.Ordem, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property OrdemHasValue As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Ordem).HasValue
			End Get
			Set (ByVal value As Boolean)
				' False clears Ordem to null; True gives a null Ordem the value 0 and keeps any
				' existing order number.
				Dim tmp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ordem)
				If Not value Then
					SetColumnValue(Columns.Ordem, Nothing)
				ElseIf value And Not tmp.HasValue Then
					SetColumnValue(Columns.Ordem, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("RegistoManual")> _
		Public Property RegistoManual As Boolean
			Get
                ' A null reads as False; RegistoManualHasValue separates an unknown flag from an
                ' explicit False.
                Dim tmp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
                If Not tmp.HasValue Then
                    Return False
                Else
                   Return tmp.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.RegistoManual, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property RegistoManualHasValue As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual).HasValue
			End Get
			Set (ByVal value As Boolean)
				Dim tmp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
				If Not value Then
					SetColumnValue(Columns.RegistoManual, Nothing)
				ElseIf value And Not tmp.HasValue Then
					' Filling with False mirrors the getter's default, so switching HasValue on
					' does not change what RegistoManual reports.
					SetColumnValue(Columns.RegistoManual, False)
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
                ' A null date reads as 1 January 1900 rather than DateTime.MinValue. Writing that
                ' value back stores the date itself, not a null, so use CreatedOnHasValue to keep
                ' or restore the null.
                Dim tmp As Nullable(Of datetime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not tmp.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                   Return tmp.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
			End Get
			Set (ByVal value As Boolean)
				Dim tmp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not tmp.HasValue Then
					' Uses the same 1900-01-01 value as the getter, so turning HasValue on leaves
					' the reported date unchanged.
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, Value)
			End Set
		End Property

		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
                ' Uses the same null-to-1900-01-01 mapping as CreatedOn; round-tripping the
                ' property turns a null into that date.
                Dim tmp As Nullable(Of datetime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not tmp.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                   Return tmp.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
			End Get
			Set (ByVal value As Boolean)
				Dim tmp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not tmp.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, Value)
			End Set
		End Property

		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn As DateTime
			Get
                ' A null DeletedOn also reads as 1900-01-01, so test DeletedOnHasValue rather than
                ' comparing the date to tell whether a deletion was recorded.
                Dim tmp As Nullable(Of datetime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not tmp.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                   Return tmp.Value
                End If
			End Get
			Set
				SetColumnValue(Columns.DeletedOn, Value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DeletedOnHasValue As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue
			End Get
			Set (ByVal value As Boolean)
				Dim tmp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If Not value Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value And Not tmp.HasValue Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set
				SetColumnValue(Columns.DeletedBy, Value)
			End Set
		End Property

		#End Region
		
		#Region "shared methods"
		#Region "Shared Insert"
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varFk_HabilitacaoLicenciatura As Integer,varFk_Disciplina As Integer,varNomeDisciplina As String,varNotaFinal As String,varEcts As Double,varOrdem As Integer,varRegistoManual As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
			' The parameters are plain value types, so every nullable non-string column receives a
			' concrete value: passing 0 for varOrdem stores 0, not null. The new object was marked
			' new by its constructor, so Save inserts it.
			Dim item As New HabilitacaoLicenciaturaDisciplina()
		
			item.Fk_HabilitacaoLicenciatura = varFk_HabilitacaoLicenciatura
			
			item.Fk_Disciplina = varFk_Disciplina
			
			item.NomeDisciplina = varNomeDisciplina
			
			item.NotaFinal = varNotaFinal
			
			item.Ects = varEcts
			
			item.Ordem = varOrdem
			
			item.RegistoManual = varRegistoManual
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy
			
		
			' Inside an ASP.NET request the request user's name is passed to Save. Otherwise the
			' current thread principal's name is passed.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
			
		End Sub
		
		#End Region

		#Region "Shared Update"
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varPk_HabilitacaoLicenciaturaDisciplina As Integer,varFk_HabilitacaoLicenciatura As Integer,varFk_Disciplina As Integer,varNomeDisciplina As String,varNotaFinal As String,varEcts As Double,varOrdem As Integer,varRegistoManual As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
			' Builds a fresh object instead of loading the row, so every column is overwritten
			' with the parameters given. Callers must pass the current values of any columns they
			' do not mean to change.
			Dim item As New HabilitacaoLicenciaturaDisciplina()
		
				' The key decides which row the update targets; an id that matches no row leaves
				' the table unchanged.
				item.Pk_HabilitacaoLicenciaturaDisciplina = varPk_HabilitacaoLicenciaturaDisciplina
				
				item.Fk_HabilitacaoLicenciatura = varFk_HabilitacaoLicenciatura
				
				item.Fk_Disciplina = varFk_Disciplina
				
				item.NomeDisciplina = varNomeDisciplina
				
				item.NotaFinal = varNotaFinal
				
				item.Ects = varEcts
				
				item.Ordem = varOrdem
				
				item.RegistoManual = varRegistoManual
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
				item.DeletedOn = varDeletedOn
				
				item.DeletedBy = varDeletedBy
				
			' The constructor marked the object new. Clearing IsNew after the fields are set makes
			' Save issue an update against varPk_HabilitacaoLicenciaturaDisciplina instead of an
			' insert.
			item.IsNew = False
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region


		#End Region

		#Region "Typed Columns"

        
        ''' <summary>
        ''' The typed column accessors index Schema.Columns by position, matching the Add order in
        ''' GetTableSchema, from 0 for the primary key to 13 for DeletedBy.
        ''' </summary>
        Public Shared ReadOnly Property Pk_HabilitacaoLicenciaturaDisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property      
        
        Public Shared ReadOnly Property Fk_HabilitacaoLicenciaturaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property      
        
        Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property      
        
        Public Shared ReadOnly Property NomeDisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property      
        
        Public Shared ReadOnly Property NotaFinalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property      
        
        ''' <summary>
        ''' Index 5 is the ECTS column, the sixth one added in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property EctsColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property      
        
        Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property      
        
        Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property      
        
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property      
        
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property      
        
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property      
        
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property      
        
        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property      
        
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property      
        
        #End Region	
    
        #Region "Columns Struct"
        ''' <summary>
        ''' The shared string fields hold the exact database column names used as keys by every
        ''' property getter and setter. They must stay identical to the ColumnName values set in
        ''' GetTableSchema.
        ''' </summary>
        Public Structure Columns
        
	        ''' <summary>
	        ''' A VB Structure must declare at least one instance member, and this field fills that
	        ''' requirement.
	        ''' </summary>
	        Dim x As Integer
		    Public Shared Pk_HabilitacaoLicenciaturaDisciplina As String = "PK_HabilitacaoLicenciaturaDisciplina"
    
    	    Public Shared Fk_HabilitacaoLicenciatura As String = "FK_HabilitacaoLicenciatura"
    
    	    Public Shared Fk_Disciplina As String = "FK_Disciplina"
    
    	    Public Shared NomeDisciplina As String = "NomeDisciplina"
    
    	    Public Shared NotaFinal As String = "NotaFinal"
    
    	    ''' <summary>
    	    ''' The upper-case ECTS matches the schema's ColumnName, not the spelling of the Ects
    	    ''' property.
    	    ''' </summary>
    	    Public Shared Ects As String = "ECTS"
    
    	    Public Shared Ordem As String = "Ordem"
    
    	    Public Shared RegistoManual As String = "RegistoManual"
    
    	    Public Shared CreatedOn As String = "CreatedOn"
    
    	    Public Shared CreatedBy As String = "CreatedBy"
    
    	    Public Shared ModifiedOn As String = "ModifiedOn"
    
    	    Public Shared ModifiedBy As String = "ModifiedBy"
    
    	    Public Shared DeletedOn As String = "DeletedOn"
    
    	    Public Shared DeletedBy As String = "DeletedBy"
    
        End Structure
        #End Region
    	
    End Class
End Namespace

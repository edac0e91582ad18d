' Maps the IGEFE_HorasExtras table in schema dbo onto a SubSonic active record, Igefe_HorasExtra,
' and adds an in-memory filter over a list of Igefe_HorasExtrasDetail items. The table schema is
' built once, on the first constructor call or the first read of Schema. It is then shared by
' every instance and registered with the data provider. The typed column properties read that
' schema by position, so the order in which GetTableSchema adds columns is part of the contract.
' Instance properties go through GetColumnValue and SetColumnValue, keyed by the names in the
' Columns structure, and nullable columns pair a placeholder-returning property with a HasValue
' flag. The shared Insert and Update methods fill a fresh record from their arguments and save it
' under the current web or thread user name.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
	'''<summary>
	''' Strongly-typed collection for the Igefe_HorasExtrasDetail class.
	'''</summary>
	<Serializable()> _
	Public Class Igefe_HorasExtrasDetailCollection
		Inherits ActiveList(Of Igefe_HorasExtrasDetail, Igefe_HorasExtrasDetailCollection)
		Public Sub New()

		End Sub


        ''' <summary>
        ''' Narrows the list in place to the items that satisfy every Equals condition in Wheres,
        ''' and returns the same instance rather than a copy. An item is dropped as soon as one
        ''' Equals condition fails. Conditions with any other comparison kind never remove anything.
        ''' With no Wheres the list comes back unchanged.
        ''' </summary>
        Public Function Filter() As Igefe_HorasExtrasDetailCollection
            ' Walks from the last index down to 0 so that removing item i only shifts entries that
            ' were already visited. With Count = 3 the loop visits indexes 2, 1 and 0, and
            ' deleting index 2 leaves indexes 1 and 0 where they were.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Igefe_HorasExtrasDetail = Me(i)
                ' Each Where is checked in turn against the same item until one of them causes
                ' removal.
                For Each col As Where In Wheres
                    Dim removeItem As Boolean = False
                    ' The property is looked up by the condition's column name among public
                    ' instance properties, ignoring case, so a condition on "uo" would match a
                    ' property named Uo. The result is a PropertyInfo despite the variable's name.
                    Dim colValue As Object = item.GetType.GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    ' Only readable properties are compared. A write-only match leaves removeItem
                    ' False, so the item is kept.
                    If colValue.CanRead Then
                        Dim value As Object = colValue.GetValue(item, Nothing)

                        ' Only SubSonic.Comparison.Equals is evaluated here. Other comparison
                        ' kinds fall through the Select and never mark the item for removal.
                        Select Case col.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals treats two Nothing values as equal and compares
                                ' boxed values by type as well as by value. A property holding
                                ' Integer 5 therefore does not equal a parameter of Long 5, and
                                ' that item is removed.
                                If Not Object.Equals(value, col.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    If removeItem Then
                        ' Removal is by item, not by index. Because the loop runs backwards, index
                        ' i is still valid for the next iteration at i - 1.
                        [Remove](item)
                        ' Stops checking further Wheres once the item is gone, so a second failing
                        ' condition cannot try to remove it again.
                        Exit For
                    End If
                Next
            Next
            ' Returns the filtered collection itself, so calls can be chained and the caller's
            ' original list is changed.
            Return Me
        End Function

	End Class
	''' <summary>
	''' An object representation of the 'Igefe_HorasExtras' table
	''' </summary>
    <Serializable()> _
	Public Class Igefe_HorasExtra
		Inherits ActiveRecord(Of Igefe_HorasExtra)
		''' <summary>
		''' Creates a new <see cref="Igefe_HorasExtra" /> instance.
		''' </summary>
        Public Sub New()
			' The schema must exist before defaults are applied or values set, because both work
			' through the shared table definition.
			SetSQLProps()
			InitSetDefaults()
            ' Flags the record as new, so a later Save inserts a row instead of updating one.
            MarkNew()
		End Sub

		''' <summary>
		''' Builds a new record. When useDatabaseDefaults is True it takes the database-side
		''' defaults through ForceDefaults. When it is False no defaults are applied, unlike the
		''' parameterless constructor, which calls SetDefaults.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
		End Sub

        ''' <summary>
        ''' Wraps SetDefaults so the loading constructors and the parameterless one apply defaults
        ''' the same way before any values are loaded or set.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub
        ''' <summary>
        ''' Builds a record and fills it from the row whose primary key equals keyID. Defaults are
        ''' applied first and then overwritten by whatever LoadByKey reads.
        ''' </summary>
        Public Sub New(keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub
        ''' <summary>
        ''' Builds a record and fills it from the row where columnName equals columnValue. The
        ''' column name should be one of the strings in the Columns structure.
        ''' </summary>
        Public Sub New(columnName As String, columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared entry point that each constructor and the Schema property use to make sure the
        ''' table definition exists before any column access.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Lazily builds the schema when BaseSchema is still Nothing. Typed column properties,
        ''' CreateQuery and the constructors can therefore be used in any order without a prior
        ''' setup call.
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
            ' The IsSchemaInitialized guard makes the build run only once per type, so repeated
            ' constructor calls reuse the same shared definition and register it with the provider
            ' only once.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tblSchema = New TableSchema.Table("IGEFE_HorasExtras", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                tblSchema.Columns = New TableSchema.TableColumnCollection()
                tblSchema.SchemaName = "dbo"
                'Columns

#Region " Columns "
' Columns
                Dim colvarPkIGEFEHorasExtras As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Column names set here are the database names. They must equal the strings in the
                ' Columns structure, because property access looks columns up by those names.
                colvarPkIGEFEHorasExtras.ColumnName = "PK_IGEFEHorasExtras"
                colvarPkIGEFEHorasExtras.DataType = DbType.Int32
                colvarPkIGEFEHorasExtras.MaxLength = 0
                ' The key is generated by the database, so Insert never sets it and Update
                ' supplies it only to identify the row.
                colvarPkIGEFEHorasExtras.AutoIncrement = True
                colvarPkIGEFEHorasExtras.IsNullable = False
                colvarPkIGEFEHorasExtras.IsPrimaryKey = True
                colvarPkIGEFEHorasExtras.IsForeignKey = False
                colvarPkIGEFEHorasExtras.IsReadOnly = False
                tblSchema.Columns.Add(colvarPkIGEFEHorasExtras)

                ' Fk_Pessoal is added second, giving it index 1, which Fk_PessoalColumn relies on.
                ' It is not flagged as a foreign key in this schema.
                Dim colvarFkPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarFkPessoal.ColumnName = "Fk_Pessoal"
                colvarFkPessoal.DataType = DbType.Int32
                colvarFkPessoal.MaxLength = 0
                colvarFkPessoal.AutoIncrement = False
                colvarFkPessoal.IsNullable = True
                colvarFkPessoal.IsPrimaryKey = False
                colvarFkPessoal.IsForeignKey = False
                colvarFkPessoal.IsReadOnly = False
                tblSchema.Columns.Add(colvarFkPessoal)

                Dim colvarUo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarUo.ColumnName = "UO"
                colvarUo.DataType = DbType.AnsiString
                ' String columns are declared as AnsiString with a maximum length. UO and NIF
                ' allow 50 characters, Nome 255, IBAN and SWIFT 100, and the audit user columns
                ' 250.
                colvarUo.MaxLength = 50
                colvarUo.AutoIncrement = False
                colvarUo.IsNullable = True
                colvarUo.IsPrimaryKey = False
                colvarUo.IsForeignKey = False
                colvarUo.IsReadOnly = False
                tblSchema.Columns.Add(colvarUo)

                Dim colvarNif As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarNif.ColumnName = "NIF"
                colvarNif.DataType = DbType.AnsiString
                colvarNif.MaxLength = 50
                colvarNif.AutoIncrement = False
                colvarNif.IsNullable = True
                colvarNif.IsPrimaryKey = False
                colvarNif.IsForeignKey = False
                colvarNif.IsReadOnly = False
                tblSchema.Columns.Add(colvarNif)

                Dim colvarNome As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarNome.ColumnName = "Nome"
                colvarNome.DataType = DbType.AnsiString
                colvarNome.MaxLength = 255
                colvarNome.AutoIncrement = False
                colvarNome.IsNullable = True
                colvarNome.IsPrimaryKey = False
                colvarNome.IsForeignKey = False
                colvarNome.IsReadOnly = False
                tblSchema.Columns.Add(colvarNome)

                Dim colvarIban As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarIban.ColumnName = "IBAN"
                colvarIban.DataType = DbType.AnsiString
                colvarIban.MaxLength = 100
                colvarIban.AutoIncrement = False
                colvarIban.IsNullable = True
                colvarIban.IsPrimaryKey = False
                colvarIban.IsForeignKey = False
                colvarIban.IsReadOnly = False
                tblSchema.Columns.Add(colvarIban)

                Dim colvarSwift As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarSwift.ColumnName = "SWIFT"
                colvarSwift.DataType = DbType.AnsiString
                colvarSwift.MaxLength = 100
                colvarSwift.AutoIncrement = False
                colvarSwift.IsNullable = True
                colvarSwift.IsPrimaryKey = False
                colvarSwift.IsForeignKey = False
                colvarSwift.IsReadOnly = False
                tblSchema.Columns.Add(colvarSwift)

                ' TotalAPagar is stored as Double, index 7. A null in the database reads back as 0
                ' through the TotalAPagar property.
                Dim colvarTotalAPagar As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarTotalAPagar.ColumnName = "TotalAPagar"
                colvarTotalAPagar.DataType = DbType.Double
                colvarTotalAPagar.MaxLength = 0
                colvarTotalAPagar.AutoIncrement = False
                colvarTotalAPagar.IsNullable = True
                colvarTotalAPagar.IsPrimaryKey = False
                colvarTotalAPagar.IsForeignKey = False
                colvarTotalAPagar.IsReadOnly = False
                tblSchema.Columns.Add(colvarTotalAPagar)

                Dim colvarAtualizouIBAN As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarAtualizouIBAN.ColumnName = "AtualizouIBAN"
                ' AtualizouIBAN is a nullable Boolean, index 8. A null is reported as False by the
                ' property, so use AtualizouIBANHasValue to tell empty from False.
                colvarAtualizouIBAN.DataType = DbType.Boolean
                colvarAtualizouIBAN.MaxLength = 0
                colvarAtualizouIBAN.AutoIncrement = False
                colvarAtualizouIBAN.IsNullable = True
                colvarAtualizouIBAN.IsPrimaryKey = False
                colvarAtualizouIBAN.IsForeignKey = False
                colvarAtualizouIBAN.IsReadOnly = False
                tblSchema.Columns.Add(colvarAtualizouIBAN)

                Dim colvarFkVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarFkVencimento.ColumnName = "FK_Vencimento"
                colvarFkVencimento.DataType = DbType.Int32
                colvarFkVencimento.MaxLength = 0
                colvarFkVencimento.AutoIncrement = False
                colvarFkVencimento.IsNullable = True
                colvarFkVencimento.IsPrimaryKey = False
                colvarFkVencimento.IsForeignKey = False
                colvarFkVencimento.IsReadOnly = False
                tblSchema.Columns.Add(colvarFkVencimento)

                ' Indexes 10 to 15 hold paired timestamp and user-name columns for creation,
                ' modification and deletion. All of them are nullable.
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                tblSchema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                tblSchema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                tblSchema.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarDeletedBy)

#End Region

                'Schema load
                BaseSchema = tblSchema
                'Add this table to the database
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("IGEFE_HorasExtras", tblSchema)
            End If
        End Sub

#Region " Custom Created "
        ''' <summary>
        ''' Returns a SubSonic Query bound to this table. Reading Schema here builds the table
        ''' definition if no instance has been created yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region


#Region " Columns "
        ''' <summary>
        ''' Primary key values come back through the generic getter as Integer with no nullable
        ''' handling, since the column is declared not nullable.
        ''' </summary>
        <XmlAttribute("Pk_IGEFEHorasExtras")>
        Public Property Pk_IGEFEHorasExtras() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_IGEFEHorasExtras)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_IGEFEHorasExtras, value)
            End Set
        End Property

        ''' <summary>
        ''' Nullable integer column exposed as Integer. The getter turns a database null into 0, so
        ''' a stored 0 and an empty value look the same here, and Fk_PessoalHasValue is the way to
        ''' tell them apart.
        ''' </summary>
        <XmlAttribute("Fk_Pessoal")>
        Public Property Fk_Pessoal() As Integer
            Get
                Dim ret As Integer
                Dim resultVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
                If (resultVal Is Nothing) Then
                    ret = 0
                Else
                    ' Assigning an Integer? to an Integer relies on Option Strict Off. It is
                    ' reached only when resultVal is not Nothing, so the conversion cannot fail.
                    ret = resultVal
                End If
                Return ret
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Pessoal, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports whether Fk_Pessoal holds a value, and is excluded from XML serialization because
        ''' it mirrors another column. Setting it to False writes a database null. Setting it to
        ''' True writes 0 only when the column is empty, and otherwise leaves the existing value
        ''' alone.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_PessoalHasValue() As Boolean
            Get
                Dim resultVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
                If resultVal Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim resultVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
                If value = False Then
                    ' Clearing writes Nothing, so the next save stores NULL and the Fk_Pessoal
                    ' getter reports 0.
                    SetColumnValue(Columns.Fk_Pessoal, Nothing)
                ElseIf value = True AndAlso resultVal Is Nothing Then
                    ' Turning the flag on only supplies a placeholder 0 when the column was empty.
                    ' If it already held 7, it stays 7.
                    SetColumnValue(Columns.Fk_Pessoal, 0)
                End If
            End Set
        End Property
        <XmlAttribute("Uo")>
        Public Property Uo() As String
            Get
                Return GetColumnValue(Of String)(Columns.Uo)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Uo, value)
            End Set
        End Property

        <XmlAttribute("Nif")>
        Public Property Nif() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nif)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Nif, value)
            End Set
        End Property

        <XmlAttribute("Nome")>
        Public Property Nome() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nome)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Nome, value)
            End Set
        End Property

        <XmlAttribute("Iban")>
        Public Property Iban() As String
            Get
                Return GetColumnValue(Of String)(Columns.Iban)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Iban, value)
            End Set
        End Property

        <XmlAttribute("Swift")>
        Public Property Swift() As String
            Get
                Return GetColumnValue(Of String)(Columns.Swift)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Swift, value)
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as Fk_Pessoal but for Double. An empty TotalAPagar reads as 0, and
        ''' TotalAPagarHasValue tells an empty value from a stored 0.0.
        ''' </summary>
        <XmlAttribute("TotalAPagar")>
        Public Property TotalAPagar() As Double
            Get
                Dim ret As Double
                Dim resultVal As Double? = GetColumnValue(Of Double?)(Columns.TotalAPagar)
                If (resultVal Is Nothing) Then
                    ret = 0
                Else
                    ret = resultVal
                End If
                Return ret
            End Get
            Set(value As Double)
                SetColumnValue(Columns.TotalAPagar, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property TotalAPagarHasValue() As Boolean
            Get
                Dim resultVal As Double? = GetColumnValue(Of Double?)(Columns.TotalAPagar)
                If resultVal Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim resultVal As Double? = GetColumnValue(Of Double?)(Columns.TotalAPagar)
                If value = False Then
                    ' Setting TotalAPagarHasValue to False stores NULL. Setting it to True on an
                    ' empty column stores 0, and on a set column changes nothing.
                    SetColumnValue(Columns.TotalAPagar, Nothing)
                ElseIf value = True AndAlso resultVal Is Nothing Then
                    SetColumnValue(Columns.TotalAPagar, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Nullable Boolean exposed as Boolean. An empty column reads as False, so
        ''' AtualizouIBANHasValue is needed to tell empty from a stored False.
        ''' </summary>
        <XmlAttribute("AtualizouIBAN")>
        Public Property AtualizouIBAN() As Boolean
            Get
                Dim ret As Boolean
                Dim resultVal As Boolean? = GetColumnValue(Of Boolean?)(Columns.AtualizouIBAN)
                If (resultVal Is Nothing) Then
                    ret = False
                Else
                    ret = resultVal
                End If
                Return ret
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.AtualizouIBAN, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property AtualizouIBANHasValue() As Boolean
            Get
                Dim resultVal As Boolean? = GetColumnValue(Of Boolean?)(Columns.AtualizouIBAN)
                If resultVal Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim resultVal As Boolean? = GetColumnValue(Of Boolean?)(Columns.AtualizouIBAN)
                If value = False Then
                    SetColumnValue(Columns.AtualizouIBAN, Nothing)
                ElseIf value = True AndAlso resultVal Is Nothing Then
                    ' Turning the flag on stores False as the placeholder, which the getter cannot
                    ' tell apart from a real False.
                    SetColumnValue(Columns.AtualizouIBAN, False)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Nullable integer with the same 0-for-empty rule as Fk_Pessoal, paired with
        ''' Fk_VencimentoHasValue.
        ''' </summary>
        <XmlAttribute("Fk_Vencimento")>
        Public Property Fk_Vencimento() As Integer
            Get
                Dim ret As Integer
                Dim resultVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
                If (resultVal Is Nothing) Then
                    ret = 0
                Else
                    ret = resultVal
                End If
                Return ret
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Vencimento, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property Fk_VencimentoHasValue() As Boolean
            Get
                Dim resultVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
                If resultVal Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim resultVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
                If value = False Then
                    SetColumnValue(Columns.Fk_Vencimento, Nothing)
                ElseIf value = True AndAlso resultVal Is Nothing Then
                    SetColumnValue(Columns.Fk_Vencimento, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' An empty CreatedOn reads as 1 January 1900 instead of throwing. Callers that compare
        ''' dates should check CreatedOnHasValue first, because that sentinel is also what the
        ''' HasValue setter writes.
        ''' </summary>
        <XmlAttribute("CreatedOn")>
        Public Property CreatedOn() As DateTime
            Get
                Dim ret As DateTime
                Dim resultVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If (resultVal Is Nothing) Then
                    ret = New DateTime(1900, 1, 1)
                Else
                    ret = resultVal
                End If
                Return ret
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property CreatedOnHasValue() As Boolean
            Get
                Dim resultVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If resultVal Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim resultVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If value = False Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value = True AndAlso resultVal Is Nothing Then
                    ' Turning CreatedOnHasValue on for an empty column stores the 1900-01-01
                    ' sentinel, which the getter then returns as if it were a real date.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        <XmlAttribute("CreatedBy")>
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' ModifiedOn follows the CreatedOn rule: a null reads as 1900-01-01 and ModifiedOnHasValue
        ''' separates the two cases.
        ''' </summary>
        <XmlAttribute("ModifiedOn")>
        Public Property ModifiedOn() As DateTime
            Get
                Dim ret As DateTime
                Dim resultVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If (resultVal Is Nothing) Then
                    ret = New DateTime(1900, 1, 1)
                Else
                    ret = resultVal
                End If
                Return ret
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Dim resultVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If resultVal Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim resultVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If value = False Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value = True AndAlso resultVal Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        <XmlAttribute("ModifiedBy")>
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' DeletedOn follows the CreatedOn rule. A record with no DeletedOn reads as 1900-01-01, so
        ''' test DeletedOnHasValue rather than the date.
        ''' </summary>
        <XmlAttribute("DeletedOn")>
        Public Property DeletedOn() As DateTime
            Get
                Dim ret As DateTime
                Dim resultVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                If (resultVal Is Nothing) Then
                    ret = New DateTime(1900, 1, 1)
                Else
                    ret = resultVal
                End If
                Return ret
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property DeletedOnHasValue() As Boolean
            Get
                Dim resultVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                If resultVal Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim resultVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                If value = False Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value = True AndAlso resultVal Is Nothing Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        <XmlAttribute("DeletedBy")>
        Public Property DeletedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property
#End Region


#Region " Typed Columns "

		''' <summary>
		''' Each typed column property returns Schema.Columns by position, so the indexes 0 to 15
		''' follow the order in which GetTableSchema adds the columns. Inserting or reordering a
		''' column there shifts every later index. Reading any of these properties builds the schema
		''' if needed.
		''' </summary>
		Public Shared ReadOnly Property Pk_IGEFEHorasExtrasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
        End Property

        Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        Public Shared ReadOnly Property UoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property IbanColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property SwiftColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property TotalAPagarColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property AtualizouIBANColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
		''' <summary>
		''' Index 10 is CreatedOn, the eleventh column added. Indexes 10 to 15 cover the six audit
		''' columns in the order they are declared.
		''' </summary>
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
                Return Schema.Columns(10)
			End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property



#End Region

		''' <summary>
		''' Holds the column-name strings used by every property getter and setter. Each value must
		''' equal the ColumnName given in GetTableSchema, including its case, such as
		''' "PK_IGEFEHorasExtras" and "FK_Vencimento", which differ from the matching field names.
		''' </summary>
		Public Structure Columns
            Public Shared Pk_IGEFEHorasExtras As String = "PK_IGEFEHorasExtras"
            Public Shared Fk_Pessoal As String = "Fk_Pessoal"
            Public Shared Uo As String = "UO"
            Public Shared Nif As String = "NIF"
            Public Shared Nome As String = "Nome"
            Public Shared Iban As String = "IBAN"
            Public Shared Swift As String = "SWIFT"
            Public Shared TotalAPagar As String = "TotalAPagar"
            Public Shared AtualizouIBAN As String = "AtualizouIBAN"
            Public Shared Fk_Vencimento As String = "FK_Vencimento"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
            Public x As Integer
		End Structure
		#Region "Custom Methods"
		''' <summary>
		''' Creates and saves a new row from the arguments. The parameters are not nullable, so this
		''' path always writes a value: 0 for the integer and Double columns, False for the flag,
		''' and whatever DateTime is passed, never NULL. The key is left for the database to
		''' generate.
		''' </summary>
		Public Shared Sub Insert(varFk_Pessoal As Integer, varUo As String, varNif As String, varNome As String, varIban As String, varSwift As String, varTotalAPagar As Double, varAtualizouIBAN As Boolean, varFk_Vencimento As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
			' The parameterless constructor applies defaults and marks the record as new, which
			' makes the Save below an insert.
			Dim item As New Igefe_HorasExtra()
            item.Fk_Pessoal = varFk_Pessoal
            item.Uo = varUo
            item.Nif = varNif
            item.Nome = varNome
            item.Iban = varIban
            item.Swift = varSwift
            item.TotalAPagar = varTotalAPagar
            item.AtualizouIBAN = varAtualizouIBAN
            item.Fk_Vencimento = varFk_Vencimento
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy

			' The saving user name comes from the web request's user when one is in progress, and
			' otherwise from the current thread's principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		''' <summary>
		''' Overwrites the row with key varPk_IGEFEHorasExtras without reading it first. Every
		''' non-key column is set from the arguments, so any column the caller does not mean to
		''' change must still be passed its current value.
		''' </summary>
		Public Shared Sub Update(varPk_IGEFEHorasExtras As Integer, varFk_Pessoal As Integer, varUo As String, varNif As String, varNome As String, varIban As String, varSwift As String, varTotalAPagar As Double, varAtualizouIBAN As Boolean, varFk_Vencimento As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
			Dim item As New Igefe_HorasExtra()
            item.Pk_IGEFEHorasExtras = varPk_IGEFEHorasExtras
            item.Fk_Pessoal = varFk_Pessoal
            item.Uo = varUo
            item.Nif = varNif
            item.Nome = varNome
            item.Iban = varIban
            item.Swift = varSwift
            item.TotalAPagar = varTotalAPagar
            item.AtualizouIBAN = varAtualizouIBAN
            item.Fk_Vencimento = varFk_Vencimento
            item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			' Clearing IsNew after the parameterless constructor has marked the record new turns
			' the Save into an update of the existing row instead of an insert.
			item.IsNew = False
			' Picks the user name for the save the same way Insert does: the web request's user
			' when available, otherwise the thread principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

#End Region

	End Class
End Namespace

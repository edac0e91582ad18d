' Pairs a collection type with an ActiveRecord mapping of the ME_Distritos table in schema dbo,
' using the provider SubSonicProviderInovarPessoal. The collection's Filter prunes items already
' in memory against the conditions held in the base list's wheres, reading each item's property by
' column name through reflection. The record class builds or reuses a shared schema in every
' constructor and exposes the four columns as properties keyed by the Columns structure. It also
' offers shared Insert and Update helpers that save under the current user name, and typed column
' accessors that index the schema by the order in which columns are added.
Option Strict Off
Option Explicit On
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the Me_Distrito class.
	''' </summary>
    <Serializable()> _
	Public Class Me_DistritoCollection
        Inherits ActiveList(Of Me_Distrito, Me_DistritoCollection)

#Region " RBA Filter "

        ''' <summary>
        ''' Removes from the loaded items every item that fails any Equals condition in wheres, then
        ''' returns the same list. Conditions with other comparison kinds never remove anything. For
        ''' example, with a single condition of CodDist equal to the String "01", an item whose
        ''' CodDist is "02" or Nothing is removed, while an item with "01" stays.
        ''' </summary>
        Public Function Filter() As Me_DistritoCollection
            ' Walks from the last index down, so removing the current item only shifts items that
            ' have already been checked.
            Dim i As Integer = Me.Count - 1
            Dim item As Me_Distrito
            Do While i >= 0
                item = Me(i)

                For Each w As Where In wheres
                    Dim removeItem As Boolean = False
                    ' The condition's column name is looked up by a case-insensitive match
                    ' against this class's property names.
                    Dim p As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    If p.CanRead Then
                        ' Object.Equals also requires the boxed types to match. An Integer
                        ' property of 5 compared with a ParameterValue of the String "5" counts as
                        ' unequal, and the item is removed.
                        Dim propValue As Object = p.GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case Comparison.Equals
                                If Not (Object.Equals(propValue, w.ParameterValue)) Then
                                    removeItem = True
                                End If
                                Exit Select
                        End Select
                    End If

                    If removeItem Then
                        Me.Remove(item)
                        ' One failing condition is enough, so the remaining conditions are skipped
                        ' for this item.
                        Exit For
                    End If
                Next

                i -= 1
            Loop

            Return Me 'makes it chainable
        End Function


#End Region

	End Class

	''' <summary>
	''' This is an ActiveRecord class which wraps the ME_Distritos table.
	''' </summary>
    <Serializable()> _
	Public Class Me_Distrito
        Inherits ActiveRecord(Of Me_Distrito)

#Region " Constructors "

        ''' <summary>
        ''' New blank record: schema, then defaults, then MarkNew, so the first Save inserts a row.
        ''' </summary>
        Public Sub New()
            ' Call Sub SetSQLProps() To Initialize the Class, or do it manually
            ' by editing/pasting the code from SetSQLProps below here.

            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' SetDefaults is skipped on this path. Passing False leaves every column without defaults,
        ''' and passing True applies ForceDefaults instead.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)

            ' Call Sub SetSQLProps() To Initialize the Class, or do it manually
            ' by editing/pasting the code from SetSQLProps below here.

            SetSQLProps()

            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Shared by the three constructors that apply default values.
        ''' </summary>
        Private Sub InitSetDefaults()

            SetDefaults()

        End Sub

        ''' <summary>
        ''' Looks up an existing district by primary key after defaults are set, so the loaded
        ''' values replace the defaults. MarkNew is not called here.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)

            ' Call Sub SetSQLProps() To Initialize the Class, or do it manually
            ' by editing/pasting the code from SetSQLProps below here.

            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Looks up a record by a named column, for example Columns.CodDist with a district code.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)

            ' Call Sub SetSQLProps() To Initialize the Class, or do it manually
            ' by editing/pasting the code from SetSQLProps below here.

            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region " Schema and Query Accessor  "

		''' <summary>
		''' Called by every constructor and by the Schema getter; repeated calls are cheap because
		''' GetTableSchema returns at once after the first build.
		''' </summary>
		Protected Shared Sub SetSQLProps()

			GetTableSchema()

		End Sub

		''' <summary>
		''' Triggers schema creation on first use when BaseSchema is Nothing, which static callers
		''' such as CreateQuery rely on.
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

			' Builds and registers the table definition only once per schema initialization.
			If Not IsSchemaInitialized Then 

			' The provider name here must match the one used for AddSchema below.
			Dim schemaTable As TableSchema.Table = New TableSchema.Table("ME_Distritos", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            schemaTable.Columns = New TableSchema.TableColumnCollection
			schemaTable.SchemaName = "dbo" 

			'columns
            Dim Pk_MEDistrito As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            Pk_MEDistrito.ColumnName = "PK_MEDistrito"
            Pk_MEDistrito.DataType = DbType.Int32
            Pk_MEDistrito.MaxLength = 0
            ' Identity key: the database fills it on insert, and Update passes it to target the
            ' row.
            Pk_MEDistrito.AutoIncrement = True
            Pk_MEDistrito.IsNullable = False
            Pk_MEDistrito.IsPrimaryKey = True
            Pk_MEDistrito.IsForeignKey = False
            Pk_MEDistrito.IsReadOnly = False
            schemaTable.Columns.Add(Pk_MEDistrito)

            Dim CodDist As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            CodDist.ColumnName = "CodDist"
            ' The three text columns are nullable non-Unicode strings of up to 255 characters.
            CodDist.DataType = DbType.AnsiString
            CodDist.MaxLength = 255
            CodDist.AutoIncrement = False
            CodDist.IsNullable = True
            CodDist.IsPrimaryKey = False
            CodDist.IsForeignKey = False
            CodDist.IsReadOnly = False
            schemaTable.Columns.Add(CodDist)

            Dim Distrito As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            Distrito.ColumnName = "Distrito"
            Distrito.DataType = DbType.AnsiString
            Distrito.MaxLength = 255
            Distrito.AutoIncrement = False
            Distrito.IsNullable = True
            Distrito.IsPrimaryKey = False
            Distrito.IsForeignKey = False
            Distrito.IsReadOnly = False
            schemaTable.Columns.Add(Distrito)

            Dim DistritoAscii As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            DistritoAscii.ColumnName = "DistritoAscii"
            DistritoAscii.DataType = DbType.AnsiString
            DistritoAscii.MaxLength = 255
            DistritoAscii.AutoIncrement = False
            DistritoAscii.IsNullable = True
            DistritoAscii.IsPrimaryKey = False
            DistritoAscii.IsForeignKey = False
            DistritoAscii.IsReadOnly = False
            schemaTable.Columns.Add(DistritoAscii)

			' After this assignment the Schema getter stops rebuilding, and the provider can look
			' the table up by name.
			BaseSchema = schemaTable
			DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("ME_Distritos", schemaTable)
			End If
		End Sub

		Public Shared Function CreateQuery() As Query
			' Goes through Schema so the table definition exists before the query is built.
			Return New Query(Schema)
		End Function

#End Region

#Region " Props "

        ''' <summary>
        ''' The property name differs in case from the stored column name "PK_MEDistrito"; the
        ''' case-insensitive lookup in Filter still matches it.
        ''' </summary>
        <XmlAttribute("Pk_MEDistrito")> _
        Public Property [Pk_MEDistrito]() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_MEDistrito)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_MEDistrito, value)
            End Set
        End Property

        <XmlAttribute("CodDist")> _
        Public Property [CodDist]() As String
            Get
                Return GetColumnValue(Of String)(Columns.CodDist)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CodDist, value)
            End Set
        End Property

        <XmlAttribute("Distrito")> _
        Public Property [Distrito]() As String
            Get
                Return GetColumnValue(Of String)(Columns.Distrito)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Distrito, value)
            End Set
        End Property

        <XmlAttribute("DistritoAscii")> _
        Public Property [DistritoAscii]() As String
            Get
                Return GetColumnValue(Of String)(Columns.DistritoAscii)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DistritoAscii, value)
            End Set
        End Property

#End Region

#Region " Shared Methods "

        ''' <summary>
        ''' Inserts a new district, leaving the identity key to the database. The name given to Save
        ''' is the web request's user when HttpContext.Current exists, and the thread principal's
        ''' name otherwise.
        ''' </summary>
        Public Shared Sub Insert(ByVal varCodDist As String, ByVal varDistrito As String, ByVal varDistritoAscii As String)

            Dim item As New Me_Distrito()

            item.CodDist = varCodDist

            item.Distrito = varDistrito

            item.DistritoAscii = varDistritoAscii

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        ''' <summary>
        ''' Writes the given values to the row with key varPk_MEDistrito without loading it first,
        ''' so the record carries only these arguments.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_MEDistrito As Integer, ByVal varCodDist As String, ByVal varDistrito As String, ByVal varDistritoAscii As String)
            Dim item As New Me_Distrito()
            item.Pk_MEDistrito = varPk_MEDistrito
            item.CodDist = varCodDist
            item.Distrito = varDistrito
            item.DistritoAscii = varDistritoAscii
            ' Undoes the constructor's MarkNew so that Save updates the existing row instead of
            ' inserting a new one.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region " Typed Columns "

        ''' <summary>
        ''' Positions 0 to 3 match the order of the Add calls in GetTableSchema; changing that order
        ''' silently changes what these return.
        ''' </summary>
        Public Shared ReadOnly Property [Pk_MEDistritoColumn]() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property [CodDistColumn]() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property [DistritoColumn]() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property [DistritoAsciiColumn]() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

#End Region

#Region " Columns Struct "

        ''' <summary>
        ''' Column name strings shared by the properties and the name-and-value constructor. The
        ''' instance field x satisfies the rule that a Visual Basic structure needs at least one
        ''' instance member.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Pk_MEDistrito As String = "PK_MEDistrito"
            Public Shared CodDist As String = "CodDist"
            Public Shared Distrito As String = "Distrito"
            Public Shared DistritoAscii As String = "DistritoAscii"
        End Structure

#End Region

    End Class
End Namespace

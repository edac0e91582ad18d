' Maps the dbo.C_Modulos_AprenderComAutonomia table onto a SubSonic active record, with a list
' type for sets of these records. A row holds an auto-increment key, an optional Unicode
' Designacao of up to 250 characters, and an optional Double CargaHoraria. The schema is built
' once into the shared BaseSchema and registered with the SubSonicProviderEFA provider before
' constructors, Schema or CreateQuery use it. Because CargaHoraria is nullable but exposed as a
' plain Double, a companion CargaHorariaHasValue property reports and controls whether the column
' is null. Insert and Update save under the caller's identity name.
Option Strict Off
Option Explicit On
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Namespace LorroTix.DALEducacaoFormacaoAdultos
    ''' <summary>
    ''' Controller class for C_Modulos_AprenderComAutonomia
    ''' </summary>
    <System.Serializable()> _
    Public Class Modulos_AprenderComAutonomiaCollection
        Inherits ActiveList(Of Modulos_AprenderComAutonomia, Modulos_AprenderComAutonomiaCollection)
        Public Sub New()
        End Sub


        ''' <summary>
        ''' Removes from this same list, and returns, every loaded item failing an Equals where
        ''' clause; other comparisons are ignored. ColumnName must match a readable public property
        ''' name. Example: rows with CargaHoraria 0, null and 3 and a clause CargaHoraria = 0.0 keep
        ''' both the 0 row and the null row, because the property returns 0 for null. An Integer 0
        ''' clause removes all three, since a boxed Integer never equals a boxed Double.
        ''' </summary>
        Public Function Filter() As Modulos_AprenderComAutonomiaCollection
            ' Goes from the last index down so removals do not move items not yet checked.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Modulos_AprenderComAutonomia = Me(i)
                For Each whereClause As Where In Me.wheres
                    ' Fresh for each clause; the first failure removes the item, and Exit For ends
                    ' the clause loop for it.
                    Dim removeItem As Boolean = False
                    Dim prop = item.GetType.GetProperty(whereClause.ColumnName)
                    If prop.CanRead Then
                        Dim val = prop.GetValue(item, Nothing)
                        Select Case whereClause.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, whereClause.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function


    End Class

    ''' <summary>
    ''' Active Record object for C_Modulos_AprenderComAutonomia
    ''' </summary>
    <System.Serializable()> _
    Public Class Modulos_AprenderComAutonomia
        Inherits ActiveRecord(Of Modulos_AprenderComAutonomia)
        #Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds the schema before SetDefaults and MarkNew so the column list is ready for the
        ''' new, unsaved record.
        ''' </summary>
        Public Sub New()
            Me.SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' SetDefaults is skipped here; ForceDefaults runs only when useDatabaseDefaults is True,
        ''' and the record is marked new regardless.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
            Me.SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        Private Sub InitSetDefaults()
            Me.SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose Pk_Modulo_AprenderComAutonomia equals keyID.
        ''' </summary>
        Public Sub New(keyID As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        Public Sub New(columnName As String, columnValue As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        #End Region

        #Region "Schema and Query Accessor"

        ''' <summary>
        ''' Builds the schema on first access when no constructor has, so shared members work
        ''' without an instance.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If (BaseSchema Is Nothing) Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property
        ''' <summary>
        ''' Executes only while IsSchemaInitialized is False and stores the table in BaseSchema.
        ''' Columns go in as key, Designacao, CargaHoraria, matching the positions 0 to 2 read by
        ''' the accessors at the end.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("C_Modulos_AprenderComAutonomia", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_Modulo_AprenderComAutonomia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_Modulo_AprenderComAutonomia.ColumnName = "Pk_Modulo_AprenderComAutonomia"
                colvarPk_Modulo_AprenderComAutonomia.DataType = DbType.Int32
                colvarPk_Modulo_AprenderComAutonomia.MaxLength = 0
                colvarPk_Modulo_AprenderComAutonomia.AutoIncrement = True
                colvarPk_Modulo_AprenderComAutonomia.IsNullable = False
                colvarPk_Modulo_AprenderComAutonomia.IsPrimaryKey = True
                colvarPk_Modulo_AprenderComAutonomia.IsForeignKey = False
                colvarPk_Modulo_AprenderComAutonomia.IsReadOnly = False
                schema.Columns.Add(colvarPk_Modulo_AprenderComAutonomia)

                Dim colvarDesignacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDesignacao.ColumnName = "Designacao"
                ' DbType.String with MaxLength 250, unlike the AnsiString text columns of
                ' C_Modulo.
                colvarDesignacao.DataType = DbType.String
                colvarDesignacao.MaxLength = 250
                colvarDesignacao.AutoIncrement = False
                colvarDesignacao.IsNullable = True
                colvarDesignacao.IsPrimaryKey = False
                colvarDesignacao.IsForeignKey = False
                colvarDesignacao.IsReadOnly = False
                schema.Columns.Add(colvarDesignacao)

                Dim colvarCargaHoraria As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCargaHoraria.ColumnName = "CargaHoraria"
                ' Nullable Double, which is why the property below reads it as Double? and adds
                ' CargaHorariaHasValue.
                colvarCargaHoraria.DataType = DbType.Double
                colvarCargaHoraria.MaxLength = 0
                colvarCargaHoraria.AutoIncrement = False
                colvarCargaHoraria.IsNullable = True
                colvarCargaHoraria.IsPrimaryKey = False
                colvarCargaHoraria.IsForeignKey = False
                colvarCargaHoraria.IsReadOnly = False
                schema.Columns.Add(colvarCargaHoraria)

                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderEFA").AddSchema("C_Modulos_AprenderComAutonomia", schema)
            End If
        End Sub

        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

        #End Region

        #Region "Props"

          
        <XmlAttribute("Pk_Modulo_AprenderComAutonomia")> _
        Public Property Pk_Modulo_AprenderComAutonomia() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Modulo_AprenderComAutonomia)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_Modulo_AprenderComAutonomia, value)
            End Set
        End Property
          
        <XmlAttribute("Designacao")> _
        Public Property Designacao() As String
            Get
                Return GetColumnValue(Of String)(Columns.Designacao)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Designacao, value)
            End Set
        End Property
          
        <XmlAttribute("CargaHoraria")> _
        Public Property CargaHoraria() As Double
            Get
                ' Reads the column as Double? so a null column does not have to be converted to
                ' Double.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.CargaHoraria)
                ' CType(Nothing, Double) is 0, so a null column reads as 0.0 and a stored 2.5
                ' reads as 2.5. A null and a stored 0 look the same here; only
                ' CargaHorariaHasValue tells them apart.
                Return If(result IsNot Nothing, result.Value, CType(Nothing, Double))
            End Get
            Set(value As Double)
                SetColumnValue(Columns.CargaHoraria, value)
            End Set
        End Property

        ''' <summary>
        ''' Kept out of XML serialization with XmlIgnore; it only reflects whether CargaHoraria is
        ''' null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CargaHorariaHasValue() As Boolean
            Get
                Dim x As Double? = GetColumnValue(Of Double?)(Columns.CargaHoraria)
                Return If(x Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim x As Double? = GetColumnValue(Of Double?)(Columns.CargaHoraria)
                ' Setting False writes Nothing, making the column null, so CargaHoraria then reads
                ' as 0.
                If value = False Then
                    SetColumnValue(Columns.CargaHoraria, Nothing)
                Else
                    ' Setting True leaves an existing value untouched and only turns a null into
                    ' 0, after which HasValue reads True.
                    If value And x Is Nothing Then
                        SetColumnValue(Columns.CargaHoraria, 0)
                    End If
                End If
            End Set
        End Property


        #End Region


        #Region ".ctors and Default Settings"


        #End Region

        #Region "Insert an item"

        ''' <summary>
        ''' varCargaHoraria is a non-nullable Double, so rows created here always have a
        ''' CargaHoraria; a null needs CargaHorariaHasValue = False on a record before saving.
        ''' </summary>
        Public Shared Sub Insert(varDesignacao As String, varCargaHoraria As Double)
            Dim item As New Modulos_AprenderComAutonomia()

            item.Designacao = varDesignacao

            item.CargaHoraria = varCargaHoraria


            ' The name passed to Save is the web request's user when an HttpContext exists,
            ' otherwise the current thread principal's name.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        #End Region

        #Region "Update an item"

        ''' <summary>
        ''' Overwrites both data columns of the row with this key without loading it. CargaHoraria
        ''' always gets the given Double, so an existing null becomes a value.
        ''' </summary>
        Public Shared Sub Update(varPk_Modulo_AprenderComAutonomia As Integer, varDesignacao As String, varCargaHoraria As Double)
            Dim item As New Modulos_AprenderComAutonomia()

            item.Pk_Modulo_AprenderComAutonomia = varPk_Modulo_AprenderComAutonomia

            item.Designacao = varDesignacao

            item.CargaHoraria = varCargaHoraria

            ' Marking the record not new makes Save update the existing row rather than insert
            ' one.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        #End Region

        #Region "Schema Accessor"

        ''' <summary>
        ''' These accessors index Schema.Columns by the Add order in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_Modulo_AprenderComAutonomiaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        Public Shared ReadOnly Property CargaHorariaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
#End Region

        #Region "Columns Struct"
        ''' <summary>
        ''' Values equal the schema column names and the property names, which Filter relies on when
        ''' it looks properties up by a clause's ColumnName.
        ''' </summary>
        Public Structure Columns
        Public x As Integer
        Public Shared Pk_Modulo_AprenderComAutonomia As String = "Pk_Modulo_AprenderComAutonomia"
        Public Shared Designacao As String = "Designacao"
        Public Shared CargaHoraria As String = "CargaHoraria"
        End Structure

        #End Region


    End Class
End Namespace

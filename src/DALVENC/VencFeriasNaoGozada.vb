' Maps each row of the dbo.VencFeriasNaoGozadas table to a SubSonic ActiveRecord object through
' the provider named "SubSonicProviderVencimentosP", and pairs it with a typed list class for sets
' of rows. The table schema is built once, on demand, by GetTableSchema. It is then kept in the
' shared BaseSchema and registered with the provider, and every constructor, Schema, CreateQuery
' and the column accessors reach it that way. Each property reads or writes a column by the name
' held in the Columns structure. Nullable numeric columns appear both as a plain value and as a
' HasValue flag. The shared Insert and Update build a record and save it under the current user's
' name.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALVENC
	''' <summary>
    ''' Strongly-typed collection for the VencFeriasNaoGozada class.
    ''' </summary>
    <Serializable()> _
    Partial Public Class VencFeriasNaoGozadaCollection
        Inherits ActiveList(Of VencFeriasNaoGozada, VencFeriasNaoGozadaCollection)
	    ''' <summary>
	    ''' Needs no set-up of its own; loading, iterating and saving rows come from the ActiveList
	    ''' base.
	    ''' </summary>
	    Public Sub New()
		End Sub
	End Class


    ''' <summary>
    ''' This is an ActiveRecord class which wraps the VencFeriasNaoGozadas table.
    ''' </summary>
    <Serializable()> _
    Public Class VencFeriasNaoGozada
        Inherits ActiveRecord(Of VencFeriasNaoGozada)
#Region "Default Settings"
        ''' <summary>
        ''' Applies the base class's SetDefaults to a fresh record; only the constructors that take
        ''' no useDatabaseDefaults flag call it.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub
#End Region
#Region "Constructors"
        Public Sub New()
            
            ' Ensures the table schema is built before the defaults and the new-record flag touch
            ' any column metadata.
            SetSQLProps()
            InitSetDefaults()
            ' Flags the object as new, so a later Save inserts a row rather than updating one;
            ' Update below clears this flag to get the opposite.
            MarkNew()
        End Sub
        

        ''' <summary>
        ''' With True, ForceDefaults fills columns from database defaults; with False, no defaults
        ''' are applied at all, because unlike the other constructors this one skips
        ''' InitSetDefaults.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            
            SetSQLProps()

            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub
		
		
        ''' <summary>
        ''' Loads the row whose primary key (ID) equals keyID; the object is not marked new, so Save
        ''' updates that row.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

		
        ''' <summary>
        ''' Loads by any single column, for example columnName Columns.Mes with columnValue 3.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor and the Schema getter call this, and it is cheap on repeat calls
        ''' because GetTableSchema returns at once when the schema is already initialised.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Builds the schema lazily on first use, so shared callers such as CreateQuery or the
        ''' column accessors work before any instance exists.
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
		    
            ' Keeps the column list from being rebuilt or registered twice with the provider.
            If (Not IsSchemaInitialized)Then
                ' This provider name must match the one used to register the schema below, or
                ' queries will not find the table.
                Dim dataprovider as DataProvider = DataService.GetInstance("SubSonicProviderVencimentosP")
                'Schema declaration
                Dim schema As New TableSchema.Table("VencFeriasNaoGozadas", TableType.Table,dataprovider)
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarId As New TableSchema.TableColumn(schema)
                ' ID is the auto-increment, non-nullable primary key, so Insert leaves it unset
                ' and Update needs it to pick the row.
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                colvarId.AutoIncrement = True
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False

                ' Order of Add calls fixes the column indexes: ID is 0, then 1 to 7 in the order
                ' below, which IdColumn through NumeroDeDiasColumn rely on.
                schema.Columns.Add(colvarId)

                Dim colvarIDVencimento As New TableSchema.TableColumn(schema)
                colvarIDVencimento.ColumnName = "IDVencimento"
                colvarIDVencimento.DataType = DbType.Int32
                colvarIDVencimento.MaxLength = 0
                colvarIDVencimento.AutoIncrement = False
                ' Nullable here is why the matching property reads a Nullable(Of Integer) and
                ' offers a HasValue companion.
                colvarIDVencimento.IsNullable = True
                colvarIDVencimento.IsPrimaryKey = False
                colvarIDVencimento.IsForeignKey = False
                colvarIDVencimento.IsReadOnly = False

                schema.Columns.Add(colvarIDVencimento)

                Dim colvarIDFuncionario As New TableSchema.TableColumn(schema)
                colvarIDFuncionario.ColumnName = "IDFuncionario"
                colvarIDFuncionario.DataType = DbType.Int32
                colvarIDFuncionario.MaxLength = 0
                colvarIDFuncionario.AutoIncrement = False
                colvarIDFuncionario.IsNullable = True
                colvarIDFuncionario.IsPrimaryKey = False
                colvarIDFuncionario.IsForeignKey = False
                colvarIDFuncionario.IsReadOnly = False

                schema.Columns.Add(colvarIDFuncionario)

                Dim colvarAnoCivil As New TableSchema.TableColumn(schema)
                colvarAnoCivil.ColumnName = "AnoCivil"
                colvarAnoCivil.DataType = DbType.Int32
                colvarAnoCivil.MaxLength = 0
                colvarAnoCivil.AutoIncrement = False
                colvarAnoCivil.IsNullable = True
                colvarAnoCivil.IsPrimaryKey = False
                colvarAnoCivil.IsForeignKey = False
                colvarAnoCivil.IsReadOnly = False

                schema.Columns.Add(colvarAnoCivil)

                Dim colvarMes As New TableSchema.TableColumn(schema)
                colvarMes.ColumnName = "Mes"
                colvarMes.DataType = DbType.Int32
                colvarMes.MaxLength = 0
                colvarMes.AutoIncrement = False
                colvarMes.IsNullable = True
                colvarMes.IsPrimaryKey = False
                colvarMes.IsForeignKey = False
                colvarMes.IsReadOnly = False

                schema.Columns.Add(colvarMes)

                Dim colvarValor As New TableSchema.TableColumn(schema)
                colvarValor.ColumnName = "Valor"
                ' Valor, ValorR and NumeroDeDias are doubles; MaxLength 0 marks no length limit
                ' for these numeric columns.
                colvarValor.DataType = DbType.Double
                colvarValor.MaxLength = 0
                colvarValor.AutoIncrement = False
                colvarValor.IsNullable = True
                colvarValor.IsPrimaryKey = False
                colvarValor.IsForeignKey = False
                colvarValor.IsReadOnly = False

                schema.Columns.Add(colvarValor)

                Dim colvarValorR As New TableSchema.TableColumn(schema)
                colvarValorR.ColumnName = "ValorR"
                colvarValorR.DataType = DbType.Double
                colvarValorR.MaxLength = 0
                colvarValorR.AutoIncrement = False
                colvarValorR.IsNullable = True
                colvarValorR.IsPrimaryKey = False
                colvarValorR.IsForeignKey = False
                colvarValorR.IsReadOnly = False

                schema.Columns.Add(colvarValorR)

                Dim colvarNumeroDeDias As New TableSchema.TableColumn(schema)
                colvarNumeroDeDias.ColumnName = "NumeroDeDias"
                colvarNumeroDeDias.DataType = DbType.Double
                colvarNumeroDeDias.MaxLength = 0
                colvarNumeroDeDias.AutoIncrement = False
                colvarNumeroDeDias.IsNullable = True
                colvarNumeroDeDias.IsPrimaryKey = False
                colvarNumeroDeDias.IsForeignKey = False
                colvarNumeroDeDias.IsReadOnly = False

                schema.Columns.Add(colvarNumeroDeDias)

				' Keeps the finished schema so later calls skip the build, and the next line
				' registers it under the table name for provider queries.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencFeriasNaoGozadas",schema)
            End If
        End Sub
        
        ''' <summary>
        ''' Going through Schema builds the table metadata if needed, so the query is always bound
        ''' to a complete column list.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"
          
        ''' <summary>
        ''' Id is the only non-nullable property, read directly as Integer with no HasValue
        ''' companion.
        ''' </summary>
        <XmlAttribute("Id")> _
        Public Property Id As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Id, value)
            End Set
        End Property
          
        <XmlAttribute("IDVencimento")> _
        Public Property IDVencimento As Integer
            Get
                ' A null column reads as 0, so 0 alone cannot tell "no value" from a real zero;
                ' check IDVencimentoHasValue for that.
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento).GetValueOrDefault()
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.IDVencimento, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False stores Nothing (a database null). Setting True stores 0 only if the column
        ''' is null now, and leaves an existing value unchanged. For example, with IDVencimento 7,
        ''' setting True keeps 7; with null, it becomes 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IDVencimentoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento).HasValue
            End Get
            Set(value As Boolean)
                Dim f As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
                If Not value Then
                    SetColumnValue(Columns.IDVencimento, Nothing)
                ElseIf value And Not f.HasValue Then
                    SetColumnValue(Columns.IDVencimento, 0)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' Same pattern as IDVencimento: null reads as 0, and IDFuncionarioHasValue tells the two
        ''' apart.
        ''' </summary>
        <XmlAttribute("IDFuncionario")> _
        Public Property IDFuncionario As Integer
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario).GetValueOrDefault()
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.IDFuncionario, value)
            End Set
        End Property
        ''' <summary>
        ''' Same rules as IDVencimentoHasValue: False makes the column null, and True turns null
        ''' into 0 without touching a present value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IDFuncionarioHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario).HasValue
            End Get
            Set(value As Boolean)
                Dim f As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario)
                If Not value Then
                    SetColumnValue(Columns.IDFuncionario, Nothing)
                ElseIf value And Not f.HasValue Then
                    SetColumnValue(Columns.IDFuncionario, 0)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' AnoCivil follows the same null-as-0 reading; AnoCivilHasValue below distinguishes the
        ''' cases.
        ''' </summary>
        <XmlAttribute("AnoCivil")> _
        Public Property AnoCivil As Integer
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil).GetValueOrDefault()
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.AnoCivil, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property AnoCivilHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil).HasValue
            End Get
            Set(value As Boolean)
                Dim f As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
                If Not value Then
                    SetColumnValue(Columns.AnoCivil, Nothing)
                ElseIf value And Not f.HasValue Then
                    SetColumnValue(Columns.AnoCivil, 0)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' Mes has no range check here; any Integer is stored as given.
        ''' </summary>
        <XmlAttribute("Mes")> _
        Public Property Mes As Integer
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Mes).GetValueOrDefault()
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Mes, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property MesHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Mes).HasValue
            End Get
            Set(value As Boolean)
                Dim f As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
                If Not value Then
                    SetColumnValue(Columns.Mes, Nothing)
                ElseIf value And Not f.HasValue Then
                    SetColumnValue(Columns.Mes, 0)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' Double columns use Nullable(Of Double) the same way, so a null Valor reads as 0.0.
        ''' </summary>
        <XmlAttribute("Valor")> _
        Public Property Valor As Double
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.Valor).GetValueOrDefault()
            End Get
            Set(value As Double)
                SetColumnValue(Columns.Valor, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ValorHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.Valor).HasValue
            End Get
            Set(value As Boolean)
                Dim f As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
                If Not value Then
                    SetColumnValue(Columns.Valor, Nothing)
                ElseIf value And Not f.HasValue Then
                    SetColumnValue(Columns.Valor, 0)
                End If
            End Set
        End Property
          
        <XmlAttribute("ValorR")> _
        Public Property ValorR As Double
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.ValorR).GetValueOrDefault()
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorR, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting True on a null ValorR stores 0, and setting False clears it to null, as for the
        ''' other HasValue flags.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorRHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.ValorR).HasValue
            End Get
            Set(value As Boolean)
                Dim f As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorR)
                If Not value Then
                    SetColumnValue(Columns.ValorR, Nothing)
                ElseIf value And Not f.HasValue Then
                    SetColumnValue(Columns.ValorR, 0)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' NumeroDeDias is a Double, so fractional day counts such as 1.5 are kept as is.
        ''' </summary>
        <XmlAttribute("NumeroDeDias")> _
        Public Property NumeroDeDias As Double
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.NumeroDeDias).GetValueOrDefault()
            End Get
            Set(value As Double)
                SetColumnValue(Columns.NumeroDeDias, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property NumeroDeDiasHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.NumeroDeDias).HasValue
            End Get
            Set(value As Boolean)
                Dim f As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumeroDeDias)
                If Not value Then
                    SetColumnValue(Columns.NumeroDeDias, Nothing)
                ElseIf value And Not f.HasValue Then
                    SetColumnValue(Columns.NumeroDeDias, 0)
                End If
            End Set
        End Property

#End Region


        '''  <summary>
        '''   Insert an item into the VencFeriasNaoGozadas table.
        '''   
        ''' </summary>
        Public Overloads Shared Sub Insert(varIDVencimento As Int32,varIDFuncionario As Int32,varAnoCivil As Int32,varMes As Int32,varValor As Double,varValorR As Double,varNumeroDeDias As Double)
            ' The parameterless constructor marks the record new, so Save inserts it, and the
            ' database assigns ID. Every other column gets a value, so none is left null.
            Dim item As New VencFeriasNaoGozada()
        
            item.IDVencimento = varIDVencimento
            item.IDFuncionario = varIDFuncionario
            item.AnoCivil = varAnoCivil
            item.Mes = varMes
            item.Valor = varValor
            item.ValorR = varValorR
            item.NumeroDeDias = varNumeroDeDias
        
            ' Outside a web request HttpContext.Current is Nothing, so the thread's principal
            ' supplies the user name passed to Save; inside one, the request user's name is used.
            If System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            Else
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            End If
        End Sub


        '''  <summary>
        '''   Updates a record in the VencFeriasNaoGozadas table.
        '''   
        ''' </summary>
        Public Overloads Shared Sub Update(varId As Int32,varIDVencimento As Int32,varIDFuncionario As Int32,varAnoCivil As Int32,varMes As Int32,varValor As Double,varValorR As Double,varNumeroDeDias As Double)
            ' No row is loaded first. The object is filled only from the arguments, so every
            ' column is overwritten and none can be set to null through this method.
            Dim item As New VencFeriasNaoGozada()
		
            item.Id = varId
		
            item.IDVencimento = varIDVencimento
		
            item.IDFuncionario = varIDFuncionario
		
            item.AnoCivil = varAnoCivil
		
            item.Mes = varMes
		
            item.Valor = varValor
		
            item.ValorR = varValorR
		
            item.NumeroDeDias = varNumeroDeDias
		
        ' Clearing IsNew makes Save update the row matched by varId instead of inserting; without
        ' it a new row would be added.
        item.IsNew = False
        
        ' Same user-name choice as Insert: the request user when a web context exists, otherwise
        ' the thread principal.
        If System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        End If
        End Sub

#Region "Columns Struct"
        ''' <summary>
        ''' Index 0 holds only because ID was the first column added in GetTableSchema; reordering
        ''' those Add calls would shift every accessor here.
        ''' </summary>
        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorRColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
        Public Shared ReadOnly Property NumeroDeDiasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
        
#End Region
#Region "Columns Struct"
		''' <summary>
		''' Holds the column name strings that the properties pass to GetColumnValue and
		''' SetColumnValue; each must match a ColumnName set in GetTableSchema.
		''' </summary>
		Public Structure Columns
					
		 Public x As Integer
		 Public Shared Id As String = "ID"
		 Public Shared IDVencimento As String = "IDVencimento"
		 Public Shared IDFuncionario As String = "IDFuncionario"
		 Public Shared AnoCivil As String = "AnoCivil"
		 Public Shared Mes As String = "Mes"
		 Public Shared Valor As String = "Valor"
		 Public Shared ValorR As String = "ValorR"
		 Public Shared NumeroDeDias As String = "NumeroDeDias"
		End Structure
#End Region
    End Class
End Namespace

' Maps one row of the R_RegistoDirectorTurma table in the dbo schema to a SubSonic ActiveRecord
' object. The table schema is built once in GetTableSchema, kept in BaseSchema and registered with
' the SubSonicProviderIdentificacao provider. Every constructor, the Schema property and
' CreateQuery pass through that step before any column is read or written. Instance properties
' read and write values by the names in the Columns structure, turning database nulls into 0 or 1
' January 1900, and each nullable number or date has a paired HasValue flag. The shared Insert and
' Update methods fill a new object from their arguments and save it under the current web or
' thread user's name.
Option Explicit On
Imports System
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Namespace LorroTix.TORMERIO
    ''' <summary>
    ''' The class is serializable, and each column property carries XmlAttribute while the HasValue
    ''' flags carry XmlIgnore, so XML output holds one attribute per column and none of the derived
    ''' flags.
    ''' </summary>
    <Serializable()> _
Public Class RegistoDirectorTurma
       Inherits ActiveRecord(Of RegistoDirectorTurma)
#Region ".ctors && Default Settings"
    
    ''' <summary>
    ''' Creates an unsaved row in three steps. The schema comes first so column lookups resolve,
    ''' then the defaults from SetDefaults, then MarkNew flags the object as new.
    ''' </summary>
    Public Sub New()
      SetSQLProps()
      InitSetDefaults()
      MarkNew()
    End Sub
    
    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults. With True it applies
    ''' ForceDefaults; with False, columns keep whatever state the base class gives them. Either way
    ''' the object is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
      SetSQLProps()
      If useDatabaseDefaults Then
        ForceDefaults()
      End If
      MarkNew()
    End Sub
    
    ''' <summary>
    ''' Shared by the parameterless, key and column constructors so they all apply the same
    ''' defaults; the Boolean constructor is the one path that skips it.
    ''' </summary>
    Private Sub InitSetDefaults()
      SetDefaults()
    End Sub
    
    ''' <summary>
    ''' Loads the row whose primary key equals keyID, after the schema and defaults are in place.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
       SetSQLProps()
       InitSetDefaults()
       LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads a row matching columnName and columnValue. Taking the name from the Columns structure
    ''' keeps it spelled exactly as the schema declares it.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
       SetSQLProps()
       InitSetDefaults()
       LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Every constructor calls this first. It only makes sure the table schema exists, so after the
    ''' first build it does no further work.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
          GetTableSchema()
    End Sub
    
#End Region
#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on first access when BaseSchema is still empty. This lets shared members
    ''' such as CreateQuery and the typed column properties work before any instance has been
    ''' created.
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
    ''' Runs its body only while IsSchemaInitialized is false, so the column definitions are built
    ''' once. Columns are added in a fixed order, and the typed column properties further down look
    ''' them up by that position.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("R_RegistoDirectorTurma", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            ' The collection starts empty; the Add calls below fill it, and the order of those
            ' calls fixes each column's index.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns
            
            Dim colvarPkRegistoDirectorTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Auto-incremented primary key, so the database assigns it on insert. That is why
            ' Insert never sets it, while Update has to receive it to identify the row.
            colvarPkRegistoDirectorTurma.ColumnName = "PK_RegistoDirectorTurma"
            colvarPkRegistoDirectorTurma.DataType = DbType.Int32
            colvarPkRegistoDirectorTurma.MaxLength = 0
            colvarPkRegistoDirectorTurma.AutoIncrement = true
          colvarPkRegistoDirectorTurma.IsNullable = false
            colvarPkRegistoDirectorTurma.IsPrimaryKey = true
            colvarPkRegistoDirectorTurma.IsForeignKey = false
            colvarPkRegistoDirectorTurma.IsReadOnly = false
            schemaTable.Columns.Add(colvarPkRegistoDirectorTurma)
            
            Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Every column after the key is nullable. Because of that, the integer and date
            ' properties below each have a HasValue partner, while the string properties pass
            ' their stored value straight through.
            colvarData.ColumnName = "Data"
            colvarData.DataType = DbType.DateTime
            colvarData.MaxLength = 0
            colvarData.AutoIncrement = false
          colvarData.IsNullable = true
            colvarData.IsPrimaryKey = false
            colvarData.IsForeignKey = false
            colvarData.IsReadOnly = false
            schemaTable.Columns.Add(colvarData)
            
            Dim colvarFkTipoRegisto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Declared with IsForeignKey false, so this schema defines no relation for this
            ' column. The same holds for every other FK_ column in this table.
            colvarFkTipoRegisto.ColumnName = "FK_TipoRegisto"
            colvarFkTipoRegisto.DataType = DbType.Int32
            colvarFkTipoRegisto.MaxLength = 0
            colvarFkTipoRegisto.AutoIncrement = false
          colvarFkTipoRegisto.IsNullable = true
            colvarFkTipoRegisto.IsPrimaryKey = false
            colvarFkTipoRegisto.IsForeignKey = false
            colvarFkTipoRegisto.IsReadOnly = false
            schemaTable.Columns.Add(colvarFkTipoRegisto)
            
            Dim colvarRegisto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarRegisto.ColumnName = "Registo"
            colvarRegisto.DataType = DbType.AnsiString
            ' Integer.MaxValue gives the Registo text no practical length limit. By contrast,
            ' CreatedBy and ModifiedBy are declared at 50 characters and Destinatarios at 255.
            colvarRegisto.MaxLength = Integer.MaxValue
            colvarRegisto.AutoIncrement = false
          colvarRegisto.IsNullable = true
            colvarRegisto.IsPrimaryKey = false
            colvarRegisto.IsForeignKey = false
            colvarRegisto.IsReadOnly = false
            schemaTable.Columns.Add(colvarRegisto)
            
            Dim colvarFkMatricula As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkMatricula.ColumnName = "FK_Matricula"
            colvarFkMatricula.DataType = DbType.Int32
            colvarFkMatricula.MaxLength = 0
            colvarFkMatricula.AutoIncrement = false
          colvarFkMatricula.IsNullable = true
            colvarFkMatricula.IsPrimaryKey = false
            colvarFkMatricula.IsForeignKey = false
            colvarFkMatricula.IsReadOnly = false
            schemaTable.Columns.Add(colvarFkMatricula)
            
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = false
          colvarCreatedOn.IsNullable = true
            colvarCreatedOn.IsPrimaryKey = false
            colvarCreatedOn.IsForeignKey = false
            colvarCreatedOn.IsReadOnly = false
            schemaTable.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = false
          colvarCreatedBy.IsNullable = true
            colvarCreatedBy.IsPrimaryKey = false
            colvarCreatedBy.IsForeignKey = false
            colvarCreatedBy.IsReadOnly = false
            schemaTable.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = false
          colvarModifiedOn.IsNullable = true
            colvarModifiedOn.IsPrimaryKey = false
            colvarModifiedOn.IsForeignKey = false
            colvarModifiedOn.IsReadOnly = false
            schemaTable.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = false
          colvarModifiedBy.IsNullable = true
            colvarModifiedBy.IsPrimaryKey = false
            colvarModifiedBy.IsForeignKey = false
            colvarModifiedBy.IsReadOnly = false
            schemaTable.Columns.Add(colvarModifiedBy)
            
            Dim colvarDestinatarios As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDestinatarios.ColumnName = "Destinatarios"
            colvarDestinatarios.DataType = DbType.AnsiString
            colvarDestinatarios.MaxLength = 255
            colvarDestinatarios.AutoIncrement = false
          colvarDestinatarios.IsNullable = true
            colvarDestinatarios.IsPrimaryKey = false
            colvarDestinatarios.IsForeignKey = false
            colvarDestinatarios.IsReadOnly = false
            schemaTable.Columns.Add(colvarDestinatarios)
            
            Dim colvarAppItem As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAppItem.ColumnName = "AppItem"
            colvarAppItem.DataType = DbType.Int32
            colvarAppItem.MaxLength = 0
            colvarAppItem.AutoIncrement = false
          colvarAppItem.IsNullable = true
            colvarAppItem.IsPrimaryKey = false
            colvarAppItem.IsForeignKey = false
            colvarAppItem.IsReadOnly = false
            schemaTable.Columns.Add(colvarAppItem)
            
            Dim colvarFkEmailEnviado As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkEmailEnviado.ColumnName = "FK_EmailEnviado"
            colvarFkEmailEnviado.DataType = DbType.Int32
            colvarFkEmailEnviado.MaxLength = 0
            colvarFkEmailEnviado.AutoIncrement = false
          colvarFkEmailEnviado.IsNullable = true
            colvarFkEmailEnviado.IsPrimaryKey = false
            colvarFkEmailEnviado.IsForeignKey = false
            colvarFkEmailEnviado.IsReadOnly = false
            schemaTable.Columns.Add(colvarFkEmailEnviado)
            
            Dim colvarFkSMSEnviado As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkSMSEnviado.ColumnName = "FK_SMSEnviado"
            colvarFkSMSEnviado.DataType = DbType.Int32
            colvarFkSMSEnviado.MaxLength = 0
            colvarFkSMSEnviado.AutoIncrement = false
          colvarFkSMSEnviado.IsNullable = true
            colvarFkSMSEnviado.IsPrimaryKey = false
            colvarFkSMSEnviado.IsForeignKey = false
            colvarFkSMSEnviado.IsReadOnly = false
            schemaTable.Columns.Add(colvarFkSMSEnviado)
            
            Dim colvarFkRegistoComunicacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkRegistoComunicacao.ColumnName = "FK_RegistoComunicacao"
            colvarFkRegistoComunicacao.DataType = DbType.Int32
            colvarFkRegistoComunicacao.MaxLength = 0
            colvarFkRegistoComunicacao.AutoIncrement = false
          colvarFkRegistoComunicacao.IsNullable = true
            colvarFkRegistoComunicacao.IsPrimaryKey = false
            colvarFkRegistoComunicacao.IsForeignKey = false
            colvarFkRegistoComunicacao.IsReadOnly = false
            schemaTable.Columns.Add(colvarFkRegistoComunicacao)
            
            Dim colvarFkMensagemAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkMensagemAluno.ColumnName = "FK_MensagemAluno"
            colvarFkMensagemAluno.DataType = DbType.Int32
            colvarFkMensagemAluno.MaxLength = 0
            colvarFkMensagemAluno.AutoIncrement = false
          colvarFkMensagemAluno.IsNullable = true
            colvarFkMensagemAluno.IsPrimaryKey = false
            colvarFkMensagemAluno.IsForeignKey = false
            colvarFkMensagemAluno.IsReadOnly = false
            schemaTable.Columns.Add(colvarFkMensagemAluno)
            
            ' Stored in BaseSchema before it is registered, so the Schema property stops
            ' rebuilding it. Registering with the named provider lets SubSonic queries find the
            ' table by its name.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("R_RegistoDirectorTurma",schemaTable)
        End If
    End Sub
    
#End Region
    Public Shared Function CreateQuery() As Query
        ' Going through Schema rather than BaseSchema guarantees the schema exists before the
        ' query is built.
        Return New Query(Schema)
    End Function
#Region "Columns Struct"
''' <summary>
''' Holds the exact database column names used by every property accessor and by callers of the
''' column-value constructor. Renaming a column means changing both the string here and the matching
''' ColumnName in GetTableSchema.
''' </summary>
Public Structure Columns
   public x as Integer
   Public Shared Pk_RegistoDirectorTurma As String = "PK_RegistoDirectorTurma"
   Public Shared Data As String = "Data"
   Public Shared Fk_TipoRegisto As String = "FK_TipoRegisto"
   Public Shared Registo As String = "Registo"
   Public Shared Fk_Matricula As String = "FK_Matricula"
   Public Shared CreatedOn As String = "CreatedOn"
   Public Shared CreatedBy As String = "CreatedBy"
   Public Shared ModifiedOn As String = "ModifiedOn"
   Public Shared ModifiedBy As String = "ModifiedBy"
   Public Shared Destinatarios As String = "Destinatarios"
   Public Shared AppItem As String = "AppItem"
   Public Shared Fk_EmailEnviado As String = "FK_EmailEnviado"
   Public Shared Fk_SMSEnviado As String = "FK_SMSEnviado"
   Public Shared Fk_RegistoComunicacao As String = "FK_RegistoComunicacao"
   Public Shared Fk_MensagemAluno As String = "FK_MensagemAluno"
    End Structure
#End Region
#Region "Update PK Collections"
#End Region
#Region "Deep Save"
#End Region
#Region "Properties"
    
''' <summary>
''' The key column is not nullable, so it maps straight to Integer with no placeholder or HasValue
''' flag.
''' </summary>
<XmlAttribute("Pk_RegistoDirectorTurma")> _
    Public Property Pk_RegistoDirectorTurma As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_RegistoDirectorTurma)
        End Get
        Set(value As Integer)
           SetColumnValue(Columns.Pk_RegistoDirectorTurma, value)
        End Set
    End Property
	  
	<XmlAttribute("Data")> _
    Public Property Data As DateTime
        Get
            ' Returns 1 January 1900 when the column is null, so a stored 1900 date and a missing
            ' one look the same unless DataHasValue is checked. The column is read twice: once for
            ' the null test and once for the value.
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.Data) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of Nullable(Of DateTime))(Columns.Data))
        End Get
        Set(value As DateTime)
           SetColumnValue(Columns.Data, value)
        End Set
    End Property
    ''' <summary>
    ''' Reports whether Data holds a value, and can switch it on or off. Example: with Data null,
    ''' this reads False; setting True stores 1 January 1900 and this then reads True; setting True
    ''' again leaves an existing date untouched.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataHasValue As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.Data) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(value As Boolean)
            Dim myObj = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data)
            If Not value Then
                ' Writing Nothing stores a null, after which the Data getter falls back to its
                ' 1900 placeholder.
                SetColumnValue(Columns.Data, Nothing)
            ElseIf value And myObj Is Nothing Then
                ' Fills in the placeholder only when the column is null, so turning the flag on
                ' never overwrites a real date.
                SetColumnValue(Columns.Data, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
	  
	<XmlAttribute("Fk_TipoRegisto")> _
    Public Property Fk_TipoRegisto As Integer
        Get
            ' A null value reads as 0, here and in every other integer property of this class. A
            ' stored 0 and a missing value therefore match unless Fk_TipoRegistoHasValue is
            ' checked.
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoRegisto) Is Nothing, 0, GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoRegisto))
        End Get
        Set(value As Integer)
           SetColumnValue(Columns.Fk_TipoRegisto, value)
        End Set
    End Property
    ''' <summary>
    ''' Same pattern as DataHasValue, but 0 is the placeholder written when the flag is turned on
    ''' over a null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_TipoRegistoHasValue As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoRegisto) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(value As Boolean)
            Dim myObj = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoRegisto)
            If Not value Then
                SetColumnValue(Columns.Fk_TipoRegisto, Nothing)
            ElseIf value And myObj Is Nothing Then
                SetColumnValue(Columns.Fk_TipoRegisto, 0)
            End If
        End Set
    End Property
	  
	<XmlAttribute("Registo")> _
    Public Property Registo As String
        Get
            ' String properties have no HasValue partner and no placeholder; the getter returns
            ' the stored value unchanged.
            Return GetColumnValue(Of String)(Columns.Registo)
        End Get
        Set(value As String)
           SetColumnValue(Columns.Registo, value)
        End Set
    End Property
	  
	<XmlAttribute("Fk_Matricula")> _
    Public Property Fk_Matricula As Integer
        Get
            ' Assigning through the setter always stores a number, so even assigning 0 makes
            ' Fk_MatriculaHasValue True. Only setting that flag to False puts null back.
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula) Is Nothing, 0, GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula))
        End Get
        Set(value As Integer)
           SetColumnValue(Columns.Fk_Matricula, value)
        End Set
    End Property
    ''' <summary>
    ''' Example: a row loaded with FK_Matricula null reads as Fk_Matricula 0 with this flag False.
    ''' Setting the flag to True stores 0, after which the reads are 0 and True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_MatriculaHasValue As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(value As Boolean)
            Dim myObj = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula)
            If Not value Then
                SetColumnValue(Columns.Fk_Matricula, Nothing)
            ElseIf value And myObj Is Nothing Then
                SetColumnValue(Columns.Fk_Matricula, 0)
            End If
        End Set
    End Property
	  
	<XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As DateTime
        Get
            ' CreatedOn uses the same 1900 placeholder as Data when the column is null.
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn))
        End Get
        Set(value As DateTime)
           SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CreatedOnHasValue As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(value As Boolean)
            Dim myObj = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And myObj Is Nothing Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
	  
	<XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String
        Get
            ' Plain pass-through. Insert and Update copy their CreatedBy argument here before
            ' calling Save with the current user's name.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
           SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
	  
	<XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As DateTime
        Get
            ' ModifiedOn follows the same null-to-1900 rule as CreatedOn and Data.
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn))
        End Get
        Set(value As DateTime)
           SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(value As Boolean)
            Dim myObj = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And myObj Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
	  
	<XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
           SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
	  
	''' <summary>
	''' The schema declares up to 255 characters for Destinatarios, but the property itself does not
	''' check the length.
	''' </summary>
	<XmlAttribute("Destinatarios")> _
    Public Property Destinatarios As String
        Get
            Return GetColumnValue(Of String)(Columns.Destinatarios)
        End Get
        Set(value As String)
           SetColumnValue(Columns.Destinatarios, value)
        End Set
    End Property
	  
	<XmlAttribute("AppItem")> _
    Public Property AppItem As Integer
        Get
            ' A null AppItem reads as 0, just like the FK_ integer columns; AppItemHasValue is the
            ' way to tell the two apart.
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.AppItem) Is Nothing, 0, GetColumnValue(Of Nullable(Of Integer))(Columns.AppItem))
        End Get
        Set(value As Integer)
           SetColumnValue(Columns.AppItem, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property AppItemHasValue As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.AppItem) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(value As Boolean)
            Dim myObj = GetColumnValue(Of Nullable(Of Integer))(Columns.AppItem)
            If Not value Then
                SetColumnValue(Columns.AppItem, Nothing)
            ElseIf value And myObj Is Nothing Then
                SetColumnValue(Columns.AppItem, 0)
            End If
        End Set
    End Property
	  
	<XmlAttribute("Fk_EmailEnviado")> _
    Public Property Fk_EmailEnviado As Integer
        Get
            ' Same null-to-0 mapping as the other integer columns.
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EmailEnviado) Is Nothing, 0, GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EmailEnviado))
        End Get
        Set(value As Integer)
           SetColumnValue(Columns.Fk_EmailEnviado, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_EmailEnviadoHasValue As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EmailEnviado) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(value As Boolean)
            Dim myObj = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EmailEnviado)
            If Not value Then
                SetColumnValue(Columns.Fk_EmailEnviado, Nothing)
            ElseIf value And myObj Is Nothing Then
                SetColumnValue(Columns.Fk_EmailEnviado, 0)
            End If
        End Set
    End Property
	  
	<XmlAttribute("Fk_SMSEnviado")> _
    Public Property Fk_SMSEnviado As Integer
        Get
            ' Same null-to-0 mapping; check Fk_SMSEnviadoHasValue before treating 0 as stored.
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_SMSEnviado) Is Nothing, 0, GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_SMSEnviado))
        End Get
        Set(value As Integer)
           SetColumnValue(Columns.Fk_SMSEnviado, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_SMSEnviadoHasValue As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_SMSEnviado) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(value As Boolean)
            Dim myObj = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_SMSEnviado)
            If Not value Then
                SetColumnValue(Columns.Fk_SMSEnviado, Nothing)
            ElseIf value And myObj Is Nothing Then
                SetColumnValue(Columns.Fk_SMSEnviado, 0)
            End If
        End Set
    End Property
	  
	<XmlAttribute("Fk_RegistoComunicacao")> _
    Public Property Fk_RegistoComunicacao As Integer
        Get
            ' Same null-to-0 mapping as the other integer columns.
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_RegistoComunicacao) Is Nothing, 0, GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_RegistoComunicacao))
        End Get
        Set(value As Integer)
           SetColumnValue(Columns.Fk_RegistoComunicacao, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_RegistoComunicacaoHasValue As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_RegistoComunicacao) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(value As Boolean)
            Dim myObj = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_RegistoComunicacao)
            If Not value Then
                SetColumnValue(Columns.Fk_RegistoComunicacao, Nothing)
            ElseIf value And myObj Is Nothing Then
                SetColumnValue(Columns.Fk_RegistoComunicacao, 0)
            End If
        End Set
    End Property
	  
	''' <summary>
	''' Last column both in the schema order and in the Columns structure. Its typed accessor below
	''' sits at index 14.
	''' </summary>
	<XmlAttribute("Fk_MensagemAluno")> _
    Public Property Fk_MensagemAluno As Integer
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MensagemAluno) Is Nothing, 0, GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MensagemAluno))
        End Get
        Set(value As Integer)
           SetColumnValue(Columns.Fk_MensagemAluno, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_MensagemAlunoHasValue As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MensagemAluno) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(value As Boolean)
            Dim myObj = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MensagemAluno)
            If Not value Then
                SetColumnValue(Columns.Fk_MensagemAluno, Nothing)
            ElseIf value And myObj Is Nothing Then
                SetColumnValue(Columns.Fk_MensagemAluno, 0)
            End If
        End Set
    End Property
	  
#End Region
#Region "Typed Columns"
    
        Public Shared ReadOnly Property Pk_RegistoDirectorTurmaColumn() As TableSchema.TableColumn
            Get
                ' Index 0 matches the first Add in GetTableSchema. These positional lookups return
                ' a different column if that order changes.
                Return Schema.Columns(0)
            End Get
        End Property
        
    
        Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is Data because it is the second column added in GetTableSchema.
                Return Schema.Columns(1)
            End Get
        End Property
        
    
        Public Shared ReadOnly Property Fk_TipoRegistoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
    
        Public Shared ReadOnly Property RegistoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
    
        Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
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
        
    
        Public Shared ReadOnly Property DestinatariosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        
    
        Public Shared ReadOnly Property AppItemColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
        
    
        Public Shared ReadOnly Property Fk_EmailEnviadoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        
    
        Public Shared ReadOnly Property Fk_SMSEnviadoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
        
    
        Public Shared ReadOnly Property Fk_RegistoComunicacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
        
    
        Public Shared ReadOnly Property Fk_MensagemAlunoColumn() As TableSchema.TableColumn
            Get
                ' Index 14 is the final column, so this lookup resolves only while the schema
                ' holds all fifteen columns.
                Return Schema.Columns(14)
            End Get
        End Property
        
#End Region
#Region "Shared Insert"
	''' <summary>
	''' Inserts a record, can be used with the Object Query Builder
	''' </summary>
    Public Overloads Shared Sub Insert(varData As DateTime,varFk_TipoRegisto As Integer,varRegisto As String,varFk_Matricula As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDestinatarios As String,varAppItem As Integer,varFk_EmailEnviado As Integer,varFk_SMSEnviado As Integer,varFk_RegistoComunicacao As Integer,varFk_MensagemAluno As Integer)
		' The key is left unset because the database generates it. Every other column is then
		' assigned from the arguments, so this path cannot leave the integer or date columns null.
		Dim item As New RegistoDirectorTurma()
        
        item.Data = varData
        
        item.Fk_TipoRegisto = varFk_TipoRegisto
        
        item.Registo = varRegisto
        
        item.Fk_Matricula = varFk_Matricula
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.Destinatarios = varDestinatarios
        
        item.AppItem = varAppItem
        
        item.Fk_EmailEnviado = varFk_EmailEnviado
        
        item.Fk_SMSEnviado = varFk_SMSEnviado
        
        item.Fk_RegistoComunicacao = varFk_RegistoComunicacao
        
        item.Fk_MensagemAluno = varFk_MensagemAluno
        
	
		' Takes the user name from the web request under ASP.NET and from the thread principal
		' otherwise. This lets the shared method run both from request handling and from code
		' outside a request.
		If(HttpContext.Current IsNot Nothing) Then
			item.Save(HttpContext.Current.User.Identity.Name)
        Else
			item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
    End Sub
    
#End Region
#Region "Shared Update"
    ''' <summary>
	''' Updates a record, can be used with the Object Query Builder
	''' </summary>
    Public Overloads Shared Sub Update(varPk_RegistoDirectorTurma As Integer,varData As DateTime,varFk_TipoRegisto As Integer,varRegisto As String,varFk_Matricula As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDestinatarios As String,varAppItem As Integer,varFk_EmailEnviado As Integer,varFk_SMSEnviado As Integer,varFk_RegistoComunicacao As Integer,varFk_MensagemAluno As Integer)
		' Uses a new object rather than a loaded one. The constructor applies SetDefaults and
		' marks it new, and then every column is overwritten from the arguments, so callers must
		' pass the full row, not just the fields that changed.
		Dim item As New RegistoDirectorTurma()
		
        ' The key chooses which existing row is written, so it has to be that row's current
        ' PK_RegistoDirectorTurma value.
        item.Pk_RegistoDirectorTurma = varPk_RegistoDirectorTurma
	   
        item.Data = varData
	   
        item.Fk_TipoRegisto = varFk_TipoRegisto
	   
        item.Registo = varRegisto
	   
        item.Fk_Matricula = varFk_Matricula
	   
        item.CreatedOn = varCreatedOn
	   
        item.CreatedBy = varCreatedBy
	   
        item.ModifiedOn = varModifiedOn
	   
        item.ModifiedBy = varModifiedBy
	   
        item.Destinatarios = varDestinatarios
	   
        item.AppItem = varAppItem
	   
        item.Fk_EmailEnviado = varFk_EmailEnviado
	   
        item.Fk_SMSEnviado = varFk_SMSEnviado
	   
        item.Fk_RegistoComunicacao = varFk_RegistoComunicacao
	   
        item.Fk_MensagemAluno = varFk_MensagemAluno
	   
		' Clears the new flag set by the constructor, so Save updates the existing row instead of
		' inserting a new one.
		item.IsNew = False
	    ' Uses the same user-name selection as Insert: the web request's user when a request is
	    ' present, otherwise the thread principal.
	    If(HttpContext.Current IsNot Nothing) Then
			item.Save(HttpContext.Current.User.Identity.Name)
        Else
			item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
    End Sub
    
#End Region
End Class
End Namespace

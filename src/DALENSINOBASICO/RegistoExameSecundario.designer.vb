Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
<Serializable()> _
Partial Public Class RegistoExameSecundario
    Inherits ActiveRecord(Of RegistoExameSecundario)
#Region ".ctors and Default Settings"
    
    Public Sub New()
      SetSQLProps()
      InitSetDefaults()
      MarkNew()
    End Sub
    
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
      SetSQLProps()
      If useDatabaseDefaults Then
        ForceDefaults()
      End If
      MarkNew()
    End Sub
    
    Private Sub InitSetDefaults()
      SetDefaults()
    End Sub
    
    Public Sub New(ByVal keyID As Object)
      SetSQLProps()
      InitSetDefaults()
      LoadByKey(keyID)
    End Sub
    
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
      SetSQLProps()
      InitSetDefaults()
      LoadByParam(columnName,columnValue)
    End Sub
    
    Protected Shared Sub SetSQLProps()
      GetTableSchema()
    End Sub
    
#End Region
    
#Region "Schema and Query Accessor"
    Public Shared ReadOnly Property Schema() As TableSchema.Table
      Get
        If BaseSchema Is Nothing Then
          SetSQLProps()
        End If
        Return BaseSchema
      End Get
    End Property
    
    Private Shared Sub GetTableSchema() 
        If Not IsSchemaInitialized Then
        'Schema declaration
        Dim schema As TableSchema.Table = New TableSchema.Table("D_RegistoExameSecundario", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"
        'columns
        
        Dim colvarPkRegistoExameSecundario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarPkRegistoExameSecundario.ColumnName = "PK_RegistoExameSecundario"
        colvarPkRegistoExameSecundario.DataType = DbType.Int32
        colvarPkRegistoExameSecundario.MaxLength = 0
        colvarPkRegistoExameSecundario.AutoIncrement = True
        colvarPkRegistoExameSecundario.IsNullable = False
        colvarPkRegistoExameSecundario.IsPrimaryKey = True
        colvarPkRegistoExameSecundario.IsForeignKey = False
        colvarPkRegistoExameSecundario.IsReadOnly = False
        
        schema.Columns.Add(colvarPkRegistoExameSecundario)
        
        Dim colvarNumBI As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarNumBI.ColumnName = "NumBI"
        colvarNumBI.DataType = DbType.AnsiString
        colvarNumBI.MaxLength = 9
        colvarNumBI.AutoIncrement = False
        colvarNumBI.IsNullable = True
        colvarNumBI.IsPrimaryKey = False
        colvarNumBI.IsForeignKey = False
        colvarNumBI.IsReadOnly = False
        
        schema.Columns.Add(colvarNumBI)
        
        Dim colvarExame As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarExame.ColumnName = "Exame"
        colvarExame.DataType = DbType.AnsiString
        colvarExame.MaxLength = 3
        colvarExame.AutoIncrement = False
        colvarExame.IsNullable = True
        colvarExame.IsPrimaryKey = False
        colvarExame.IsForeignKey = False
        colvarExame.IsReadOnly = False
        
        schema.Columns.Add(colvarExame)
        
        Dim colvarFase As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFase.ColumnName = "Fase"
        colvarFase.DataType = DbType.AnsiString
        colvarFase.MaxLength = 1
        colvarFase.AutoIncrement = False
        colvarFase.IsNullable = True
        colvarFase.IsPrimaryKey = False
        colvarFase.IsForeignKey = False
        colvarFase.IsReadOnly = False
        
        schema.Columns.Add(colvarFase)
        
        Dim colvarChamada As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarChamada.ColumnName = "Chamada"
        colvarChamada.DataType = DbType.AnsiString
        colvarChamada.MaxLength = 1
        colvarChamada.AutoIncrement = False
        colvarChamada.IsNullable = True
        colvarChamada.IsPrimaryKey = False
        colvarChamada.IsForeignKey = False
        colvarChamada.IsReadOnly = False
        
        schema.Columns.Add(colvarChamada)
        
        Dim colvarParaAprov As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarParaAprov.ColumnName = "ParaAprov"
        colvarParaAprov.DataType = DbType.AnsiString
        colvarParaAprov.MaxLength = 1
        colvarParaAprov.AutoIncrement = False
        colvarParaAprov.IsNullable = True
        colvarParaAprov.IsPrimaryKey = False
        colvarParaAprov.IsForeignKey = False
        colvarParaAprov.IsReadOnly = False
        
        schema.Columns.Add(colvarParaAprov)
        
        Dim colvarInterno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarInterno.ColumnName = "Interno"
        colvarInterno.DataType = DbType.AnsiString
        colvarInterno.MaxLength = 1
        colvarInterno.AutoIncrement = False
        colvarInterno.IsNullable = True
        colvarInterno.IsPrimaryKey = False
        colvarInterno.IsForeignKey = False
        colvarInterno.IsReadOnly = False
        
        schema.Columns.Add(colvarInterno)
        
        Dim colvarParaMelh As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarParaMelh.ColumnName = "ParaMelh"
        colvarParaMelh.DataType = DbType.AnsiString
        colvarParaMelh.MaxLength = 1
        colvarParaMelh.AutoIncrement = False
        colvarParaMelh.IsNullable = True
        colvarParaMelh.IsPrimaryKey = False
        colvarParaMelh.IsForeignKey = False
        colvarParaMelh.IsReadOnly = False
        
        schema.Columns.Add(colvarParaMelh)
        
        Dim colvarDiscip As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarDiscip.ColumnName = "Discip"
        colvarDiscip.DataType = DbType.AnsiString
        colvarDiscip.MaxLength = 4
        colvarDiscip.AutoIncrement = False
        colvarDiscip.IsNullable = True
        colvarDiscip.IsPrimaryKey = False
        colvarDiscip.IsForeignKey = False
        colvarDiscip.IsReadOnly = False
        
        schema.Columns.Add(colvarDiscip)
        
        Dim colvarClassExam As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarClassExam.ColumnName = "Class_Exam"
        colvarClassExam.DataType = DbType.AnsiString
        colvarClassExam.MaxLength = 3
        colvarClassExam.AutoIncrement = False
        colvarClassExam.IsNullable = True
        colvarClassExam.IsPrimaryKey = False
        colvarClassExam.IsForeignKey = False
        colvarClassExam.IsReadOnly = False
        
        schema.Columns.Add(colvarClassExam)
        
        Dim colvarClassProva1 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarClassProva1.ColumnName = "Class_Prova1"
        colvarClassProva1.DataType = DbType.AnsiString
        colvarClassProva1.MaxLength = 3
        colvarClassProva1.AutoIncrement = False
        colvarClassProva1.IsNullable = True
        colvarClassProva1.IsPrimaryKey = False
        colvarClassProva1.IsForeignKey = False
        colvarClassProva1.IsReadOnly = False
        
        schema.Columns.Add(colvarClassProva1)
        
        Dim colvarClassProva2 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarClassProva2.ColumnName = "Class_Prova2"
        colvarClassProva2.DataType = DbType.AnsiString
        colvarClassProva2.MaxLength = 3
        colvarClassProva2.AutoIncrement = False
        colvarClassProva2.IsNullable = True
        colvarClassProva2.IsPrimaryKey = False
        colvarClassProva2.IsForeignKey = False
        colvarClassProva2.IsReadOnly = False
        
        schema.Columns.Add(colvarClassProva2)
        
        Dim colvarFkDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFkDisciplina.ColumnName = "FK_Disciplina"
        colvarFkDisciplina.DataType = DbType.Int32
        colvarFkDisciplina.MaxLength = 0
        colvarFkDisciplina.AutoIncrement = False
        colvarFkDisciplina.IsNullable = True
        colvarFkDisciplina.IsPrimaryKey = False
        colvarFkDisciplina.IsForeignKey = False
        colvarFkDisciplina.IsReadOnly = False
        
        schema.Columns.Add(colvarFkDisciplina)
        
        Dim colvarFkMatricula As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFkMatricula.ColumnName = "FK_Matricula"
        colvarFkMatricula.DataType = DbType.Int32
        colvarFkMatricula.MaxLength = 0
        colvarFkMatricula.AutoIncrement = False
        colvarFkMatricula.IsNullable = True
        colvarFkMatricula.IsPrimaryKey = False
        colvarFkMatricula.IsForeignKey = False
        colvarFkMatricula.IsReadOnly = False
        
        schema.Columns.Add(colvarFkMatricula)
        
        Dim colvarFkAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFkAluno.ColumnName = "FK_Aluno"
        colvarFkAluno.DataType = DbType.Int32
        colvarFkAluno.MaxLength = 0
        colvarFkAluno.AutoIncrement = False
        colvarFkAluno.IsNullable = True
        colvarFkAluno.IsPrimaryKey = False
        colvarFkAluno.IsForeignKey = False
        colvarFkAluno.IsReadOnly = False
        
        schema.Columns.Add(colvarFkAluno)
        
        Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarCreatedOn.ColumnName = "CreatedOn"
        colvarCreatedOn.DataType = DbType.DateTime
        colvarCreatedOn.MaxLength = 0
        colvarCreatedOn.AutoIncrement = False
        colvarCreatedOn.IsNullable = True
        colvarCreatedOn.IsPrimaryKey = False
        colvarCreatedOn.IsForeignKey = False
        colvarCreatedOn.IsReadOnly = False
        
        schema.Columns.Add(colvarCreatedOn)
        
        Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarCreatedBy.ColumnName = "CreatedBy"
        colvarCreatedBy.DataType = DbType.AnsiString
        colvarCreatedBy.MaxLength = 50
        colvarCreatedBy.AutoIncrement = False
        colvarCreatedBy.IsNullable = True
        colvarCreatedBy.IsPrimaryKey = False
        colvarCreatedBy.IsForeignKey = False
        colvarCreatedBy.IsReadOnly = False
        
        schema.Columns.Add(colvarCreatedBy)
        
        Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarModifiedOn.ColumnName = "ModifiedOn"
        colvarModifiedOn.DataType = DbType.DateTime
        colvarModifiedOn.MaxLength = 0
        colvarModifiedOn.AutoIncrement = False
        colvarModifiedOn.IsNullable = True
        colvarModifiedOn.IsPrimaryKey = False
        colvarModifiedOn.IsForeignKey = False
        colvarModifiedOn.IsReadOnly = False
        
        schema.Columns.Add(colvarModifiedOn)
        
        Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarModifiedBy.ColumnName = "ModifiedBy"
        colvarModifiedBy.DataType = DbType.AnsiString
        colvarModifiedBy.MaxLength = 50
        colvarModifiedBy.AutoIncrement = False
        colvarModifiedBy.IsNullable = True
        colvarModifiedBy.IsPrimaryKey = False
        colvarModifiedBy.IsForeignKey = False
        colvarModifiedBy.IsReadOnly = False
        
        schema.Columns.Add(colvarModifiedBy)
        
        BaseSchema = schema
        'add this schema to the provider
        'so we can query it later
        DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_RegistoExameSecundario",schema)
        End If
    End Sub
#End Region
    
#Region "Query Accessor"
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region
    
#Region "Props"
    
    <XmlAttribute("Pk_RegistoExameSecundario")> _
    Public Property Pk_RegistoExameSecundario() As Integer
      Get
        Return GetColumnValue(Of Integer)(Columns.Pk_RegistoExameSecundario)
      End Get
      Set(ByVal value As Integer)
        SetColumnValue(Columns.Pk_RegistoExameSecundario, value)
      End Set
    End Property
    
    <XmlAttribute("NumBI")> _
    Public Property NumBI() As String
      Get
        Return GetColumnValue(Of String)(Columns.NumBI)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.NumBI, value)
      End Set
    End Property
    
    <XmlAttribute("Exame")> _
    Public Property Exame() As String
      Get
        Return GetColumnValue(Of String)(Columns.Exame)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.Exame, value)
      End Set
    End Property
    
    <XmlAttribute("Fase")> _
    Public Property Fase() As String
      Get
        Return GetColumnValue(Of String)(Columns.Fase)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.Fase, value)
      End Set
    End Property
    
    <XmlAttribute("Chamada")> _
    Public Property Chamada() As String
      Get
        Return GetColumnValue(Of String)(Columns.Chamada)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.Chamada, value)
      End Set
    End Property
    
    <XmlAttribute("ParaAprov")> _
    Public Property ParaAprov() As String
      Get
        Return GetColumnValue(Of String)(Columns.ParaAprov)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.ParaAprov, value)
      End Set
    End Property
    
    <XmlAttribute("Interno")> _
    Public Property Interno() As String
      Get
        Return GetColumnValue(Of String)(Columns.Interno)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.Interno, value)
      End Set
    End Property
    
    <XmlAttribute("ParaMelh")> _
    Public Property ParaMelh() As String
      Get
        Return GetColumnValue(Of String)(Columns.ParaMelh)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.ParaMelh, value)
      End Set
    End Property
    
    <XmlAttribute("Discip")> _
    Public Property Discip() As String
      Get
        Return GetColumnValue(Of String)(Columns.Discip)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.Discip, value)
      End Set
    End Property
    
    <XmlAttribute("Class_Exam")> _
    Public Property Class_Exam() As String
      Get
        Return GetColumnValue(Of String)(Columns.Class_Exam)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.Class_Exam, value)
      End Set
    End Property
    
    <XmlAttribute("Class_Prova1")> _
    Public Property Class_Prova1() As String
      Get
        Return GetColumnValue(Of String)(Columns.Class_Prova1)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.Class_Prova1, value)
      End Set
    End Property
    
    <XmlAttribute("Class_Prova2")> _
    Public Property Class_Prova2() As String
      Get
        Return GetColumnValue(Of String)(Columns.Class_Prova2)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.Class_Prova2, value)
      End Set
    End Property
    
    <XmlAttribute("Fk_Disciplina")> _
    Public Property Fk_Disciplina() As Integer
      Get
        Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
        If Not prop.HasValue Then
          Return 0
        Else
          Return prop.Value
        End If
      End Get
      Set(ByVal value As Integer)
        SetColumnValue(Columns.Fk_Disciplina, value)
      End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_DisciplinaHasValue() As Boolean
      Get
        If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina).HasValue Then
          Return True
        Else
          Return False
        End If
      End Get
      Set(ByVal value As Boolean)
        Dim colValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
        If Not value Then
          SetColumnValue(Columns.Fk_Disciplina, Nothing)
        ElseIf value And Not colValue.HasValue Then
          SetColumnValue(Columns.Fk_Disciplina, 0)
        End If
      End Set
    End Property
    
    <XmlAttribute("Fk_Matricula")> _
    Public Property Fk_Matricula() As Integer
      Get
        Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula)
        If Not prop.HasValue Then
          Return 0
        Else
          Return prop.Value
        End If
      End Get
      Set(ByVal value As Integer)
        SetColumnValue(Columns.Fk_Matricula, value)
      End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_MatriculaHasValue() As Boolean
      Get
        If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula).HasValue Then
          Return True
        Else
          Return False
        End If
      End Get
      Set(ByVal value As Boolean)
        Dim colValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Matricula)
        If Not value Then
          SetColumnValue(Columns.Fk_Matricula, Nothing)
        ElseIf value And Not colValue.HasValue Then
          SetColumnValue(Columns.Fk_Matricula, 0)
        End If
      End Set
    End Property
    
    <XmlAttribute("Fk_Aluno")> _
    Public Property Fk_Aluno() As Integer
      Get
        Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
        If Not prop.HasValue Then
          Return 0
        Else
          Return prop.Value
        End If
      End Get
      Set(ByVal value As Integer)
        SetColumnValue(Columns.Fk_Aluno, value)
      End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_AlunoHasValue() As Boolean
      Get
        If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno).HasValue Then
          Return True
        Else
          Return False
        End If
      End Get
      Set(ByVal value As Boolean)
        Dim colValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
        If Not value Then
          SetColumnValue(Columns.Fk_Aluno, Nothing)
        ElseIf value And Not colValue.HasValue Then
          SetColumnValue(Columns.Fk_Aluno, 0)
        End If
      End Set
    End Property
    
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
      Get
        Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
        If Not prop.HasValue Then
          Return New DateTime(1900, 1, 1)
        Else
          Return prop.Value
        End If
      End Get
      Set(ByVal value As DateTime)
        SetColumnValue(Columns.CreatedOn, value)
      End Set
    End Property
    
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
      Get
        If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
          Return True
        Else
          Return False
        End If
      End Get
      Set(ByVal value As Boolean)
        Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
        If Not value Then
          SetColumnValue(Columns.CreatedOn, Nothing)
        ElseIf value And Not colValue.HasValue Then
          SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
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
        Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
        If Not prop.HasValue Then
          Return New DateTime(1900, 1, 1)
        Else
          Return prop.Value
        End If
      End Get
      Set(ByVal value As DateTime)
        SetColumnValue(Columns.ModifiedOn, value)
      End Set
    End Property
    
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
      Get
        If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
          Return True
        Else
          Return False
        End If
      End Get
      Set(ByVal value As Boolean)
        Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
        If Not value Then
          SetColumnValue(Columns.ModifiedOn, Nothing)
        ElseIf value And Not colValue.HasValue Then
          SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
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
    
#End Region
    
#Region "Typed Columns"
    
    Public Shared ReadOnly Property Pk_RegistoExameSecundarioColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(0)
      End Get
    End Property
    
    Public Shared ReadOnly Property NumBIColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(1)
      End Get
    End Property
    
    Public Shared ReadOnly Property ExameColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(2)
      End Get
    End Property
    
    Public Shared ReadOnly Property FaseColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(3)
      End Get
    End Property
    
    Public Shared ReadOnly Property ChamadaColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(4)
      End Get
    End Property
    
    Public Shared ReadOnly Property ParaAprovColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(5)
      End Get
    End Property
    
    Public Shared ReadOnly Property InternoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(6)
      End Get
    End Property
    
    Public Shared ReadOnly Property ParaMelhColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(7)
      End Get
    End Property
    
    Public Shared ReadOnly Property DiscipColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(8)
      End Get
    End Property
    
    Public Shared ReadOnly Property Class_ExamColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(9)
      End Get
    End Property
    
    Public Shared ReadOnly Property Class_Prova1Column() As TableSchema.TableColumn
      Get
        Return Schema.Columns(10)
      End Get
    End Property
    
    Public Shared ReadOnly Property Class_Prova2Column() As TableSchema.TableColumn
      Get
        Return Schema.Columns(11)
      End Get
    End Property
    
    Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(12)
      End Get
    End Property
    
    Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(13)
      End Get
    End Property
    
    Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(14)
      End Get
    End Property
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(15)
      End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(16)
      End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(17)
      End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(18)
      End Get
    End Property
    
#End Region
    
#Region "Columns Struct"
    Public Structure Columns
        
        Public x As Integer
        
        Public Shared Pk_RegistoExameSecundario As String = "PK_RegistoExameSecundario"
        Public Shared NumBI As String = "NumBI"
        Public Shared Exame As String = "Exame"
        Public Shared Fase As String = "Fase"
        Public Shared Chamada As String = "Chamada"
        Public Shared ParaAprov As String = "ParaAprov"
        Public Shared Interno As String = "Interno"
        Public Shared ParaMelh As String = "ParaMelh"
        Public Shared Discip As String = "Discip"
        Public Shared Class_Exam As String = "Class_Exam"
        Public Shared Class_Prova1 As String = "Class_Prova1"
        Public Shared Class_Prova2 As String = "Class_Prova2"
        Public Shared Fk_Disciplina As String = "FK_Disciplina"
        Public Shared Fk_Matricula As String = "FK_Matricula"
        Public Shared Fk_Aluno As String = "FK_Aluno"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        
    End Structure
    
#End Region
    
End Class
End Namespace

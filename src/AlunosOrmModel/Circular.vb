Imports InovarMais.Core
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.AlunosOrmModel
    ''' <summary>
    ''' NumAlunos and NumAlunosAE are stored as strings and must be parsed before any arithmetic.
    ''' </summary>
    <Schema("dbo"), [Alias]("T_TurmasDGEstE")> Public Class TurmasDGEstE : Inherits OrmBaseWithStatusAndDeletedBy
        Public Property AnoLetivo As Int32
        Public Property CodigoUO As String
        Public Property UO As String
        Public Property CodigoEscola As String
        Public Property Escola As String
        Public Property Codigo As String
        Public Property Turma As String
        Public Property Ensino As String
        Public Property NivelEnsino As String
        Public Property AnoEnsino As String
        Public Property NumAlunos As String
        Public Property NumAlunosAE As String
        Public Property Validacao As String
    End Class

    <Schema("dbo"), [Alias]("T_TurmasIgefe")> Public Class TurmasIgefe : Inherits OrmBaseWithStatusAndDeletedBy
        Public Property IdTurma As Int32
        Public Property App As Int32
        Public Property AnoLetivo As Int32
        ''' <summary>
        ''' Codigo is the only field here with a length limit, set at 50 characters.
        ''' </summary>
        <System.ComponentModel.DataAnnotations.StringLength(50)> Public Property Codigo As String
    End Class


    <Schema("dbo"), [Alias]("C_Circular")> Public Class Circular : Inherits OrmBaseWithStatusAndDeletedBy
        Public Property Assunto As String
        Public Property Texto As String
        Public Property DisponivelDe As DateTime
        Public Property DisponivelAte As DateTime
        Public Property Lotacao As Int32
        ''' <summary>
        ''' Dárei de uma vírgula pois é obrigatorio e não sei inicializar os dados depois de adicionar a coluna, por isso ficou como nullable. Hjoe este campo só pode ser nulo, se o estado dele for apagada.
        ''' </summary>
        Public Property DataFaturar As DateTime?
        ''' <summary>
        ''' Indica se Professores, Diretor Turma... podem ler a circular mesmo depois do dispo?
        ''' </summary>
        Public Property ConsultarForaDaValidade As Boolean
        Public Property PerguntarSeParticipa As Boolean
        Public Property ParaFaturar As Boolean
        Public Property ValorPagar As Decimal
    End Class
    ''' <summary>
    ''' The FK_ fields are plain integers with no reference attribute, so calling code has to keep
    ''' the links to the notice and the student.
    ''' </summary>
    <Schema("dbo"), [Alias]("C_CircularLeitura")> Public Class CircularLeitura : Inherits OrmBaseWithStatusAndDeletedBy
        Public Property FK_Circular As Int32
        Public Property FK_Aluno As Int32
        Public Property Participa As Boolean
        ''' <summary>
        ''' This is non-nullable. Leaving it unset sends DateTime.MinValue, which a SQL Server
        ''' datetime column cannot hold.
        ''' </summary>
        Public Property DataLeitura As DateTime
        ''' <summary>
        ''' Guarda a data em que é feita a resposta da Circular
        ''' </summary>
        Public Property DataParticipa As DateTime?
    End Class

    ''' <summary>
    ''' All keys are non-nullable, so a key that does not apply holds 0 rather than null.
    ''' </summary>
    <Schema("dbo"), [Alias]("C_CircularPublicoAlvo")> Public Class CircularPublicoAlvo : Inherits OrmBaseWithStatusAndDeletedBy
        Public Property FK_Circular As Int32
        Public Property FK_Turma As Int32
        Public Property Aplicacao As Int32
        Public Property TipoDePublicoAlvo As Int32
        Public Property FK_Escola As Int32
    End Class
    ''' <summary>
    ''' Points to the notice through IDCircular rather than FK_Circular, so queries must use this
    ''' name.
    ''' </summary>
    <Schema("dbo"), [Alias]("C_AnexosCircular")> Public Class AnexosCircular : Inherits OrmBaseWithStatusAndDeletedBy
        Public Property NomeDoFicheiro As String
        Public Property IDFicheiro As String
        Public Property IDCircular As Int32
    End Class
End Namespace

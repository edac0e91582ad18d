' Reports, without changing data, students enrolled in 2024 classes with FK_Ano 16 whose count of
' grade rows with Exame11Ano or Exame12Ano set, or for discipline 168, in active habilitations is
' not exactly three. The query reaches the Ident tables from the school database through fully
' qualified database names and groups per student. When any student is found, one email lists them
' all.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Ident_2025014
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 5, 13, 15, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.014"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' For example, a student with two matching grade rows gives COUNT 2 and is listed; one
        ' with three is not.
        Dim dtRes = SQL.Q(InovarMais.Core.Shared.BdItem.MyEscola,
$"select PK_IdentAluno, NumeroProcesso, NOME, COUNT(*)
from M_Turma
join M_Matricula m on PK_Turma = FK_Turma
join {SQL.GetBdName(InovarMais.Core.Shared.BdItem.Ident)}.dbo.D_HabilitacoesSecundario h on m.FK_Aluno = h.FK_Aluno and h.Activo = 1
join {SQL.GetBdName(InovarMais.Core.Shared.BdItem.Ident)}.dbo.D_HabilitacoesSecundarioNotas on h.PK_HabilitacoesSecundario = FK_HabilitacoesSecundario
join {SQL.GetBdName(InovarMais.Core.Shared.BdItem.Ident)}.dbo.I_IdentAluno on m.FK_Aluno = PK_IdentAluno
where AnoLectivo = 2024 and FK_Ano = 16 and (Exame11Ano = 1 or Exame12Ano = 1 or FK_Disciplina = 168)
group by PK_IdentAluno, NumeroProcesso, NOME
having COUNT(*) <> 3")

        If dtRes.Rows.Count > 0 Then
            Try
                ' SMTP port, SSL flag, login, password and server for the email all come from this
                ' configuration.
                Dim configuracao = New LorroTix.DALENSINOBASICO.Configuracao(1)

                Dim lstMessage As New List(Of String)

                For Each dr As DataRow In dtRes.Rows
                    ' One line per student, process number then name, each read through Try on the
                    ' row.
                    lstMessage.Add($"{ dr.Try("NumeroProcesso") } - { dr.Try("NOME") }")
                Next

                Dim service As New LorroTix.Utils.EmailService()

                service.Send("I9 - Validação exames (2025)",
                             "Alunos com n.º de exames diferente de 3" & Environment.NewLine & Environment.NewLine & String.Join(Environment.NewLine, lstMessage),
                             "validacao@empresa.example",
                             configuracao.PortaSMTP, configuracao.SMTPEnableSSL, configuracao.LoginSMTP, configuracao.PasswSMTP, configuracao.Smtp, configuracao.LoginSMTP
                             )

            Catch ex As Exception

            End Try
        End If
    End Sub
End Class

End Namespace

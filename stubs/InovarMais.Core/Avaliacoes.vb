' Stand-in for the maker's evaluations library (InovarMais.Avaliacoes), written from this project's callers
' (Regular_2012172, 2012190, 2012208, CriteriosAvaliacaoProfissional): the V2 API keeps one row per evaluation
' in the table Avaliacao (key Id) of the Regular database, which the updates also read and write; V3 copies
' those rows to AvaliacaoV3.
Imports System.Data.SqlClient
Imports InovarMais.Core

Namespace InovarMais.Avaliacoes

    Friend Module Tabelas
        Friend Const Colunas As String = "Actividade, Aluno, AnoLectivo, Ano, Disciplina, NotaValor, NotaDescricao, Data, Professor, Turma, MinimoBase100, MaximoBase100"
    End Module

    ''' <summary>The first API: the updates only create it, with the user they record, before writing Avaliacao themselves.</summary>
    Public Class API
        Private ReadOnly _utilizador As String

        Public Sub New(utilizador As String)
            _utilizador = utilizador
        End Sub
    End Class

End Namespace

Namespace InovarMais.Avaliacoes.V2

    ''' <summary>A band of a grade scale: the grade Valor covers MinBase100 to MaxBase100 of 100.</summary>
    Public Class Nota
        Public Property Valor As String
        Public Property Descricao As String
        Public Property MinBase100 As Double
        Public Property MaxBase100 As Double
    End Class

    Public Class Avaliacao
        Public Property Actividade As String
        Public Property Aluno As String
        Public Property AnoLectivo As String
        Public Property Ano As String
        Public Property Disciplina As String
        Public Property NotaValor As String
        Public Property NotaDescricao As String
        Public Property Data As Date
        Public Property Professor As String
        Public Property Turma As String
        Public Property MinimoBase100 As Double
        Public Property MaximoBase100 As Double
    End Class

    Public Class API
        Private ReadOnly _utilizador As String

        ''' <summary>utilizador is written as CreatedBy of what this API saves.</summary>
        Public Sub New(utilizador As String)
            _utilizador = utilizador
        End Sub

        Public Sub GravarAvaliacao(a As Avaliacao)
            SQL.X([Shared].BdItem.Regular, "INSERT INTO Avaliacao (" & Colunas & ", CreatedOn, CreatedBy) VALUES (@Actividade, @Aluno, @AnoLectivo, @Ano, @Disciplina, " &
                  "@NotaValor, @NotaDescricao, @Data, @Professor, @Turma, @MinimoBase100, @MaximoBase100, GETDATE(), @CreatedBy)", 30,
                  {SQL.Parameter("Actividade", a.Actividade), SQL.Parameter("Aluno", a.Aluno), SQL.Parameter("AnoLectivo", a.AnoLectivo), SQL.Parameter("Ano", a.Ano),
                   SQL.Parameter("Disciplina", a.Disciplina), SQL.Parameter("NotaValor", a.NotaValor), SQL.Parameter("NotaDescricao", a.NotaDescricao),
                   SQL.Parameter("Data", a.Data), SQL.Parameter("Professor", a.Professor), SQL.Parameter("Turma", a.Turma),
                   SQL.Parameter("MinimoBase100", a.MinimoBase100), SQL.Parameter("MaximoBase100", a.MaximoBase100), SQL.Parameter("CreatedBy", _utilizador)})
        End Sub

        ''' <summary>
        ''' Takes the V1 grades (P_ProfessorTesteNota) of the tests of these classes into V2: a grade equal
        ''' to a Valor of the scale gets that band; other grades are left behind.
        ''' </summary>
        Public Sub UpgradeDataFromV1(turmas As IEnumerable(Of Integer), notas As List(Of Nota))
            If Not turmas.Any() OrElse notas.Count = 0 Then Return
            Dim ps As New List(Of SqlParameter) From {SQL.Parameter("CreatedBy", _utilizador)}
            Dim escala = notas.Select(Function(n, i)
                                          ps.AddRange({SQL.Parameter("v" & i, n.Valor), SQL.Parameter("d" & i, n.Descricao), SQL.Parameter("mi" & i, n.MinBase100), SQL.Parameter("ma" & i, n.MaxBase100)})
                                          Return "(@v" & i & ", @d" & i & ", @mi" & i & ", @ma" & i & ")"
                                      End Function).ToList()
            Dim classes = turmas.Select(Function(t, i)
                                            ps.Add(SQL.Parameter("t" & i, t))
                                            Return "@t" & i
                                        End Function).ToList()
            SQL.X([Shared].BdItem.Regular, "INSERT INTO Avaliacao (" & Colunas & ", CreatedOn, CreatedBy) " &
                  "SELECT '{""IDInstrumentoAvaliacao"":' + CAST(t.PK_ProfessorTeste AS VARCHAR(20)) + '}', n.FK_Aluno, tu.AnoLectivo, tu.FK_Ano, t.FK_Disciplina, n.Nota, s.Descricao, " &
                  "t.Data, t.FK_Professor, t.FK_Turma, s.MinBase100, s.MaxBase100, GETDATE(), @CreatedBy " &
                  "FROM P_ProfessorTeste t JOIN P_ProfessorTesteNota n ON n.FK_ProfessorTeste = t.PK_ProfessorTeste JOIN M_Turma tu ON tu.PK_Turma = t.FK_Turma " &
                  "JOIN (VALUES " & String.Join(", ", escala) & ") s (Valor, Descricao, MinBase100, MaxBase100) ON s.Valor = n.Nota " &
                  "WHERE t.FK_Turma IN (" & String.Join(", ", classes) & ")", 600, ps)
        End Sub
    End Class

End Namespace

Namespace InovarMais.Avaliacoes.V3

    Public NotInheritable Class API
        Private Sub New()
        End Sub

        ''' <summary>Copies to AvaliacaoV3 (made when missing) the V2 evaluations of the database that it does not hold yet.</summary>
        Public Shared Sub UpgradeDataFromV2(bd As [Shared].BdItem)
            SQL.X(bd, "IF OBJECT_ID(N'dbo.AvaliacaoV3') IS NULL CREATE TABLE dbo.AvaliacaoV3 (Id INT IDENTITY PRIMARY KEY, FK_Avaliacao INT, " &
                  "Actividade VARCHAR(MAX), Aluno VARCHAR(50), AnoLectivo VARCHAR(50), Ano VARCHAR(50), Disciplina VARCHAR(50), NotaValor VARCHAR(50), " &
                  "NotaDescricao VARCHAR(MAX), Data DATETIME, Professor VARCHAR(50), Turma VARCHAR(50), MinimoBase100 FLOAT, MaximoBase100 FLOAT, " &
                  "CreatedOn DATETIME, CreatedBy VARCHAR(255)); " &
                  "INSERT INTO AvaliacaoV3 (FK_Avaliacao, " & Colunas & ", CreatedOn, CreatedBy) SELECT Id, " & Colunas & ", GETDATE(), CreatedBy " &
                  "FROM Avaliacao v WHERE NOT EXISTS (SELECT 1 FROM AvaliacaoV3 x WHERE x.FK_Avaliacao = v.Id)", 600, New List(Of SqlParameter))
        End Sub
    End Class

End Namespace

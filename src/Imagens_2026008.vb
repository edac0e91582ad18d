' Removes duplicate DocumentosSumarios rows among documents whose summary in the Sumarios database
' has a SumarioAulasConjuntas value. It then stamps that value onto the surviving documents. Two
' counts decide whether anything is done. Duplicates are marked by negating FK_Sumario, their
' orphaned FileRelation rows are removed, and the marked documents are deleted.
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Imagens_2026008
    Inherits ImagensHelper
    Implements IUpdateBD

#Region "Properties"

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.SQL.BdItem.Imagens
        End Get
    End Property

    ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2026, 10, 8, 18, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.008"
    End Function

#End Region


    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Three-part name of P_ProfessorSumario in the Sumarios database, so queries sent to
        ' Imagens can join across databases.
        Dim sumarioBd = SQL.GetBdName(SQL.BdItem.Sumarios) & ".dbo.P_ProfessorSumario"
        ' Shared FROM/WHERE: documents whose summary has a non-empty shared value, and whose own
        ' value is empty or equal to it under database_default, which avoids a collation conflict
        ' between the two databases.
        Dim fromProfessorLink = "from DocumentosSumarios d " & _
                                "inner join " & sumarioBd & " p on p.PK_ProfessorSumario = d.FK_Sumario " & _
                                "left join FileRelation r on r.Id = d.Fk_Ficheiro " & _
                                "where isnull(p.SumarioAulasConjuntas, '') <> '' " & _
                                "and (isnull(d.SumarioAulasConjuntas, '') = '' or d.SumarioAulasConjuntas = p.SumarioAulasConjuntas collate database_default) "

        Dim dtSemCopia = SQL.Q(SQL.BdItem.Imagens, "select count(*) Total " & fromProfessorLink & "and isnull(d.SumarioAulasConjuntas, '') = ''", SQL.EmptyParam)
        ' When no linked document lacks the value, there is nothing to copy; this also makes a run
        ' after a complete one exit here.
        If dtSemCopia.Rows.Count = 0 OrElse dtSemCopia.Rows(0).Try("Total", 0) = 0 Then Exit Sub

        ' This counts documents that match under database_default but differ under case-sensitive
        ' Latin1_General_CS_AS. One such document makes the whole update stop without changes.
        Dim dtMisturado = SQL.Q(SQL.BdItem.Imagens, "select count(*) Total " & fromProfessorLink & "and isnull(d.SumarioAulasConjuntas, '') <> '' and d.SumarioAulasConjuntas <> p.SumarioAulasConjuntas collate Latin1_General_CS_AS", SQL.EmptyParam)
        If dtMisturado.Rows.Count = 0 OrElse dtMisturado.Rows(0).Try("Total", 0) > 0 Then Exit Sub

        ' Partitions are per shared value and file. When the shared value equals
        ' FK_HorarioAlunosDisciplinaProfessor as text, or there is no FileRelation, the key is
        ' -PK_DocumentoSumario, so each row is its own partition and gets Ordem 1. Within a
        ' partition, rows that already have a value come first, then rows with a Descricao, then
        ' the lowest PK.
        Dim sqlOrdem = "row_number() over (partition by p.SumarioAulasConjuntas, " & _
                       "case when p.FK_HorarioAlunosDisciplinaProfessor > 0 " & _
                       "      and p.SumarioAulasConjuntas = cast(p.FK_HorarioAlunosDisciplinaProfessor as varchar(20)) " & _
                       "     then -d.PK_DocumentoSumario else isnull(r.FileId, -d.PK_DocumentoSumario) end " & _
                       "order by case when isnull(d.SumarioAulasConjuntas, '') = '' then 1 else 0 end, " & _
                       "case when isnull(d.Descricao, '') = '' then 1 else 0 end, d.PK_DocumentoSumario)"

        ' Example: documents 5 and 8 share FileId 40, and only 8 has a Descricao, so 8 gets Ordem
        ' 1 and 5 gets Ordem 2. Document 5's FK_Sumario is negated to mark it. Rows that already
        ' carry a value are never marked.
        SQL.X(SQL.BdItem.Imagens, "update d set d.FK_Sumario = -d.FK_Sumario " & _
                                  "from DocumentosSumarios d " & _
                                  "inner join (select d.PK_DocumentoSumario, " & sqlOrdem & " Ordem " & fromProfessorLink & ") x " & _
                                  "on x.PK_DocumentoSumario = d.PK_DocumentoSumario " & _
                                  "where x.Ordem > 1 and isnull(d.SumarioAulasConjuntas, '') = ''", 600, New List(Of SqlParameter))
        ' Must run before the delete below, because the FileRelation rows are found through the
        ' marked documents. A FileRelation row stays if any unmarked document still uses it;
        ' FileId 40 stays because document 8 uses it.
        SQL.X(SQL.BdItem.Imagens, "delete r from FileRelation r " & _
                                  "inner join DocumentosSumarios d on d.Fk_Ficheiro = r.Id " & _
                                  "where d.FK_Sumario < 0 " & _
                                  "and not exists (select 1 from DocumentosSumarios k where k.Fk_Ficheiro = r.Id and k.FK_Sumario >= 0)", 600, New List(Of SqlParameter))
        SQL.X(SQL.BdItem.Imagens, "delete from DocumentosSumarios where FK_Sumario < 0", 600, New List(Of SqlParameter))

        ' Runs last, so only documents that survived get the summary's shared value.
        SQL.X(SQL.BdItem.Imagens, "update d set d.SumarioAulasConjuntas = p.SumarioAulasConjuntas " & _
                                  "from DocumentosSumarios d " & _
                                  "inner join " & sumarioBd & " p on p.PK_ProfessorSumario = d.FK_Sumario " & _
                                  "where isnull(d.SumarioAulasConjuntas, '') = '' and isnull(p.SumarioAulasConjuntas, '') <> ''", 600, New List(Of SqlParameter))
    End Sub

End Class
End Namespace

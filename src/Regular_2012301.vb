' Removes evaluation rows tied to assessment instruments when duplicates among them exist.
' Actualiza first counts the duplicated groups and, only if there is at least one, copies every
' matching row into a new backup table and then deletes those rows from Avaliacao, all on the R
' database.
Imports InovarMais.Core

Namespace LorroTix
Class Regular_2012301
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get

            Return InovarMais.Core.Shared.BdItem.R

        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 11, 28, 16, 0, 0)
        End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        'Eliminar dados de avaliação duplicados com actividades para instrumentos de avaliação
        Actualiza()
    End Sub

    Private Sub Actualiza()
        Dim strSql As String

        ' Counts groups, not rows: each group is a student, subject, module, class, year and
        ' activity combination with notaid 0 that occurs more than once.
        strSql = "select count(t.aluno) from ( select aluno,Disciplina,Modulo,Turma,Ano, Actividade from avaliacao where AnoLectivo=2017 and notaid= 0 and Actividade like '%IDInstrumentoAvaliacao%' group by aluno,Disciplina,Modulo,Turma,Ano, Actividade having count(aluno)>1 ) as t "
        Dim NumReg As Integer = InovarMais.Core.Extensions.Data.DataTables.FirstCell(Of Integer)(SQL.Q(InovarMais.Core.Shared.BdItem.R, strSql), 0)
        If NumReg > 0 Then
            ' The copy runs before the delete and uses the same filter, so every deleted row,
            ' duplicated or not, has a copy; SELECT INTO creates
            ' tmp_Avaliacao_Instrumentos_Duplicados, so that table must not already exist.
            strSql = "select * into dbo.tmp_Avaliacao_Instrumentos_Duplicados from Avaliacao where AnoLectivo=2017 and notaid=0 and Actividade like '%IDInstrumentoAvaliacao%'"
            SQL.X(InovarMais.Core.Shared.BdItem.R, strSql)
            strSql = "delete from Avaliacao where AnoLectivo=2017 and notaid=0 and Actividade like '%IDInstrumentoAvaliacao%'"
            SQL.X(InovarMais.Core.Shared.BdItem.R, strSql)
        End If
    End Sub

    Public Overrides Function Version() As String
        Return "2012.301"
    End Function
End Class
End Namespace

' Adds start and end time columns to the assessment registration table and fills them in for every
' existing row from that row's class timetable. Rows are read joined to their enrolment to get the
' class key. Each class's earliest start and latest end are looked up once and cached. They are
' then written back to each row along with the modifying user and the current time. Run passes
' control to MotherRun from RegularHelper, while Version and CreatedOn identify this update step.
Imports System.Data.SqlClient
Imports LorroTix.SubSonicHelper.ConnString
Imports InovarMais.Core

Namespace LorroTix
Class Regular_2012210
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Basico
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2015, 4, 24, 15, 3, 0)
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' If creating either column returns False, the method stops before the backfill, so no
        ' update runs against a column that was not created.
        If Not CriaCampo("HoraInicio", "M_MatriculaRegistoAvaliacao", BDs.DataType.VARCHAR_10, Nothing) Then Return
        If Not CriaCampo("HoraTermo", "M_MatriculaRegistoAvaliacao", BDs.DataType.VARCHAR_10, Nothing) Then Return

        Using dtAP = SQL.Q([Shared].BdItem.Basico, "select * from M_MatriculaRegistoAvaliacao join M_Matricula on FK_Matricula = PK_Matricula")
            ' Caches the pair of times per class key, so D_TempoLectivoTurma is queried once per
            ' class rather than once per row; rows whose FK_Turma reads as the fallback 0 all
            ' share one entry.
            Dim dicTurmas As New Dictionary(Of Integer, Tuple(Of String, String))
            For Each row As DataRow In dtAP.Rows
                Dim idTurma = Data.DataRows.Try(row, "FK_Turma", 0)
                Dim horas As Tuple(Of String, String)
                If Not dicTurmas.ContainsKey(idTurma) Then
                    Using dt = SQL.Q([Shared].BdItem.Basico, "select min(HoraInicio) Inicio, max(HoraTermo) Termo from D_TempoLectivoTurma where isnull(HoraInicio, '') <> '' and isnull(HoraTermo, '') <> '' and FK_Turma = " & idTurma)
                        ' 08:00 and 18:00 stay in place when the query returns no row, and they
                        ' are also handed to Try as the fallback for each column.
                        Dim auxInicio = "08:00"
                        Dim auxTermo = "18:00"
                        If dt.Rows.Count > 0 Then
                            auxInicio = Data.DataRows.Try(Of String)(dt.Rows(0), "Inicio", auxInicio)
                            auxTermo = Data.DataRows.Try(Of String)(dt.Rows(0), "Termo", auxTermo)
                        End If
                        dicTurmas(idTurma) = Tuple.Create(auxInicio, auxTermo)
                    End Using
                End If
                ' Whether freshly added or cached, every row of the same class receives the same
                ' start and end strings.
                horas = dicTurmas(idTurma)
                SQL.X([Shared].BdItem.Basico, "update M_MatriculaRegistoAvaliacao set HoraInicio = @HoraInicio, HoraTermo = @HoraTermo, ModifiedBy = @By, ModifiedOn = getdate() where PK_MatriculaRegistoAvaliacao = " & Data.DataRows.Try(row, "PK_MatriculaRegistoAvaliacao", 0), SQL.Parameter("HoraInicio", horas.Item1), SQL.Parameter("HoraTermo", horas.Item2), SQL.Parameter("By", By()))
            Next
        End Using
    End Sub

    Public Overrides Function Version() As String
        Return "2012.210"
    End Function
End Class
End Namespace

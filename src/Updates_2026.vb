' Schema and data updates for the ApiGestao database, one class per update, each inheriting
' IdentHelper and implementing IUpdateBD. Every update class reports ApiGestao as its Bd, a fixed
' CreatedOn and a distinct "2026.0NN" Version, and its Run hands the school key to the inherited
' MotherRun; the changes each update makes sit in its ChildRun override. Those changes add
' columns, tables and an index, with table-existence guards where a table may be absent, and
' repair timetable slots, old sessions and overtime approver names with SQL. Several repairs
' swallow every exception so a failing step does not propagate out of ChildRun.
' ManchaHorariaReparacaoSql exposes two of the timetable repair statements as constants.
Imports System.Data.SqlClient
Imports InovarMais
Imports InovarMais.Core.Extensions.Data
Imports ServiceStack.OrmLite

Namespace LorroTix
''' <summary>
''' The members here follow the same shape in every update class below; only the ChildRun body
''' differs between them.
''' </summary>
Friend Class Ident_2026012
    Inherits IdentHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Names the database the update applies to; every class in this file returns ApiGestao.
    ''' </summary>
    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.ApiGestao
        End Get
    End Property

    ''' <summary>
    ''' A constant built in code, so the same value is returned on every call.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 9, 7, 10, 0, 0)
        End Get
    End Property

    ''' <summary>
    ''' Year and sequence identifier; each class in this file returns a different string.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2026.012"
    End Function

    ''' <summary>
    ''' Passes the school key unchanged to the inherited MotherRun and does nothing before or after
    ''' that call.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        EliminaCampo("IdEscola", "HorasExtraImportadas")
    End Sub

End Class

Friend Class Ident_2026013
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.ApiGestao
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 9, 7, 17, 45, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.013"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The columns are created first through the inherited helper; the SQL below only touches the
    ''' existing Fim column, so its order relative to them does not matter.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("MinAtividades", "AtividadeExtraConfigPeriodo", BDs.DataType.INT, 0)
        CriaCampo("MaxAtividades", "AtividadeExtraConfigPeriodo", BDs.DataType.INT, 0)
        CriaCampo("EscolhaUnicaHorario", "AtividadeExtra", BDs.DataType.BIT, False)
        CriaCampo("IdHorario", "AtividadeExtraAluno", BDs.DataType.INT, Nothing)
        ' The connection comes from the shared factory and is disposed when the Using block ends,
        ' including when ExecuteSql throws.
        Using db = IdentDataConnection.DBFactory.OpenDbConnection
            ' Moves every Fim whose time part is exactly midnight to the last second of that same
            ' day: CAST to DATE drops the time, CAST back to DATETIME gives midnight, adding one
            ' day and subtracting one second gives 23:59:59. A Fim of 00:00:00 becomes 23:59:59 on
            ' the same calendar day; rows already changed no longer match the WHERE.
            db.ExecuteSql("UPDATE AtividadeExtraConfigPeriodo SET Fim = DATEADD(SECOND, -1, DATEADD(DAY, 1, CAST(CAST(Fim AS DATE) AS DATETIME))) WHERE CAST(Fim AS TIME) = '00:00:00'")
        End Using
    End Sub

End Class

Friend Class Ident_2026014
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.ApiGestao
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 9, 9, 17, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.014"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection
            ' Creates the table from the ORM model when it is absent; an existing table is left as
            ' it is.
            db.CreateTableIfNotExists(Of IdentOrmModel.SumarioRecursoLink)()
            ' The widening runs whenever the table exists, whether it was just created above or
            ' was already there, so a table created with a narrower ThumbnailBase64 also ends up
            ' as VARCHAR(MAX).
            If db.TableExists("S_SumarioRecursoLink") Then
                db.ExecuteSql("ALTER TABLE S_SumarioRecursoLink ALTER COLUMN ThumbnailBase64 VARCHAR(MAX)")
            End If
        End Using
    End Sub

End Class

Friend Class Ident_2026016
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.ApiGestao
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 9, 10, 10, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.016"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection
            ' Only creates the table; a later update adds the IdDocente column to this same model.
            db.CreateTableIfNotExists(Of IdentOrmModel.AnotacaoDeAula)()
        End Using
    End Sub

End Class
Friend Class Ident_2026017
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.ApiGestao
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 9, 10, 10, 30, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("Local", "M_MatriculaComportamentoAluno", BDs.DataType.VARCHAR_500, Nothing)
        CriaCampo("IdUtilizador", "M_MatriculaComportamentoAluno", BDs.DataType.INT, Nothing)
    End Sub

    Public Overrides Function Version() As String
        Return "2026.017"
    End Function

End Class

Friend Class Ident_2026022
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.ApiGestao
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 9, 30, 18, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.022"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection()
            ' Each column addition is guarded by a check on its own table, because adding a column
            ' to a table that does not exist would throw and stop the rest of ChildRun.
            If db.TableExists("CandidaturasConfig") Then
                db.AddColumnIfNotExists(Of IdentOrmModel.CandidaturasConfig)(Function(x) x.UsaSistemaPontuacao, Nothing, "", True)
            End If
            If db.TableExists("Candidatura") Then
                db.AddColumnIfNotExists(Of IdentOrmModel.Candidatura)(Function(x) x.Pontuacao, Nothing, "", True)
            End If
            If db.TableExists("CandidaturaResposta") Then
                db.AddColumnIfNotExists(Of IdentOrmModel.CandidaturaResposta)(Function(x) x.Pontuacao, Nothing, "", True)
                db.AddColumnIfNotExists(Of IdentOrmModel.CandidaturaResposta)(Function(x) x.PontuacaoValidada, Nothing, "", True)
            End If
            ' Unlike the column additions, this table is created unconditionally, and nothing
            ' happens when it already exists.
            db.CreateTableIfNotExists(Of IdentOrmModel.CandidaturasSubEstadoConfig)()
            If db.TableExists("Candidatura") Then
                db.AddColumnIfNotExists(Of IdentOrmModel.Candidatura)(Function(x) x.IdSubEstado, Nothing, "", True)
                db.AddColumnIfNotExists(Of IdentOrmModel.Candidatura)(Function(x) x.DataAlteracaoSubEstado, Nothing, "", True)
            End If
            ' The history and form-config tables get the same sub-state column as Candidatura,
            ' each under its own existence check.
            If db.TableExists("CandidaturasHistorico") Then
                db.AddColumnIfNotExists(Of IdentOrmModel.CandidaturasHistorico)(Function(x) x.IdSubEstado, Nothing, "", True)
            End If
            If db.TableExists("CandidaturasConfigFormulario") Then
                db.AddColumnIfNotExists(Of IdentOrmModel.CandidaturasConfigFormulario)(Function(x) x.IdSubEstado, Nothing, "", True)
            End If
        End Using
    End Sub

End Class

Friend Class Ident_2026015
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.ApiGestao
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 9, 10, 10, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.015"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("EquivalenciaEstrangeira10Ano", "D_HabilitacoesSecundario", BDs.DataType.BIT, Nothing)
        CriaCampo("EquivalenciaEstrangeira11Ano", "D_HabilitacoesSecundario", BDs.DataType.BIT, Nothing)
        CriaCampo("NotaEquivalenciaEstrangeira", "D_HabilitacoesSecundario", BDs.DataType.FLOAT, Nothing)
    End Sub

End Class
Friend Class Ident_2026018
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.ApiGestao
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 9, 18)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.018"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection
            db.CreateTableIfNotExists(Of IdentOrmModel.AtividadeExtraLog)()
        End Using
    End Sub

End Class

Friend Class Ident_2026019
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.ApiGestao
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 9, 23, 12, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.019"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("MinAtividades", "AtividadeExtraConfigTipo", BDs.DataType.INT, 0)
        CriaCampo("ListaEspera", "AtividadeExtraConfigTipo", BDs.DataType.BIT, False)
        ' Ativo is created with True as its value argument, while ListaEspera gets False until the
        ' copy below.
        CriaCampo("Ativo", "AtividadeExtraConfigTipo", BDs.DataType.BIT, True)

        Using db = IdentDataConnection.DBFactory.OpenDbConnection
            ' The connection is opened only after all CriaCampo calls, so ListaEspera already
            ' exists when the UPDATE names it.
            db.CreateTableIfNotExists(Of IdentOrmModel.AtividadeExtraPeriodoTipo)()
            ' Copies each academic year's PermiteListaEspera from the general config into every
            ' type row of the same AnoLetivo; type rows whose year has no general row keep the
            ' value given when the column was created.
            db.ExecuteSql("UPDATE t SET t.ListaEspera = g.PermiteListaEspera FROM AtividadeExtraConfigTipo t INNER JOIN AtividadeExtraConfigGeral g ON g.AnoLetivo = t.AnoLetivo")
        End Using
    End Sub

End Class

Friend Class Ident_2026020
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.ApiGestao
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 9, 28, 12, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.020"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("MinInscricoes", "AtividadeExtraConfigHorario", BDs.DataType.INT, 0)
        CriaCampo("MaxInscricoes", "AtividadeExtraConfigHorario", BDs.DataType.INT, 0)
        ' The five Oculta flags all land on the type config table, created with False as their
        ' value argument.
        CriaCampo("OcultaTecnicos", "AtividadeExtraConfigTipo", BDs.DataType.BIT, False)
        CriaCampo("OcultaPropina", "AtividadeExtraConfigTipo", BDs.DataType.BIT, False)
        CriaCampo("OcultaNumInscricoes", "AtividadeExtraConfigTipo", BDs.DataType.BIT, False)
        CriaCampo("OcultaDescricao", "AtividadeExtraConfigTipo", BDs.DataType.BIT, False)
        CriaCampo("OcultaListaEspera", "AtividadeExtraConfigTipo", BDs.DataType.BIT, False)
    End Sub

End Class

Friend Class Ident_2026021
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.ApiGestao
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 9, 29, 12, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.021"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection()
            ' Adds the column through the ORM model's property rather than by name, so the column
            ' name follows the model.
            db.AddColumnIfNotExists(Of IdentOrmModel.AnotacaoDeAula)(Function(x) x.IdDocente, Nothing, "", True)
        End Using
    End Sub

End Class

Friend Class Ident_2026023
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.ApiGestao
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 10, 1, 12, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.023"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Every exception is swallowed, so a failure here never propagates out of ChildRun; a missing
    ''' table just exits early.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        Try
            Using db = IdentDataConnection.DBFactory.OpenDbConnection()
                If Not db.TableExists("H_ManchaHoraria") Then Exit Sub
                ' Both statements share one transaction; if either throws, Commit is never reached
                ' and disposing the uncommitted transaction rolls the first one back.
                Using trans = db.OpenTransaction()
                    ' Deletes exported slots with an empty GrupoRecrutamento in schedules with no
                    ' Estado '2' row, but only where the same AnoLetivo and IdHorario also holds
                    ' an unexported row or a later export. Example: exports 5 and 7 in one
                    ' schedule, no Estado '2': empty-group rows of export 5 go because 7 > 5,
                    ' while rows of export 7 stay unless an unexported row exists.
                    db.ExecuteSql("DELETE h FROM H_ManchaHoraria h WHERE h.IdExportacao IS NOT NULL AND ISNULL(DATALENGTH(h.GrupoRecrutamento), 0) = 0 AND NOT EXISTS (SELECT 1 FROM H_ManchaHoraria f WHERE f.AnoLetivo = h.AnoLetivo AND f.IdHorario = h.IdHorario AND f.Estado = '2') AND EXISTS (SELECT 1 FROM H_ManchaHoraria o WHERE o.AnoLetivo = h.AnoLetivo AND o.IdHorario = h.IdHorario AND (o.IdExportacao IS NULL OR o.IdExportacao > h.IdExportacao))")
                    ' Must run after the delete: it clears IdExportacao on the remaining matching
                    ' rows, and once cleared, no row would satisfy the delete's IS NOT NULL
                    ' condition any more.
                    db.ExecuteSql("UPDATE h SET h.IdExportacao = NULL FROM H_ManchaHoraria h WHERE h.IdExportacao IS NOT NULL AND ISNULL(DATALENGTH(h.GrupoRecrutamento), 0) = 0 AND NOT EXISTS (SELECT 1 FROM H_ManchaHoraria f WHERE f.AnoLetivo = h.AnoLetivo AND f.IdHorario = h.IdHorario AND f.Estado = '2')")
                    trans.Commit()
                End Using
            End Using
        Catch ex As Exception

        End Try
    End Sub

End Class

Friend Class Ident_2026024
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.ApiGestao
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 10, 3, 12, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.024"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Same guard, transaction and swallowed-exception structure as Ident_2026023, with statements
    ''' identical to the two constants in ManchaHorariaReparacaoSql.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        Try
            Using db = IdentDataConnection.DBFactory.OpenDbConnection()
                If Not db.TableExists("H_ManchaHoraria") Then Exit Sub
                Using trans = db.OpenTransaction()
                    ' Runs first because it turns IdDisciplina '--' into an empty value, which the
                    ' next statement then counts as a missing discipline when it checks the
                    ' unexported rows.
                    db.ExecuteSql("UPDATE H_ManchaHoraria SET IdDisciplina = '', ModifiedOn = GETDATE(), ModifiedBy = 'Inovar+AZ' WHERE IdDisciplina = '--'")
                    ' Gives each unexported slot its schedule's highest export id, but only when
                    ' the schedule has no Estado '2' row, every unexported row lacks IdTurma or
                    ' IdDisciplina as tested, and no unexported row matches a row of that export
                    ' on AppItem, day, times and keys. Example: exports 3 and 8 with two such
                    ' rows, no match: both get 8.
                    db.ExecuteSql("UPDATE p SET p.IdExportacao = m.IdExportacao, p.ModifiedOn = GETDATE(), p.ModifiedBy = 'Inovar+AZ' FROM H_ManchaHoraria p JOIN (SELECT AnoLetivo, IdHorario, MAX(IdExportacao) AS IdExportacao FROM H_ManchaHoraria WHERE IdExportacao IS NOT NULL GROUP BY AnoLetivo, IdHorario) m ON m.AnoLetivo = p.AnoLetivo AND m.IdHorario = p.IdHorario WHERE p.IdExportacao IS NULL AND NOT EXISTS (SELECT 1 FROM H_ManchaHoraria f WHERE f.AnoLetivo = p.AnoLetivo AND f.IdHorario = p.IdHorario AND f.Estado = '2') AND NOT EXISTS (SELECT 1 FROM H_ManchaHoraria v WHERE v.AnoLetivo = p.AnoLetivo AND v.IdHorario = p.IdHorario AND v.IdExportacao IS NULL AND NOT (((ISNULL(v.TipoEvento, '') <> '2' OR v.FK_Turma > 0) AND ISNULL(DATALENGTH(v.IdTurma), 0) = 0) OR (ISNULL(v.TipoEvento, '') <> '2' AND ISNULL(DATALENGTH(v.IdDisciplina), 0) = 0))) AND NOT EXISTS (SELECT 1 FROM H_ManchaHoraria x JOIN H_ManchaHoraria e ON e.AnoLetivo = x.AnoLetivo AND e.IdHorario = x.IdHorario AND e.IdExportacao = m.IdExportacao WHERE x.AnoLetivo = p.AnoLetivo AND x.IdHorario = p.IdHorario AND x.IdExportacao IS NULL AND e.AppItem = x.AppItem AND ISNULL(e.IdDia, '') = ISNULL(x.IdDia, '') AND ISNULL(e.HoraInicio, '') = ISNULL(x.HoraInicio, '') AND ISNULL(e.HoraFim, '') = ISNULL(x.HoraFim, '') AND ((ISNULL(x.TipoEvento, '') <> '2' AND ISNULL(e.TipoEvento, '') <> '2' AND e.FK_Turma = x.FK_Turma AND e.FK_Disciplina = x.FK_Disciplina AND e.FK_Professor = x.FK_Professor AND e.Turno = x.Turno) OR (ISNULL(x.TipoEvento, '') = '2' AND ISNULL(e.TipoEvento, '') = '2' AND ISNULL(e.FK_ProfessorActividadeNaoLectiva, 0) = ISNULL(x.FK_ProfessorActividadeNaoLectiva, 0))))")
                    trans.Commit()
                End Using
            End Using
        Catch ex As Exception

        End Try
    End Sub

End Class

''' <summary>
''' SQL de reparação das manchas horárias (também corrido no <see cref="Ident_2026024"/>).
''' </summary>
Public NotInheritable Class ManchaHorariaReparacaoSql
    ''' <summary>
    ''' The private constructor prevents instances; the class only carries constants.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Must be executed before RepararMeioExportados for the same reason as in Ident_2026024: '--'
    ''' would otherwise count as a filled discipline.
    ''' </summary>
    Public Const LimparDisciplinaPorModulos As String = "UPDATE H_ManchaHoraria SET IdDisciplina = '', ModifiedOn = GETDATE(), ModifiedBy = 'Inovar+AZ' WHERE IdDisciplina = '--'"

    ''' <summary>
    ''' Its text matches the second statement run in Ident_2026024, so a change to one leaves the
    ''' other as it was.
    ''' </summary>
    Public Const RepararMeioExportados As String = "UPDATE p SET p.IdExportacao = m.IdExportacao, p.ModifiedOn = GETDATE(), p.ModifiedBy = 'Inovar+AZ' FROM H_ManchaHoraria p JOIN (SELECT AnoLetivo, IdHorario, MAX(IdExportacao) AS IdExportacao FROM H_ManchaHoraria WHERE IdExportacao IS NOT NULL GROUP BY AnoLetivo, IdHorario) m ON m.AnoLetivo = p.AnoLetivo AND m.IdHorario = p.IdHorario WHERE p.IdExportacao IS NULL AND NOT EXISTS (SELECT 1 FROM H_ManchaHoraria f WHERE f.AnoLetivo = p.AnoLetivo AND f.IdHorario = p.IdHorario AND f.Estado = '2') AND NOT EXISTS (SELECT 1 FROM H_ManchaHoraria v WHERE v.AnoLetivo = p.AnoLetivo AND v.IdHorario = p.IdHorario AND v.IdExportacao IS NULL AND NOT (((ISNULL(v.TipoEvento, '') <> '2' OR v.FK_Turma > 0) AND ISNULL(DATALENGTH(v.IdTurma), 0) = 0) OR (ISNULL(v.TipoEvento, '') <> '2' AND ISNULL(DATALENGTH(v.IdDisciplina), 0) = 0))) AND NOT EXISTS (SELECT 1 FROM H_ManchaHoraria x JOIN H_ManchaHoraria e ON e.AnoLetivo = x.AnoLetivo AND e.IdHorario = x.IdHorario AND e.IdExportacao = m.IdExportacao WHERE x.AnoLetivo = p.AnoLetivo AND x.IdHorario = p.IdHorario AND x.IdExportacao IS NULL AND e.AppItem = x.AppItem AND ISNULL(e.IdDia, '') = ISNULL(x.IdDia, '') AND ISNULL(e.HoraInicio, '') = ISNULL(x.HoraInicio, '') AND ISNULL(e.HoraFim, '') = ISNULL(x.HoraFim, '') AND ((ISNULL(x.TipoEvento, '') <> '2' AND ISNULL(e.TipoEvento, '') <> '2' AND e.FK_Turma = x.FK_Turma AND e.FK_Disciplina = x.FK_Disciplina AND e.FK_Professor = x.FK_Professor AND e.Turno = x.Turno) OR (ISNULL(x.TipoEvento, '') = '2' AND ISNULL(e.TipoEvento, '') = '2' AND ISNULL(e.FK_ProfessorActividadeNaoLectiva, 0) = ISNULL(x.FK_ProfessorActividadeNaoLectiva, 0))))"
End Class

Friend Class Ident_2026025
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.ApiGestao
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 10, 4, 12, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.025"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The cleanup and the index sit in separate Try blocks, so the index is still attempted when
    ''' the cleanup throws, and neither failure propagates.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        Try
            ApagaSessoesAntigas()
        Catch ex As Exception
            ' ao migrar, a ApiGestao não pode abortar por causa da limpeza
        End Try
        Try
            ' Requests an index on the Token column of ApiUserSession through the inherited
            ' helper.
            CriaIndex("ApiUserSession", "Idx_ApiUserSession_Token", New String() {"Token"}, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The batch is sent as one SQL text with an empty parameter list, since the only variable, the
    ''' cutoff, is computed inside SQL Server.
    ''' </summary>
    Private Sub ApagaSessoesAntigas()
        ' The cutoff is three days before the server's current time; a session goes only when both
        ' Start and ExpiresAt are older. Each loop deletes 4000 rows at a time and stops after a
        ' batch under 4000: 9000 old sessions go as 4000, 4000, 1000. Sessions are deleted first
        ' so their BlazorRequest rows become orphans and go in the second loop.
        Dim sqlApagaSessoes = "DECLARE @limite DATETIME = DATEADD(DAY, -3, GETDATE()); " &
                            "WHILE 1 = 1 BEGIN DELETE TOP (4000) FROM ApiUserSession WHERE Start < @limite AND ExpiresAt < @limite; IF @@ROWCOUNT < 4000 BREAK; END; " &
                            "WHILE 1 = 1 BEGIN DELETE TOP (4000) FROM BlazorRequest WHERE NOT EXISTS (SELECT 1 FROM ApiUserSession s WHERE s.Id = BlazorRequest.ApiSessionId); IF @@ROWCOUNT < 4000 BREAK; END;"
        Core.SQL.X(Core.Shared.BdItem.ApiGestao, sqlApagaSessoes, 300, New List(Of SqlParameter)())
    End Sub

End Class

Friend Class Ident_2026026
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.ApiGestao
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 10, 6, 12, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.026"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Each fill step has its own Try, so the slot fill still runs when the first step fails.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        Try
            PreencheNomeAprovador()
        Catch ex As Exception
            ' ao migrar para a coluna nova, a ApiGestao não pode abortar por causa do preenchimento
        End Try
        Try
            PreencheNomeAprovadorManchas()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PreencheNomeAprovador()
        ' correr só se as colunas NomeAprovador e NifAprovador existirem; compara-se pelo NIF
        Dim dtExiste = Core.SQL.Q(Core.Shared.BdItem.ApiGestao, "SELECT CASE WHEN COL_LENGTH('HorasExtraImportadas', 'NomeAprovador') IS NOT NULL AND COL_LENGTH('HorasExtraImportadas', 'NifAprovador') IS NOT NULL THEN 1 ELSE 0 END AS Existe", Core.SQL.EmptyParam)
        ' COL_LENGTH returns NULL for a missing column, so Existe is 1 only when both approver
        ' columns exist; an empty result or any other value leaves the method without touching
        ' data.
        If dtExiste.Rows.Count = 0 OrElse dtExiste.Rows(0).Try(Of Integer)("Existe", 0) <> 1 Then Exit Sub
        ' Fills a blank approver name from the newest other row (by CreatedOn, then Id) with the
        ' same trimmed NIF and a non-blank name. The EXISTS clause limits the update to rows that
        ' have such a donor, so rows without one are left unchanged. Example: rows with the same
        ' NIF named '', 'A' older and 'B' newer: the blank one gets 'B'.
        Core.SQL.X(Core.Shared.BdItem.ApiGestao,
            "UPDATE HorasExtraImportadas " &
            "SET NomeAprovador = " &
            "    (SELECT TOP 1 LTRIM(RTRIM(s.NomeAprovador)) " &
            "     FROM HorasExtraImportadas s " &
            "     WHERE LTRIM(RTRIM(s.NifAprovador)) = LTRIM(RTRIM(HorasExtraImportadas.NifAprovador)) " &
            "     AND LTRIM(RTRIM(ISNULL(s.NomeAprovador, ''))) <> '' " &
            "     ORDER BY s.CreatedOn DESC, s.Id DESC) " &
            "WHERE LTRIM(RTRIM(ISNULL(NomeAprovador, ''))) = '' " &
            "AND LTRIM(RTRIM(ISNULL(NifAprovador, ''))) <> '' " &
            "AND EXISTS (SELECT 1 FROM HorasExtraImportadas s " &
            "            WHERE LTRIM(RTRIM(s.NifAprovador)) = LTRIM(RTRIM(HorasExtraImportadas.NifAprovador)) " &
            "            AND LTRIM(RTRIM(ISNULL(s.NomeAprovador, ''))) <> '')",
            300, New List(Of SqlParameter)())
    End Sub

    ' Preenche também o nome nas manchas de horas extra que já têm o Id do aprovador mas não o nome.
    Private Sub PreencheNomeAprovadorManchas()
        ' The weekday is derived from Data as the day count since a fixed reference day, modulo 7,
        ' plus 1, as text: a Data ten days after it gives 10 % 7 + 1 = 4. Style 108 cut to five
        ' characters gives the start as 'hh:mm', e.g. 14:30. Only undeleted imports placed in the
        ' timetable with a non-blank name are used.
        Core.SQL.X(Core.Shared.BdItem.ApiGestao,
            "UPDATE m SET m.HoraExtraNomeAprovador = he.NomeAprovador FROM H_ManchaHoraria m JOIN HorasExtraImportadas he ON he.IdProfessor = m.FK_Professor AND he.AppItem = m.AppItem     AND he.IdTurma = m.FK_Turma AND he.IdDisciplina = m.FK_Disciplina AND he.NumeroTurno = m.Turno     AND CONVERT(varchar(5), (DATEDIFF(day, '19000107', he.Data) % 7) + 1) = m.IdDia     AND CONVERT(varchar(5), he.Data, 108) = m.HoraInicio WHERE m.IdRegime = '2' AND ISNULL(m.HoraExtraIdAprovador, '') <> '' AND ISNULL(m.HoraExtraNomeAprovador, '') = '' AND he.AtribuidaHorario = 1 AND he.DeletedOn IS NULL AND ISNULL(he.NomeAprovador, '') <> ''",
            300, New List(Of SqlParameter)())
    End Sub
End Class
End Namespace

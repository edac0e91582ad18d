' Copies classes, their school and UFCD modules, module teachers, enrolments, per-enrolment module
' results, lesson summaries and absences from the DALEducacaoFormacaoAdultos source tables into
' the EFA_ tables in SQL Server. Run reads every source row once, builds lists of new entities in
' memory, turns each list into a DataTable with ToDataTable and writes it with BulkInsert through
' SqlBulkCopy. Plain SQL then runs after the bulk copy: it resets foreign keys by joining on the
' pk...Original columns stored on each new row, deletes placeholder classes, and copies summaries
' and absences with their source keys as identity values. AuxSumarios adds summaries that are
' still missing, one at a time. RestartMigrationSumariosAndKeepExisting rebuilds both summary
' tables and then saves back the rows they held before. The summary SQL depends on class and
' module rows that Run has already produced, so Run must come first.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports ServiceStack.OrmLite
Imports LorroTix.DALEducacaoFormacaoAdultos
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix.EFAOrmModel
''' <summary>
''' Holds only shared members and no fields. The bulk copies use an OrmLite connection from
''' EFADataConnection, and every plain SQL call goes through BdItem.Cof.
''' </summary>
Public Class MigraEFA
    ''' <summary>
    ''' Writes nothing when the EFA factory already returns any class, so any later call after a run
    ''' that inserted classes leaves everything unchanged. The steps run in this order: load
    ''' sources, build lists, bulk copy, reset keys, delete placeholders, then copy summaries and
    ''' absences.
    ''' </summary>
    Public Shared Sub Run()
        Try
            Dim dataProcessamento = Now

            'Verificações para impedir processamento duplo
            If DataAcessFactorys.EFAFactory.GetTurmas.Any Then

            Else
                ' Each source collection is loaded whole, and child collections are grouped with
                ' ToLookup so a class finds its children without another query. A lookup returns
                ' an empty sequence for a missing key, so a class without modules, enrolments or
                ' teachers just produces no child rows.
                Dim declaracoesAntigas = New TurmaCollection().Load.GetList
                Dim allModuloUfcd = New ModuloUfcdTurmaCollection().Load().GetList.ToLookup(Function(x) x.Fk_Turma)
                Dim allModulo = New ModuloTurmaCollection().Load().GetList.ToLookup(Function(x) x.Fk_Turma)
                Dim allMatriculas = New MatriculaCollection().Load().GetList.ToLookup(Function(x) x.Fk_Turma)
                ' Lines are keyed by enrolment id and module-row id joined with '#'. For example,
                ' enrolment 12 and module row 7 give "12#7", and the separator keeps that key
                ' apart from "1#27". The loops below build the same text with CStr, which matches
                ' ToString for integer ids.
                Dim lookupMatriculasModulos = New LinhaMatriculaUfcdCollection().Load().GetList.ToLookup(Function(x) x.Fk_Matricula.ToString & "#" & x.Fk_ModuloUfcdTurma.ToString)
                Dim lookupMatriculasModulosEscolar = New LinhaMatriculaCollection().Load().GetList.ToLookup(Function(x) x.Fk_Matricula.ToString & "#" & x.Fk_ModuloTurma.ToString)
                ' Teachers are grouped by the module-per-class row, not by the module id, so each
                ' teacher stays with the exact source row it was linked to.
                Dim allProfessorModuloUFCD = New ProfessorUfcdCollection().Load().GetList.ToLookup(Function(x) x.Fk_ModuloUfcdTurma)
                Dim allProfessorModuloEscolar = New ProfessorModuloCollection().Load().GetList.ToLookup(Function(x) x.Fk_ModuloTurma)

                ' Sentinel start and end value that marks placeholder classes. The delete after
                ' the key updates removes rows whose start and end both equal it, so no real class
                ' may carry it in both fields.
                Dim inicioFimNull = New DateTime(2099, 1, 1)
                ' This connection serves only the five bulk copies. All SQL.X calls after the
                ' Using block use BdItem.Cof instead.
                Using db = EFADataConnection.DBFactory.OpenDbConnection

                    ' Everything is held in memory for the whole run and written with one bulk
                    ' copy per table, so memory grows with the total number of source rows.
                    Dim newTurmas = New List(Of Turma)
                    Dim newTurmasModulos = New List(Of TurmaModulo)
                    Dim newMatriculas = New List(Of Matricula)
                    Dim newMatriculasModulos = New List(Of MatriculaModulo)
                    Dim newTurmasModulosProfessores = New List(Of TurmaModuloProfessor)

                    ' Visits every number from 1 to the highest Pk_Turma, not just the keys that
                    ' exist, so newTurmas holds one row per number, in order. For example, source
                    ' keys 1, 2 and 4 give class rows 1, 2, a placeholder, and 4. The summary SQL
                    ' later writes s.FK_Turma straight into IdTurma and joins EFA_TurmaModulo on
                    ' it, which lines up only when new class ids follow this numbering. With no
                    ' source classes, Max throws and the Catch logs it.
                    For i = 1 To declaracoesAntigas.Max(Function(x) x.Pk_Turma)
                        Dim declaracao = declaracoesAntigas.FirstOrDefault(Function(x) x.Pk_Turma = i)

                        ' A placeholder gets only the sentinel start and end. Every other property
                        ' keeps its default, and no module, teacher or enrolment is created for
                        ' it.
                        If declaracao Is Nothing Then
                            Dim item = New Turma
                            item.Fim = inicioFimNull
                            item.Inicio = inicioFimNull
                            newTurmas.Add(item)
                        Else
                            With declaracao
                                Dim item = New Turma
                                With item
                                    .Designacao = declaracao.Nome
                                    .Inicio = declaracao.Inicio
                                    .Fim = declaracao.Fim

                                    .IdDocenteMediador = declaracao.Fk_ProfessorDirectorTurma
                                    .ExportarMISI = declaracao.ExportaMISI
                                    .Agrupar = declaracao.AgrupaParaExportacao
                                    .IdTurmaMISI = declaracao.IDTurmaMISI
                                    .ValidarHorasSumario = declaracao.ValidaHorasSumario
                                    .IdEscola = declaracao.Fk_Escola
                                    .Financiada = declaracao.Financiamento

                                    .FCT = declaracao.Fct
                                    .Termo = declaracao.Termo

                                    ' The same text is copied to every enrolment of the class
                                    ' below, so both tables hold the same referencial code.
                                    .CodReferencial = CStr(declaracao.CodigoReferenciaUFCD)
                                    .NivelReferencial = declaracao.NivelCursoUFCD
                                    .NomeReferencial = declaracao.Designacao

                                    .LE = declaracao.LinguaEstrangeira

                                    .IdTipologia = declaracao.Fk_Curso
                                    ' The source key is kept so the UPDATE statements after the
                                    ' bulk copy can find this class again.
                                    .pkTurmaOriginal = declaracao.Pk_Turma
                                    .CreatedOn = Now
                                End With
                                newTurmas.Add(item)

                                Dim matriculas = allMatriculas(declaracao.Pk_Turma)

                                ' Module ids already added for this class. A second source row
                                ' with the same Fk_Modulo is skipped together with its teachers.
                                ' The list is emptied before the school modules, so one id can
                                ' appear once as a UFCD module and once as a school module.
                                Dim newmodulos As New List(Of Integer)

                                'Todos os ModulosUFCD
                                For Each modulo In allModuloUfcd(declaracao.Pk_Turma)
                                    If newmodulos.Contains(modulo.Fk_Modulo) Then
                                    Else
                                        newmodulos.Add(modulo.Fk_Modulo)

                                        Dim moduloTarget = New TurmaModulo
                                        With moduloTarget
                                            ' The class has not been inserted yet, so whatever
                                            ' item.Id holds here is overwritten by the
                                            ' EFA_TurmaModulo UPDATE, which sets IdTurma by
                                            ' matching pkTurmaOriginal.
                                            .IdTurma = item.Id
                                            .IdModuloUFCD = modulo.Fk_Modulo
                                            .pkTurmaOriginal = declaracao.Pk_Turma
                                            ' The teacher rows below carry the same source row
                                            ' key, because the later three-key join needs it to
                                            ' attach them to this module.
                                            .pkTurmaModuloUFCDOriginal = modulo.Pk_ModuloUfcdTurma
                                            .CreatedOn = Now

                                        End With
                                        newTurmasModulos.Add(moduloTarget)

                                        For Each professor In allProfessorModuloUFCD(modulo.Pk_ModuloUfcdTurma)
                                            Dim professorTarget As New TurmaModuloProfessor
                                            professorTarget.Ativo = professor.Activo
                                            ' Missing or unparsable text becomes the fixed 1900
                                            ' value instead of making CDate throw. The start date
                                            ' below follows the same rule.
                                            professorTarget.Fim = If(IsDate(professor.Fim), CDate(professor.Fim), New DateTime(1900, 1, 1))
                                            professorTarget.Inicio = If(IsDate(professor.Inicio), CDate(professor.Inicio), New DateTime(1900, 1, 1))

                                            professorTarget.IdProfessor = professor.Fk_Professor
                                            ' Like IdTurma, this value is replaced after the bulk
                                            ' copy by matching the original class and module keys.
                                            professorTarget.IdTurmaModulo = moduloTarget.Id

                                            professorTarget.pkTurmaOriginal = declaracao.Pk_Turma
                                            professorTarget.pkTurmaModuloUFCDOriginal = modulo.Pk_ModuloUfcdTurma
                                            professorTarget.CreatedOn = Now

                                            newTurmasModulosProfessores.Add(professorTarget)
                                        Next
                                    End If
                                Next


                                newmodulos = New List(Of Integer)

                                'Todos os ModulosEscolares
                                For Each modulo In allModulo(declaracao.Pk_Turma)
                                    If newmodulos.Contains(modulo.Fk_Modulo) Then
                                    Else
                                        newmodulos.Add(modulo.Fk_Modulo)

                                        Dim moduloTarget = New TurmaModulo
                                        With moduloTarget
                                            .IdTurma = item.Id
                                            .IdModuloEscolar = modulo.Fk_Modulo
                                            .pkTurmaOriginal = declaracao.Pk_Turma
                                            .pkTurmaModuloOriginal = modulo.Pk_ModuloTurma
                                            .CreatedOn = Now
                                        End With
                                        newTurmasModulos.Add(moduloTarget)

                                        For Each professor In allProfessorModuloEscolar(modulo.Pk_ModuloTurma)
                                            Dim professorTarget As New TurmaModuloProfessor
                                            professorTarget.Ativo = professor.Activo
                                            professorTarget.Fim = If(IsDate(professor.Fim), CDate(professor.Fim), New DateTime(1900, 1, 1))
                                            professorTarget.Inicio = If(IsDate(professor.Inicio), CDate(professor.Inicio), New DateTime(1900, 1, 1))

                                            professorTarget.IdProfessor = professor.Fk_Professor
                                            professorTarget.IdTurmaModulo = moduloTarget.Id

                                            professorTarget.pkTurmaOriginal = declaracao.Pk_Turma
                                            professorTarget.pkTurmaModuloOriginal = modulo.Pk_ModuloTurma
                                            professorTarget.CreatedOn = Now

                                            newTurmasModulosProfessores.Add(professorTarget)
                                        Next
                                    End If
                                Next

                                ' One new enrolment is made for each source enrolment, with no
                                ' de-duplication. The typology and referencial code come from the
                                ' class, not from the enrolment.
                                For Each matricula In matriculas
                                    Dim matriculaTarget As New Matricula
                                    With matricula
                                        matriculaTarget.pkMatriculaOriginal = .Pk_Matricula
                                        matriculaTarget.pkTurmaOriginal = declaracao.Pk_Turma
                                        matriculaTarget.IdTurma = item.Id
                                        matriculaTarget.IdTipologia = declaracao.Fk_Curso
                                        matriculaTarget.CodReferencial = CStr(declaracao.CodigoReferenciaUFCD)

                                        matriculaTarget.IdAluno = .Fk_Aluno
                                        matriculaTarget.AvaliacaoDisciplinaExtra = .AvaliacaoDisciplinaExtra
                                        matriculaTarget.HorasLeccionadasDisciplinaExtra = .HorasLeccionadasDisciplinaExtra
                                        matriculaTarget.InformacoesComInteresse = .InformacoesComInteresse

                                        matriculaTarget.DataMatricula = .Data
                                        ' A year of 1900 or earlier counts as empty and is stored
                                        ' as Nothing; year 1901 or later is copied. The three
                                        ' dates below follow the same rule.
                                        If .DataSituacao.Year > 1900 Then
                                            matriculaTarget.DataSituacao = .DataSituacao
                                        Else
                                            matriculaTarget.DataSituacao = Nothing
                                        End If

                                        If .DataFinalizacaoCurso.Year > 1900 Then
                                            matriculaTarget.DataFinalizacaoCurso = .DataFinalizacaoCurso
                                        Else
                                            matriculaTarget.DataFinalizacaoCurso = Nothing
                                        End If

                                        If .Inicio.Year > 1900 Then
                                            matriculaTarget.EncaminhamentoInicio = .Inicio
                                        Else
                                            matriculaTarget.EncaminhamentoInicio = Nothing
                                        End If

                                        If .Validade.Year > 1900 Then
                                            matriculaTarget.EncaminhamentoValidade = .Validade
                                        Else
                                            matriculaTarget.EncaminhamentoValidade = Nothing
                                        End If

                                        matriculaTarget.Fk_Situacao = .Fk_Situacao
                                        matriculaTarget.TemComputador = .TemComputador
                                        matriculaTarget.TemInternet = .TemInternet
                                        matriculaTarget.IdEncarregadoEduc = .Fk_EncarregadoEduc

                                        matriculaTarget.AlunoComNEE = .AlunoComNEE
                                        matriculaTarget.TipoContratoME = .TipoContratoME
                                        matriculaTarget.CapitacaoAgregadoFamiliar = .CapitacaoAgregadoFamiliar
                                        matriculaTarget.EncaminhadoEncEdu = .EncaminhadoEncEdu
                                        matriculaTarget.EncaminhadoOrganismoEstatal = .EncaminhadoOrganismoEstatal
                                        matriculaTarget.EscalaoASE = .EscalaoASE
                                        matriculaTarget.ExportarMISI = .ExportarMISI
                                        matriculaTarget.NumOrdem = .NumOrdem
                                        matriculaTarget.TrabEstudante = .TrabEstudante
                                        matriculaTarget.PercursoAluno = .PercursoAluno
                                        matriculaTarget.CreatedOn = Now

                                        newMatriculas.Add(matriculaTarget)

                                        'UFCDs
                                        For Each ModuloUfcd In allModuloUfcd(declaracao.Pk_Turma)
                                            Dim lookupKey = CStr(matricula.Pk_Matricula) & "#" & CStr(ModuloUfcd.Pk_ModuloUfcdTurma)
                                            Dim modulomatricula = lookupMatriculasModulos(lookupKey).FirstOrDefault

                                            If modulomatricula Is Nothing Then Continue For

                                            Dim moduloTarget = New MatriculaModulo
                                            moduloTarget.Avaliacao = modulomatricula.AvaliacaoDescritiva
                                            moduloTarget.Cerificado = modulomatricula.Certificacao
                                            moduloTarget.Habilitacao = modulomatricula.Habilitacao

                                            ' Data stays Nothing unless the source text parses as
                                            ' a date in a year after 1900.
                                            moduloTarget.Data = Nothing
                                            If IsDate(modulomatricula.Data) Then If CDate(modulomatricula.Data).Year > 1900 Then moduloTarget.Data = CDate(modulomatricula.Data)

                                            ' IdMatricula and IdTurma are provisional here. The
                                            ' last key UPDATE sets both from EFA_Matricula through
                                            ' pkMatriculaOriginal.
                                            moduloTarget.IdMatricula = matriculaTarget.Id
                                            moduloTarget.IdModuloUFCD = ModuloUfcd.Fk_Modulo
                                            moduloTarget.IdTurma = item.Id

                                            moduloTarget.pkMatriculaOriginal = matricula.Pk_Matricula
                                            moduloTarget.pkMatriculaModuloUFCDOriginal = ModuloUfcd.Pk_ModuloUfcdTurma
                                            moduloTarget.CreatedOn = Now

                                            newMatriculasModulos.Add(moduloTarget)
                                        Next

                                        'Modulos Escolar
                                        For Each ModuloEscolar In allModulo(declaracao.Pk_Turma)
                                            Dim lookupKey = CStr(matricula.Pk_Matricula) & "#" & CStr(ModuloEscolar.Pk_ModuloTurma)
                                            Dim modulomatricula = lookupMatriculasModulosEscolar(lookupKey).FirstOrDefault

                                            If modulomatricula Is Nothing Then Continue For

                                            Dim moduloTarget = New MatriculaModulo
                                            moduloTarget.Avaliacao = modulomatricula.AvaliacaoDescritiva
                                            moduloTarget.Cerificado = modulomatricula.Certificacao
                                            moduloTarget.Habilitacao = modulomatricula.Habilitacao

                                            moduloTarget.Data = Nothing
                                            If IsDate(modulomatricula.Data) Then If CDate(modulomatricula.Data).Year > 1900 Then moduloTarget.Data = CDate(modulomatricula.Data)

                                            moduloTarget.IdMatricula = matriculaTarget.Id
                                            moduloTarget.IdModuloEscolar = ModuloEscolar.Fk_Modulo
                                            moduloTarget.IdTurma = item.Id

                                            moduloTarget.pkMatriculaOriginal = matricula.Pk_Matricula
                                            moduloTarget.pkMatriculaModuloOriginal = ModuloEscolar.Pk_ModuloTurma
                                            moduloTarget.CreatedOn = Now

                                            newMatriculasModulos.Add(moduloTarget)
                                        Next
                                    End With


                                Next


                            End With


                        End If

                    Next
                    ' Each table gets one column per entity property. The names set below must be
                    ' real table names, because BulkInsert uses TableName as the destination and
                    ' maps columns by name.
                    Dim dtNewTurmas = ToDataTable(newTurmas)
                    Dim dtNewTurmasModulos = ToDataTable(newTurmasModulos)
                    Dim dtNewTurmasModulosProfessores = ToDataTable(newTurmasModulosProfessores)
                    Dim dtNewMatriculas = ToDataTable(newMatriculas)
                    Dim dtNewMatriculasModulos = ToDataTable(newMatriculasModulos)


                    dtNewTurmas.TableName = "EFA_Turma"
                    dtNewTurmasModulos.TableName = "EFA_TurmaModulo"
                    dtNewTurmasModulosProfessores.TableName = "EFA_TurmaModuloProfessor"
                    dtNewMatriculas.TableName = "EFA_Matricula"
                    dtNewMatriculasModulos.TableName = "EFA_MatriculaModulo"


                    ' Parents are copied before their children. No transaction is passed, so if a
                    ' later copy fails, the tables already copied keep their rows.
                    BulkInsert(db, Nothing, dtNewTurmas)
                    BulkInsert(db, Nothing, dtNewTurmasModulos)
                    BulkInsert(db, Nothing, dtNewTurmasModulosProfessores)
                    BulkInsert(db, Nothing, dtNewMatriculas)
                    BulkInsert(db, Nothing, dtNewMatriculasModulos)
                End Using

                ' Replaces the provisional IdTurma with the new class Id by matching source class
                ' keys. Placeholder classes have no modules, so nothing here points at them.
                InovarMais.Core.SQL.X(BdItem.Cof, "update EFA_TurmaModulo set IdTurma = t.Id
from EFA_TurmaModulo m
join EFA_Turma t on m.pkTurmaOriginal = t.pkTurmaOriginal", InovarMais.Core.SQL.EmptyParam)

                ' Links each teacher to its module row through all three source keys. SQL equality
                ' is never true when either side is NULL, so a link is set only where each pair of
                ' those columns holds equal non-null values.
                InovarMais.Core.SQL.X(BdItem.Cof, "update EFA_TurmaModuloProfessor set IdTurmaModulo = m.Id
from EFA_TurmaModuloProfessor p
join EFA_TurmaModulo m on p.pkTurmaOriginal = m.pkTurmaOriginal and p.pkTurmaModuloOriginal = m.pkTurmaModuloOriginal and p.pkTurmaModuloUFCDOriginal = m.pkTurmaModuloUFCDOriginal", InovarMais.Core.SQL.EmptyParam)

                ' Sets each enrolment's class the same way as the module rows above.
                InovarMais.Core.SQL.X(BdItem.Cof, "update EFA_Matricula set IdTurma = t.Id
from EFA_Matricula m
join EFA_Turma t on m.pkTurmaOriginal = t.pkTurmaOriginal", InovarMais.Core.SQL.EmptyParam)

                ' Must run after the EFA_Matricula update, because it copies that table's IdTurma,
                ' which is correct only once the previous statement has set it.
                InovarMais.Core.SQL.X(BdItem.Cof, "update EFA_MatriculaModulo set IdMatricula = m.Id, IdTurma = m.IdTurma
from EFA_MatriculaModulo mm
join EFA_Matricula m on mm.pkMatriculaOriginal = m.pkMatriculaOriginal", InovarMais.Core.SQL.EmptyParam)

                ' Removes the placeholder classes after all key updates. Their ids stay unused, so
                ' the remaining classes keep the gaps of the source numbering.
                InovarMais.Core.SQL.X(BdItem.Cof, "delete from efa_turma where inicio = '" & InovarMais.Core.Extensions.Dates.ToSqlDate(inicioFimNull) & "' and fim = '" & InovarMais.Core.Extensions.Dates.ToSqlDate(inicioFimNull) & "'", InovarMais.Core.SQL.EmptyParam)

                ' Works alongside the year filter applied in memory: any value stored as exactly
                ' 1900-01-01 in these two columns becomes NULL.
                InovarMais.Core.SQL.X(BdItem.Cof, "update EFA_Matricula set DataSituacao = null where DataSituacao = '19000101'", InovarMais.Core.SQL.EmptyParam)
                InovarMais.Core.SQL.X(BdItem.Cof, "update EFA_Matricula set DataFinalizacaoCurso = null where DataFinalizacaoCurso = '19000101'", InovarMais.Core.SQL.EmptyParam)

                ' IDENTITY_INSERT lets Id take pk_sumario, so the absences copied later can use
                ' fk_sumario as IdSumario unchanged. Style 112 writes the date as yyyymmdd, and
                ' the hour text is appended after a space to form Inicio and Fim. COLLATE
                ' DATABASE_DEFAULT gives the concatenation one collation. This statement covers
                ' summaries with no module, stored with IdModulo 0.
                InovarMais.Core.SQL.X(BdItem.Cof, "SET IDENTITY_INSERT [dbo].[EFA_Sumario] ON

INSERT [dbo].[EFA_Sumario] ([IdModulo], [IdTurma], [IdDisciplina], [IdProfessor], [Data], [Inicio], [Fim], 
[Sumario], [Professor], [Id], [CreatedOn], [ModifiedOn]) 

select 0, s.FK_Turma, FK_Disciplina, ISNULL(FK_Professor, 0), Data, 
convert(varchar, data, 112) + ' ' + horainicio COLLATE DATABASE_DEFAULT,
convert(varchar, data, 112) + ' ' + horafim COLLATE DATABASE_DEFAULT,
sumario, nomeprofessor, pk_sumario, GETDATE(), GETDATE()

From s_sumario s 
where s.Fk_Modulo = 0

SET IDENTITY_INSERT [dbo].[EFA_Sumario] OFF", InovarMais.Core.SQL.EmptyParam)


                ' Summaries of school modules find their new module row by class and module id. A
                ' summary whose source module has no matching EFA_TurmaModulo row is not copied.
                InovarMais.Core.SQL.X(BdItem.Cof, "SET IDENTITY_INSERT [dbo].[EFA_Sumario] ON

INSERT [dbo].[EFA_Sumario] ([IdModulo], [IdTurma], [IdDisciplina], [IdProfessor], [Data], [Inicio], [Fim], 
[Sumario], [Professor], [Id], [CreatedOn], [ModifiedOn]) 

select tm.id, s.FK_Turma, FK_Disciplina, ISNULL(FK_Professor, 0), Data, 
convert(varchar, data, 112) + ' ' + horainicio COLLATE DATABASE_DEFAULT,
convert(varchar, data, 112) + ' ' + horafim COLLATE DATABASE_DEFAULT,
sumario, nomeprofessor, pk_sumario, GETDATE(), GETDATE()

From s_sumario s 
join M_ModuloTurma m on s.Fk_Modulo = Pk_ModuloTurma and TipoModulo = 'Escolar'  
Join EFA_TurmaModulo tm on tm.IdTurma = s.FK_Turma and tm.IdModuloEscolar = m.Fk_Modulo 
where s.Fk_Modulo > 0

SET IDENTITY_INSERT [dbo].[EFA_Sumario] OFF", InovarMais.Core.SQL.EmptyParam)

                ' Same as the statement above for professional (UFCD) modules, joined through
                ' M_ModuloUfcdTurma and IdModuloUFCD.
                InovarMais.Core.SQL.X(BdItem.Cof, "SET IDENTITY_INSERT [dbo].[EFA_Sumario] ON

INSERT [dbo].[EFA_Sumario] ([IdModulo], [IdTurma], [IdDisciplina], [IdProfessor], [Data], [Inicio], [Fim], 
[Sumario], [Professor], [Id], [CreatedOn], [ModifiedOn]) 

select tm.id, s.FK_Turma, FK_Disciplina, ISNULL(FK_Professor, 0), Data, 
convert(varchar, data, 112) + ' ' + horainicio COLLATE DATABASE_DEFAULT,
convert(varchar, data, 112) + ' ' + horafim COLLATE DATABASE_DEFAULT,
sumario, nomeprofessor, pk_sumario, GETDATE(), GETDATE()

From s_sumario s 
join M_ModuloUfcdTurma m on s.Fk_Modulo = Pk_ModuloUfcdTurma And TipoModulo = 'Profissional'
Join EFA_TurmaModulo tm on tm.IdTurma = s.FK_Turma and tm.IdModuloUFCD = m.Fk_Modulo
where s.Fk_Modulo > 0

SET IDENTITY_INSERT [dbo].[EFA_Sumario] OFF", InovarMais.Core.SQL.EmptyParam)

                ' Absences keep Pk_Ausencia as Id and fk_sumario as IdSumario, which matches
                ' because summaries kept their source keys. Rows with '00:00' hours are skipped, a
                ' NULL Justificada becomes 0, and IdModulo is always 0.
                InovarMais.Core.SQL.X(BdItem.Cof, "SET IDENTITY_INSERT [dbo].[EFA_SumarioAusencia] ON

    INSERT [dbo].[EFA_SumarioAusencia] ([IdAluno], [IdSumario], [IdModulo], [HorasAusencia], [Justificada], [Recuperada], [Id], 
[CreatedOn], [ModifiedOn])
select FK_Aluno, fk_sumario, 0, HorasAusencia, isnull(Justificada, 0), Recuperada, Pk_Ausencia, GETDATE(), GETDATE()

    From S_Ausencia 
    Where HorasAusencia <> '00:00'

    SET IDENTITY_INSERT [dbo].[EFA_SumarioAusencia] OFF", InovarMais.Core.SQL.EmptyParam)

                Dim demora = Now - dataProcessamento

            End If
        Catch ex As Exception
            ' Any failure is written to the Log table and not rethrown. Steps that already ran
            ' keep their effect.
            Dim log As New DALEducacaoFormacaoAdultos.Log
            log.Descricao = ex.ToString
            log.Save
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first column of each row as text, in row order. DBNull values become empty
    ''' strings, and a table with no columns throws.
    ''' </summary>
    Private Shared Function GetListString(dt As DataTable) As List(Of String)
        Dim items = New List(Of String)
        For Each row As DataRow In dt.Rows
            items.Add(row(0).ToString)
        Next
        Return items
    End Function

    ''' <summary>
    ''' Unwraps the OrmLite connection to its SqlConnection, because SqlBulkCopy needs one. CType
    ''' throws if db does not implement IHasDbConnection, and TryCast yields Nothing for a
    ''' connection that is not a SqlConnection. Columns map by identical name, so every DataTable
    ''' column needs a destination column of that name, or the copy fails. The 300-second timeout
    ''' replaces SqlBulkCopy's default of 30 seconds.
    ''' </summary>
    Private Shared Sub BulkInsert(db As IDbConnection, trans As IDbTransaction, dt As DataTable)
        Dim Connection As SqlConnection = TryCast(CType(db, ServiceStack.DataAccess.IHasDbConnection).DbConnection, SqlConnection)

        Using sqlBulkCopy As SqlBulkCopy = New SqlBulkCopy(Connection)

            sqlBulkCopy.DestinationTableName = dt.TableName

            For Each column In dt.Columns
                sqlBulkCopy.ColumnMappings.Add(CType(column, DataColumn).ColumnName, CType(column, DataColumn).ColumnName)
            Next

            sqlBulkCopy.BulkCopyTimeout = 300
            sqlBulkCopy.WriteToServer(dt)
        End Using
    End Sub


    ''' <summary>
    ''' Builds one column per property that TypeDescriptor reports for T. Nullable properties use
    ''' their underlying type, because DataColumn cannot hold Nullable(Of ...), and null values are
    ''' stored as DBNull. Column order does not matter to BulkInsert, which maps by name. An empty
    ''' list gives a table with columns and no rows.
    ''' </summary>
    Public Shared Function ToDataTable(Of T)(data As List(Of T)) As DataTable
        Dim props As PropertyDescriptorCollection = TypeDescriptor.GetProperties(GetType(T))
        Dim table As New DataTable()
        For Each prop As PropertyDescriptor In props
            table.Columns.Add(prop.Name, If(Nullable.GetUnderlyingType(prop.PropertyType), prop.PropertyType))
        Next
        For Each item As T In data
            Dim row As DataRow = table.NewRow()
            For Each prop As PropertyDescriptor In props
                row(prop.Name) = If(prop.GetValue(item), DBNull.Value)
            Next
            table.Rows.Add(row)
        Next
        Return table
    End Function


    ''' <summary>
    ''' Selects source summaries that have no new summary with the same date, teacher, and start
    ''' hour. The hour check compares trimmed horainicio with Inicio formatted HH:mm, so '9:00' does
    ''' not match '09:00'. Rows with a NULL FK_Professor never find a partner, so they are selected
    ''' on every call. Each selected summary is copied on its own with a generated Id.
    ''' </summary>
    Public Shared Sub AuxSumarios()
        Dim sel = InovarMais.Core.SQL.Q(BdItem.Cof, "select m1.Pk_sumario, TipoModulo
from S_Sumario m1
left join EFA_Sumario m2 on m1.Data = m2.Data and 
	trim(m1.horainicio) = FORMAT(m2.Inicio, 'HH:mm') and m1.FK_Professor = m2.IdProfessor
where m2.id is null")

        For Each row As DataRow In sel.Rows
            Dim Pk_sumario = InovarMais.Core.Extensions.Data.DataRows.Try(row, "Pk_sumario", 0)
            Dim Tipo = InovarMais.Core.Extensions.Data.DataRows.Try(row, "TipoModulo")
            ' If TipoModulo is neither value, no summary is inserted and the absences below are
            ' not copied.
            Dim newSumario = 0
            ' No IDENTITY_INSERT here, so the table assigns the Id. The value SQL.I returns is
            ' kept and used below as IdSumario for this summary's absences.
            If Tipo = "Profissional" Then
                newSumario = InovarMais.Core.SQL.I(BdItem.Cof, $"INSERT [dbo].[EFA_Sumario] ([IdModulo], [IdTurma], [IdDisciplina], [IdProfessor], [Data], [Inicio], [Fim], 
[Sumario], [Professor], [CreatedOn], [ModifiedOn]) 

select tm.id, s.FK_Turma, FK_Disciplina, ISNULL(FK_Professor, 0), Data, 
convert(varchar, data, 112) + ' ' + horainicio COLLATE DATABASE_DEFAULT,
convert(varchar, data, 112) + ' ' + horafim COLLATE DATABASE_DEFAULT,
sumario, nomeprofessor, GETDATE(), GETDATE()

From s_sumario s 
join M_ModuloUfcdTurma m on s.Fk_Modulo = Pk_ModuloUfcdTurma And TipoModulo = 'Profissional'
Join EFA_TurmaModulo tm on tm.IdTurma = s.FK_Turma and tm.IdModuloUFCD = m.Fk_Modulo
where s.Pk_sumario = {Pk_sumario}", Nothing)
            End If
            If Tipo = "Escolar" Then
                newSumario = InovarMais.Core.SQL.I(BdItem.Cof, $"INSERT [dbo].[EFA_Sumario] ([IdModulo], [IdTurma], [IdDisciplina], [IdProfessor], [Data], [Inicio], [Fim], 
[Sumario], [Professor], [CreatedOn], [ModifiedOn]) 

select tm.id, s.FK_Turma, FK_Disciplina, ISNULL(FK_Professor, 0), Data, 
convert(varchar, data, 112) + ' ' + horainicio COLLATE DATABASE_DEFAULT,
convert(varchar, data, 112) + ' ' + horafim COLLATE DATABASE_DEFAULT,
sumario, nomeprofessor, GETDATE(), GETDATE()

From s_sumario s 
join M_ModuloTurma m on s.Fk_Modulo = Pk_ModuloTurma and TipoModulo = 'Escolar'  
Join EFA_TurmaModulo tm on tm.IdTurma = s.FK_Turma and tm.IdModuloEscolar = m.Fk_Modulo 
where s.Pk_sumario = {Pk_sumario}", Nothing)
            End If

            ' Absences are copied only when an insert above ran and returned a nonzero value. The
            ' filters match Run's, but Ids come from the table.
            If newSumario <> 0 Then
                InovarMais.Core.SQL.X(BdItem.Cof, $"INSERT [dbo].[EFA_SumarioAusencia] (
[IdAluno], [IdSumario], [IdModulo], [HorasAusencia], [Justificada], [Recuperada], [CreatedOn], [ModifiedOn])
select FK_Aluno, {newSumario}, 0, HorasAusencia, isnull(Justificada, 0), Recuperada,  GETDATE(), GETDATE()
    From S_Ausencia 
    Where HorasAusencia <> '00:00' and fk_sumario = {Pk_sumario}", InovarMais.Core.SQL.EmptyParam)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds EFA_Sumario and EFA_SumarioAusencia from the source tables, then saves back, under
    ''' new ids, every row the two tables held before the call.
    ''' </summary>
    Public Shared Sub RestartMigrationSumariosAndKeepExisting()
        ' The script first deletes source summaries with no class, then empties both target
        ' tables, which also resets their identity counters. It then runs the same four copies as
        ' Run, inserting absences in Pk_Ausencia order.
        Dim sqlbackup = "delete S_Sumario where isnull(FK_Turma, 0) = 0

truncate table [dbo].[EFA_Sumario]
truncate table [dbo].[EFA_SumarioAusencia]

--sumarios sem modulo
SET IDENTITY_INSERT [dbo].[EFA_Sumario] ON

INSERT [dbo].[EFA_Sumario] ([IdModulo], [IdTurma], [IdDisciplina], [IdProfessor], [Data], [Inicio], [Fim], 
[Sumario], [Professor], [Id], [CreatedOn], [ModifiedOn]) 

select 0, s.FK_Turma, FK_Disciplina, ISNULL(FK_Professor, 0), Data, 
convert(varchar, data, 112) + ' ' + horainicio COLLATE DATABASE_DEFAULT,
convert(varchar, data, 112) + ' ' + horafim COLLATE DATABASE_DEFAULT,
sumario, nomeprofessor, pk_sumario, GETDATE(), GETDATE()

From s_sumario s 
where s.Fk_Modulo = 0

SET IDENTITY_INSERT [dbo].[EFA_Sumario] OFF

--sumarios com modulo escolar
SET IDENTITY_INSERT [dbo].[EFA_Sumario] ON

INSERT [dbo].[EFA_Sumario] ([IdModulo], [IdTurma], [IdDisciplina], [IdProfessor], [Data], [Inicio], [Fim], 
[Sumario], [Professor], [Id], [CreatedOn], [ModifiedOn]) 

select tm.id, s.FK_Turma, FK_Disciplina, ISNULL(FK_Professor, 0), Data, 
convert(varchar, data, 112) + ' ' + horainicio COLLATE DATABASE_DEFAULT,
convert(varchar, data, 112) + ' ' + horafim COLLATE DATABASE_DEFAULT,
sumario, nomeprofessor, pk_sumario, GETDATE(), GETDATE()

From s_sumario s 
join M_ModuloTurma m on s.Fk_Modulo = Pk_ModuloTurma and TipoModulo = 'Escolar'  
Join EFA_TurmaModulo tm on tm.IdTurma = s.FK_Turma and tm.IdModuloEscolar = m.Fk_Modulo 
where s.Fk_Modulo > 0

SET IDENTITY_INSERT [dbo].[EFA_Sumario] OFF

--sumarios com modulo profissional
SET IDENTITY_INSERT [dbo].[EFA_Sumario] ON

INSERT [dbo].[EFA_Sumario] ([IdModulo], [IdTurma], [IdDisciplina], [IdProfessor], [Data], [Inicio], [Fim], 
[Sumario], [Professor], [Id], [CreatedOn], [ModifiedOn]) 

select tm.id, s.FK_Turma, FK_Disciplina, ISNULL(FK_Professor, 0), Data, 
convert(varchar, data, 112) + ' ' + horainicio COLLATE DATABASE_DEFAULT,
convert(varchar, data, 112) + ' ' + horafim COLLATE DATABASE_DEFAULT,
sumario, nomeprofessor, pk_sumario, GETDATE(), GETDATE()

From s_sumario s 
join M_ModuloUfcdTurma m on s.Fk_Modulo = Pk_ModuloUfcdTurma And TipoModulo = 'Profissional'
Join EFA_TurmaModulo tm on tm.IdTurma = s.FK_Turma and tm.IdModuloUFCD = m.Fk_Modulo
where s.Fk_Modulo > 0

SET IDENTITY_INSERT [dbo].[EFA_Sumario] OFF

--ausencias
SET IDENTITY_INSERT [dbo].[EFA_SumarioAusencia] ON

INSERT [dbo].[EFA_SumarioAusencia] ([IdAluno], [IdSumario], [IdModulo], [HorasAusencia], [Justificada], [Recuperada], [Id], 
[CreatedOn], [ModifiedOn])
select FK_Aluno, fk_sumario, 0, HorasAusencia, isnull(Justificada, 0), Recuperada, Pk_Ausencia, GETDATE(), GETDATE()

From S_Ausencia 
Where HorasAusencia <> '00:00'
order by Pk_Ausencia

SET IDENTITY_INSERT [dbo].[EFA_SumarioAusencia] OFF"

        ' Both lists are read before the script runs, because the truncation empties the tables.
        ' These lists are the rows saved again at the end.
        Dim existentes = InovarMais.Core.Extensions.Data.DataTables.ToTypedList(Of Sumario)(SQL.Q(BdItem.Cof, "SELECT * FROM EFA_Sumario"))
        Dim existentesAusencia = InovarMais.Core.Extensions.Data.DataTables.ToTypedList(Of SumarioAusencia)(SQL.Q(BdItem.Cof, "SELECT * FROM EFA_SumarioAusencia"))

        ' SELECT INTO creates the tmp_ tables, so they must not exist yet; a second call fails
        ' here until they are dropped.
        Dim sqlbk = "SELECT * INTO tmp_EFA_Sumario FROM EFA_Sumario;"
        Dim sqlbk2 = "SELECT * INTO tmp_EFA_SumarioAusencia FROM EFA_SumarioAusencia;"

        SQL.X(BdItem.Cof, sqlbk, SQL.EmptyParam)
        SQL.X(BdItem.Cof, sqlbk2, SQL.EmptyParam)

        SQL.X(BdItem.Cof, sqlbackup, SQL.EmptyParam)

        ' Each earlier summary is saved after the rebuilt rows are in place. Its absences are
        ' found by the old Id before that Id is reset to 0.
        For Each row In existentes
            Dim ausencias = existentesAusencia.FindAll(Function(x) x.IdSumario = row.Id)

            row.Id = 0

            ' ModifiedOn.Value throws when ModifiedOn is empty, and its text is passed as Save's
            ' second argument. The Id of the object Save returns becomes the IdSumario of the
            ' absences moved below.
            Dim newIdSumario = LorroTix.DataAcessFactorys.EFASumariosFactory.Save(row, CStr(row.ModifiedOn.Value))
            ausencias.ForEach(
                Sub(x)
                    x.Id = 0
                    x.IdSumario = newIdSumario.Id
                    LorroTix.DataAcessFactorys.EFASumariosFactory.Save(x, CStr(x.ModifiedOn.Value))
                End Sub)
        Next
    End Sub
End Class
End Namespace

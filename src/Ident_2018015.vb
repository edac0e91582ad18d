' Builds the school-year organisations and their periods in the Ident database. It makes sure the
' two OrmLite tables exist and prepares template Organizacao and OrganizacaoPeriodo objects for
' classic, semester and trimester layouts. It then reads the year rows from D_AnoLectivo and one
' setting from the Inovar database, and empties both tables. For each year it clones the
' templates, saving each organisation before its periods and each base period before its
' intercalar ones, because every child copies the Id its parent receives on save. Rerunning
' therefore rebuilds everything from D_AnoLectivo.
Imports LorroTix.DataAcessFactorys
Imports LorroTix.IdentOrmModel
Imports LorroTix.IdentOrmModel.Organizacao
Imports ServiceStack.OrmLite
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared
Imports System.Data

Namespace LorroTix
Friend Class Ident_2018015
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 12, 15, 12, 50, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2018.015"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Table creation goes through this OrmLite factory, while the inserts in the loop go
        ' through OrganizacaoFactory.
        Dim ormDbFactory = IdentDataConnection.DBFactory

        ' Records whether D_OrganizacaoPeriodo existed before this step, which decides whether the
        ' identity is reseeded after truncation.
        Dim tabelaPeriodosJaExistia As Boolean

        Using dbConn = ormDbFactory.OpenDbConnection
            ' CreateTableIfNotExists leaves an existing table and its rows in place; the truncates
            ' further down clear them.
            dbConn.CreateTableIfNotExists(Of Organizacao)() ' Apenas para o caso de estar a ser criada pela primeira vez
            ' This must be read before the next line creates the table; checked afterwards, it
            ' would always be True.
            tabelaPeriodosJaExistia = dbConn.TableExists("D_OrganizacaoPeriodo")

            dbConn.CreateTableIfNotExists(Of OrganizacaoPeriodo)() ' Apenas para o caso de estar a ser criada pela primeira vez
        End Using

        ' Template for the classic layout. Id and AnoLetivo stay zero here and are set on a
        ' per-year clone before it is saved.
        Dim organizacaoClassico = New Organizacao With {.Id = 0,
            .AnoLetivo = 0,
            .Base = True,
            .Designacao = "Clássica",
            .PDAPorAno = True,
            .User = "Migração",
            .Tipo = TipoOrganizacao.Classica,
            .Disponivel = True
        }

        ' Classic templates are three base periods with PeriodoClassico 1 to 3 and three
        ' intercalar templates with PeriodoClassico 0, and only the first base period is Ativo.
        ' Inicio, Fim and the link fields are left empty here and filled per year.
        Dim ClassicoP1 = New OrganizacaoPeriodo With {.Ativo = True, .Base = True, .Designacao = "1.º Período", .DesignacaoCurta = "1.º P", .Fim = Nothing, .Inicio = Nothing, .Id = 0, .IdOrganizacao = 0, .IdOrganizacaoPeriodoBase = 0, .Intercalar = False, .PeriodoClassico = 1, .User = "Migração"}
        Dim ClassicoIP1 = New OrganizacaoPeriodo With {.Ativo = False, .Base = True, .Designacao = "1.º Período", .DesignacaoCurta = "1.º P", .Fim = Nothing, .Inicio = Nothing, .Id = 0, .IdOrganizacao = 0, .IdOrganizacaoPeriodoBase = 0, .Intercalar = True, .PeriodoClassico = 0, .User = "Migração"}
        Dim ClassicoP2 = New OrganizacaoPeriodo With {.Ativo = False, .Base = True, .Designacao = "2.º Período", .DesignacaoCurta = "2.º P", .Fim = Nothing, .Inicio = Nothing, .Id = 0, .IdOrganizacao = 0, .IdOrganizacaoPeriodoBase = 0, .Intercalar = False, .PeriodoClassico = 2, .User = "Migração"}
        Dim ClassicoIP2 = New OrganizacaoPeriodo With {.Ativo = False, .Base = True, .Designacao = "2.º Período", .DesignacaoCurta = "2.º P", .Fim = Nothing, .Inicio = Nothing, .Id = 0, .IdOrganizacao = 0, .IdOrganizacaoPeriodoBase = 0, .Intercalar = True, .PeriodoClassico = 0, .User = "Migração"}
        Dim ClassicoP3 = New OrganizacaoPeriodo With {.Ativo = False, .Base = True, .Designacao = "3.º Período", .DesignacaoCurta = "3.º P", .Fim = Nothing, .Inicio = Nothing, .Id = 0, .IdOrganizacao = 0, .IdOrganizacaoPeriodoBase = 0, .Intercalar = False, .PeriodoClassico = 3, .User = "Migração"}
        Dim ClassicoIP3 = New OrganizacaoPeriodo With {.Ativo = False, .Base = True, .Designacao = "3.º Período", .DesignacaoCurta = "3.º P", .Fim = Nothing, .Inicio = Nothing, .Id = 0, .IdOrganizacao = 0, .IdOrganizacaoPeriodoBase = 0, .Intercalar = True, .PeriodoClassico = 0, .User = "Migração"}

        Dim organizacaoSemestre = New Organizacao With {.Id = 0,
            .AnoLetivo = 0,
            .Base = True,
            .Designacao = "Semestral",
            .PDAPorAno = True,
            .User = "Migração",
            .Tipo = TipoOrganizacao.Semestre,
            .Disponivel = True
        }

        ' Semester templates give each semester one base period and two intercalar templates. The
        ' second semester's base period carries PeriodoClassico 3 as set here.
        Dim SemestreP1 = New OrganizacaoPeriodo With {.Ativo = True, .Base = True, .Designacao = "1.º Semestre", .DesignacaoCurta = "1.º S", .Fim = Nothing, .Inicio = Nothing, .Id = 0, .IdOrganizacao = 0, .IdOrganizacaoPeriodoBase = 0, .Intercalar = False, .PeriodoClassico = 1, .User = "Migração"}
        Dim SemestreIP1 = New OrganizacaoPeriodo With {.Ativo = False, .Base = True, .Designacao = "1.º Semestre", .DesignacaoCurta = "1.º S", .Fim = Nothing, .Inicio = Nothing, .Id = 0, .IdOrganizacao = 0, .IdOrganizacaoPeriodoBase = 0, .Intercalar = True, .PeriodoClassico = 0, .User = "Migração"}
        Dim SemestreIP2 = New OrganizacaoPeriodo With {.Ativo = False, .Base = True, .Designacao = "1.º Semestre", .DesignacaoCurta = "1.º S", .Fim = Nothing, .Inicio = Nothing, .Id = 0, .IdOrganizacao = 0, .IdOrganizacaoPeriodoBase = 0, .Intercalar = True, .PeriodoClassico = 0, .User = "Migração"}

        Dim SemestreP2 = New OrganizacaoPeriodo With {.Ativo = False, .Base = True, .Designacao = "2.º Semestre", .DesignacaoCurta = "2.º S", .Fim = Nothing, .Inicio = Nothing, .Id = 0, .IdOrganizacao = 0, .IdOrganizacaoPeriodoBase = 0, .Intercalar = False, .PeriodoClassico = 3, .User = "Migração"}
        Dim SemestreIP3 = New OrganizacaoPeriodo With {.Ativo = False, .Base = True, .Designacao = "2.º Semestre", .DesignacaoCurta = "2.º S", .Fim = Nothing, .Inicio = Nothing, .Id = 0, .IdOrganizacao = 0, .IdOrganizacaoPeriodoBase = 0, .Intercalar = True, .PeriodoClassico = 0, .User = "Migração"}
        Dim SemestreIP4 = New OrganizacaoPeriodo With {.Ativo = False, .Base = True, .Designacao = "2.º Semestre", .DesignacaoCurta = "2.º S", .Fim = Nothing, .Inicio = Nothing, .Id = 0, .IdOrganizacao = 0, .IdOrganizacaoPeriodoBase = 0, .Intercalar = True, .PeriodoClassico = 0, .User = "Migração"}

        Dim organizacaoTrimestre = New Organizacao With {.Id = 0,
            .AnoLetivo = 0,
            .Base = True,
            .Designacao = "Trimestral",
            .PDAPorAno = True,
            .User = "Migração",
            .Tipo = TipoOrganizacao.Trimestre,
            .Disponivel = True
        }

        ' Trimester templates are four base periods and no intercalar ones, with PeriodoClassico
        ' values 1, 2, 0 and 3 as assigned here.
        Dim TrimestreP1 = New OrganizacaoPeriodo With {.Ativo = True, .Base = True, .Designacao = "1.º Trimestre", .DesignacaoCurta = "1.º T", .Fim = Nothing, .Inicio = Nothing, .Id = 0, .IdOrganizacao = 0, .IdOrganizacaoPeriodoBase = 0, .Intercalar = False, .PeriodoClassico = 1, .User = "Migração"}
        Dim TrimestreP2 = New OrganizacaoPeriodo With {.Ativo = False, .Base = True, .Designacao = "2.º Trimestre", .DesignacaoCurta = "2.º T", .Fim = Nothing, .Inicio = Nothing, .Id = 0, .IdOrganizacao = 0, .IdOrganizacaoPeriodoBase = 0, .Intercalar = False, .PeriodoClassico = 2, .User = "Migração"}
        Dim TrimestreP3 = New OrganizacaoPeriodo With {.Ativo = False, .Base = True, .Designacao = "3.º Trimestre", .DesignacaoCurta = "3.º T", .Fim = Nothing, .Inicio = Nothing, .Id = 0, .IdOrganizacao = 0, .IdOrganizacaoPeriodoBase = 0, .Intercalar = False, .PeriodoClassico = 0, .User = "Migração"}
        Dim TrimestreP4 = New OrganizacaoPeriodo With {.Ativo = False, .Base = True, .Designacao = "4.º Trimestre", .DesignacaoCurta = "4.º T", .Fim = Nothing, .Inicio = Nothing, .Id = 0, .IdOrganizacao = 0, .IdOrganizacaoPeriodoBase = 0, .Intercalar = False, .PeriodoClassico = 3, .User = "Migração"}

        ' Read before the truncates. These rows drive the loop and come from D_AnoLectivo, which
        ' this step does not clear.
        Dim dp = SQL.Q(BdItem.Ident, "SELECT Ano, P1DataInicio, P1DataFim, P2DataInicio, P2DataFim, P3DataInicio, P3DataFim FROM D_AnoLectivo")

        'Não consigo saber se a organização era trimestres. apenas se os pdas tinham aulos feitas em separado.
        'Presumí que para todos os anos se aplicava a mesma coisa.

        Dim pdaEmPerido As Boolean = False

        ' When Inovar cannot be reached, pdaEmPerido stays False, so classic organisations get
        ' PDAPorAno True. FirstCell is given False as its fallback.
        If SQL.CanConnectTo(BdItem.Inovar) Then
            Dim query As String = "select TotalAulasFaltasPorPeriodo from d_configuracao where PK_Configuracao= 1;"
            pdaEmPerido = DataTables.FirstCell(SQL.Q(BdItem.Inovar, query), False)

        End If


        ' Truncation removes every earlier organisation and period, including those saved by a
        ' previous run of this step, so the loop always starts from empty tables.
        SQL.X(BdItem.Ident, "truncate table D_Organizacao;")
        SQL.X(BdItem.Ident, "truncate table D_OrganizacaoPeriodo;")
        ' TRUNCATE restarts the identity at its seed, so a table created by this step is reseeded
        ' only after it.
        If Not tabelaPeriodosJaExistia Then
            SQL.X(BdItem.Ident, "DBCC CHECKIDENT ('D_OrganizacaoPeriodo', reseed,100)")
        End If


        ' Each year row yields one classic, one semester and one trimester organisation, with six,
        ' six and four periods respectively.
        For Each row As DataRow In dp.Rows
            ' A missing Ano reads as 0. Zero and negative years are skipped.
            Dim ano As Integer = row.Try("Ano", 0)
            If ano <= 0 Then
                Continue For
            End If

            ' A missing date falls back to a default whose year is checked below like any other
            ' value, so it is replaced by the fixed dates unless its year matches.
            Dim p1Ini As Date = row.Try("P1DataInicio", New Date(1900, 1, 1))
            Dim p1Fin As Date = row.Try("P1DataFim", New Date(1900, 1, 1))
            Dim p2Ini As Date = row.Try("P2DataInicio", New Date(1900, 1, 1))
            Dim p2Fin As Date = row.Try("P2DataFim", New Date(1900, 1, 1))
            Dim p3Ini As Date = row.Try("P3DataInicio", New Date(1900, 1, 1))
            Dim p3Fin As Date = row.Try("P3DataFim", New Date(1900, 1, 1))

            ' First-period dates must fall in ano and the later periods in ano + 1, and any date
            ' outside is replaced. For example, if P2DataFim lies in ano itself, the check against
            ' ano + 1 fails and it becomes 15 March of ano + 1.
            If Not p1Ini.Year = ano Then p1Ini = New Date(ano, 9, 1)
            If Not p2Ini.Year = ano + 1 Then p2Ini = New Date(ano + 1, 1, 1)
            If Not p3Ini.Year = ano + 1 Then p3Ini = New Date(ano + 1, 3, 16)

            If Not p1Fin.Year = ano Then p1Fin = New Date(ano, 12, 31)
            If Not p2Fin.Year = ano + 1 Then p2Fin = New Date(ano + 1, 3, 15)
            If Not p3Fin.Year = ano + 1 Then p3Fin = New Date(ano + 1, 6, 13)

            'ORGANIZAÇÃO CLÁSSICO

            Dim cOrg = organizacaoClassico.DeepClone
            cOrg.AnoLetivo = ano
            ' Only the classic organisation takes the Inovar setting, and a True setting gives
            ' PDAPorAno False. Semester and trimester organisations keep the template's True.
            cOrg.PDAPorAno = Not pdaEmPerido

            ' Save runs before the periods are built because cOrg.Id is read right after it to
            ' link them.
            OrganizacaoFactory.Save(cOrg)

            Dim cp1 = ClassicoP1.DeepClone
            cp1.IdOrganizacao = cOrg.Id
            cp1.Inicio = p1Ini
            cp1.Fim = p1Fin
            Dim cp2 = ClassicoP2.DeepClone
            cp2.Inicio = p2Ini
            cp2.Fim = p2Fin
            cp2.IdOrganizacao = cOrg.Id
            Dim cp3 = ClassicoP3.DeepClone
            cp3.Inicio = p3Ini
            cp3.Fim = p3Fin
            cp3.IdOrganizacao = cOrg.Id

            ' Base periods are saved before the intercalar ones because each intercalar copies its
            ' base period's Id from cp1, cp2 or cp3.
            OrganizacaoFactory.SavePeriodo(cp1)
            OrganizacaoFactory.SavePeriodo(cp2)
            OrganizacaoFactory.SavePeriodo(cp3)

            ' Each intercalar period is a single day, the end date of its base period. It is
            ' cloned from the intercalar template, so it has PeriodoClassico 0 and is not Ativo.
            Dim civp = ClassicoIP1.DeepClone
            civp.Inicio = p1Fin
            civp.Fim = p1Fin
            civp.IdOrganizacao = cOrg.Id
            civp.IdOrganizacaoPeriodoBase = cp1.Id
            civp.Intercalar = True

            Dim civp2 = ClassicoIP2.DeepClone
            civp2.Inicio = p2Fin
            civp2.Fim = p2Fin
            civp2.IdOrganizacao = cOrg.Id
            civp2.IdOrganizacaoPeriodoBase = cp2.Id
            civp2.Intercalar = True

            Dim civp3 = ClassicoIP3.DeepClone
            civp3.Inicio = p3Fin
            civp3.Fim = p3Fin
            civp3.IdOrganizacao = cOrg.Id
            civp3.IdOrganizacaoPeriodoBase = cp3.Id
            civp3.Intercalar = True

            OrganizacaoFactory.SavePeriodo(civp)
            OrganizacaoFactory.SavePeriodo(civp2)
            OrganizacaoFactory.SavePeriodo(civp3)

            'ORGANIZAÇÃO SEMESTRE

            Dim sOrg = organizacaoSemestre.DeepClone
            sOrg.AnoLetivo = ano
            OrganizacaoFactory.Save(sOrg)

            Dim Sp1 = SemestreP1.DeepClone
            Sp1.IdOrganizacao = sOrg.Id
            ' Semester dates ignore the D_AnoLectivo row and use fixed days relative to ano. The
            ' first semester runs from September of ano into January of ano + 1, and the second
            ' from February to June of ano + 1.
            Sp1.Inicio = New Date(ano, 9, 14)
            Sp1.Fim = New Date(ano + 1, 1, 25)
            Dim Sp2 = SemestreP2.DeepClone
            Sp2.IdOrganizacao = sOrg.Id
            Sp2.Inicio = New Date(ano + 1, 2, 4)
            Sp2.Fim = New Date(ano + 1, 6, 19)

            OrganizacaoFactory.SavePeriodo(Sp1)
            OrganizacaoFactory.SavePeriodo(Sp2)

            ' Both intercalar periods of a semester start on the semester's first day and differ
            ' only in their end. sivp1 and sivp2 point at Sp1 and sivp3 and sivp4 at Sp2, so each
            ' needs its base saved first.
            Dim sivp1 = SemestreIP1.DeepClone
            sivp1.Inicio = Sp1.Inicio
            sivp1.Fim = New Date(ano, 10, 31)
            sivp1.IdOrganizacao = sOrg.Id
            sivp1.IdOrganizacaoPeriodoBase = Sp1.Id
            sivp1.Intercalar = True

            OrganizacaoFactory.SavePeriodo(sivp1)

            Dim sivp2 = SemestreIP2.DeepClone
            sivp2.Inicio = Sp1.Inicio
            sivp2.Fim = New Date(ano, 12, 14)
            sivp2.IdOrganizacao = sOrg.Id
            sivp2.IdOrganizacaoPeriodoBase = Sp1.Id
            sivp2.Intercalar = True

            OrganizacaoFactory.SavePeriodo(sivp2)

            Dim sivp3 = SemestreIP3.DeepClone
            sivp3.Inicio = Sp2.Inicio
            sivp3.Fim = New Date(ano + 1, 3, 29)
            sivp3.IdOrganizacao = sOrg.Id
            sivp3.IdOrganizacaoPeriodoBase = Sp2.Id
            sivp3.Intercalar = True

            OrganizacaoFactory.SavePeriodo(sivp3)

            Dim sivp4 = SemestreIP4.DeepClone
            sivp4.Inicio = Sp2.Inicio
            sivp4.Fim = New Date(ano + 1, 5, 10)
            sivp4.IdOrganizacao = sOrg.Id
            sivp4.IdOrganizacaoPeriodoBase = Sp2.Id
            sivp4.Intercalar = True

            OrganizacaoFactory.SavePeriodo(sivp4)

            'ORGANIZAÇÃO TRIMESTRE

            Dim tOrg = organizacaoTrimestre.DeepClone
            tOrg.AnoLetivo = ano
            OrganizacaoFactory.Save(tOrg)

            ' Trimester dates are also fixed relative to ano. The first three follow one another
            ' day by day, and the fourth starts on 23 April of ano + 1.
            Dim t1 = TrimestreP1.DeepClone
            t1.IdOrganizacao = tOrg.Id
            t1.Inicio = New Date(ano, 9, 17)
            t1.Fim = New Date(ano, 11, 9)
            Dim t2 = TrimestreP2.DeepClone
            t2.IdOrganizacao = tOrg.Id
            t2.Inicio = New Date(ano, 11, 10)
            t2.Fim = New Date(ano + 1, 2, 1)
            Dim t3 = TrimestreP3.DeepClone
            t3.IdOrganizacao = tOrg.Id
            t3.Inicio = New Date(ano + 1, 2, 2)
            t3.Fim = New Date(ano + 1, 4, 5)
            Dim t4 = TrimestreP4.DeepClone
            t4.IdOrganizacao = tOrg.Id
            t4.Inicio = New Date(ano + 1, 4, 23)
            t4.Fim = New Date(ano + 1, 6, 21)

            ' Trimester periods have no intercalar children, so they need no particular save order
            ' among themselves.
            OrganizacaoFactory.SavePeriodo(t1)
            OrganizacaoFactory.SavePeriodo(t2)
            OrganizacaoFactory.SavePeriodo(t3)
            OrganizacaoFactory.SavePeriodo(t4)

        Next


    End Sub

End Class
End Namespace

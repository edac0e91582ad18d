' Applies eleven ordered update steps to the Pessoal database, one class per step. Each class
' inherits PessoalHelper, implements IUpdateBD, and reports the Pessoal database as its target
' plus a fixed creation timestamp. Run passes control to the inherited MotherRun, and ChildRun
' holds the step's own work. Every ChildRun first looks up its own version string in the Versao
' table and stops if a row is found. Otherwise it changes columns, tables or rows: family
' allowance bands, salary rubrics, years in the current pay step, duplicate teaching groups, an
' absence rule and the meal allowance.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix

    ''' <summary>
    ''' Step 2013.097 adds an allowance column to TabelaSubsidioFamiliar, then rewrites the five
    ''' income bands for every civil year from 2017 onward.
    ''' </summary>
    Friend Class Pessoal_2013097

        Inherits PessoalHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Tag for this step, passed to the DAL correction calls so that the changes they make can
        ''' be traced to this version.
        ''' </summary>
        Private _LogVersao As String = "Atualizacao 2013.097"
        ''' <summary>
        ''' Every step in this set returns Pessoal, so all of them target the same database.
        ''' </summary>
        ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property

        ''' <summary>
        ''' Fixed timestamp for the step. Pessoal_2013101 and Pessoal_2013102 return the same value,
        ''' so this property alone does not order those two.
        ''' </summary>
        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2017, 3, 3, 11, 5, 0)
            End Get
        End Property

        ''' <summary>
        ''' Gives no pkEscola handling of its own; the value goes straight to the inherited
        ''' MotherRun.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Guard: if Versao already holds a row whose Ver equals this step's Version() string, the
        ''' step exits before changing anything. GROUP BY collapses duplicate version rows, but any
        ''' row count above zero still means the step is done.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim SQL As String = "SELECT PK_Versao " & _
                  "FROM Versao " & _
                  "WHERE (Ver = '" & Version() & "') " & _
                  "GROUP BY PK_Versao"

            Dim dt As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub

            ' Adds the Entre12e36Meses column as a nullable FLOAT with default 0, before the band
            ' corrections below run against the same table.
            CriaCampo("Entre12e36Meses", "TabelaSubsidioFamiliar", "FLOAT NULL", "0")

            ' Only years 2017 and later are corrected, so earlier years keep their stored values.
            SQL = "SELECT AnoCivil " & _
                  "FROM TabelaDadosGeraisVencimentos " + _
                  "WHERE (AnoCivil >= 2017)"
            Dim dtVenc As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
            ' One pass per stored civil year. Each pass writes all five bands, so a table holding
            ' 2017 and 2018 gets ten correction calls.
            For Each rVenc As DataRow In dtVenc.Rows
                ' The 0 fallback applies only if Try cannot read AnoCivil, and the year would then
                ' be passed on as 0.
                Dim AnoCivil As Integer = rVenc.Try("AnoCivil", 0)
                ' Arguments after the year are the band's lower income bound, upper bound and
                ' three amounts. The bands meet end to end: band 1 ends at 2949.24 and band 2
                ' starts at 2949.25. An income of 5000 falls in band 2 (2949.25 to 5898.48).
                DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("1", AnoCivil, 1.0, 2949.24, 146.42, 54.9, 36.6, _LogVersao)
                DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("2", AnoCivil, 2949.25, 5898.48, 120.86, 45.33, 30.22, _LogVersao)
                DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("3", AnoCivil, 5898.49, 8847.72, 95.08, 38.64, 27.35, _LogVersao)
                ' Band 4 uses the same amount, 9.46, in all three value positions, unlike bands 1
                ' to 3, whose amounts fall from left to right.
                DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("4", AnoCivil, 8847.73, 14746.2, 9.46, 9.46, 9.46, _LogVersao)
                ' Band 5 is capped at 999999.99 with all amounts 0.0, so incomes above 14746.21
                ' get no allowance from this table.
                DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("5", AnoCivil, 14746.21, 999999.99, 0.0, 0.0, 0.0, _LogVersao)
            Next
        End Sub

        Public Overrides Function Version() As String
            Return "2013.097"
        End Function

    End Class

    ''' <summary>
    ''' Step 2013.098 rewrites only band 4 for years from 2017 onward.
    ''' </summary>
    Friend Class Pessoal_2013098

        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualizacao 2013.098"
        ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2017, 3, 6, 10, 38, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim SQL As String = "SELECT PK_Versao " & _
                  "FROM Versao " & _
                  "WHERE (Ver = '" & Version() & "') " & _
                  "GROUP BY PK_Versao"

            Dim dt As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub

            SQL = "SELECT AnoCivil " & _
                  "FROM TabelaDadosGeraisVencimentos " + _
                  "WHERE (AnoCivil >= 2017)"
            Dim dtVenc As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
            For Each rVenc As DataRow In dtVenc.Rows
                Dim AnoCivil As Integer = rVenc.Try("AnoCivil", 0)
                ' Same bounds and first two amounts as the band 4 call in step 2013.097, but the
                ' third amount is 0.0 instead of 9.46. Because this step runs later, its value is
                ' the one left in the table.
                DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("4", AnoCivil, 8847.73, 14746.2, 9.46, 9.46, 0.0, _LogVersao)
            Next
        End Sub

        Public Overrides Function Version() As String
            Return "2013.098"
        End Function

    End Class

    ''' <summary>
    ''' Step 2013.099 creates four salary rubrics, a VencimentosOrgaosSociais table, and then flags
    ''' a set of rubric codes as retroactive.
    ''' </summary>
    Friend Class Pessoal_2013099

        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualizacao 2013.099"
        ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2017, 3, 6, 11, 15, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim SQL As String = "SELECT PK_Versao " & _
                  "FROM Versao " & _
                  "WHERE (Ver = '" & Version() & "') " & _
                  "GROUP BY PK_Versao"

            Dim dt As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub

            'Criar as rubricas para os orgaos sociais
            DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D820", 1, "010101 A0A0", "Órgãos Sociais", "Org. Soc.", 0, 0, 42, 0, 0, 0, 0, 0, "")
            ' The D codes take 1 as the second argument and the ND codes take 0. The "(Anos
            ' Anteriores)" variants, D830 and ND900, differ from D820 and ND890 by the 1 in the
            ' sixth argument.
            DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D830", 1, "010101 A0A9", "Órgãos Sociais (Anos Anteriores)", "Org. Soc. (AA)", 1, 0, 42, 0, 0, 0, 0, 0, "")
            DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND890", 0, "010101 A0B0", "Órgãos Sociais", "Org. Soc.", 0, 0, 42, 0, 0, 0, 0, 0, "")
            DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND900", 0, "010101 A0B9", "Órgãos Sociais (Anos Anteriores)", "Org. Soc. (AA)", 1, 0, 42, 0, 0, 0, 0, 0, "")

            ' Maps each new column name to its SQL type. All three columns are nullable, so
            ' existing code can insert rows without them.
            Dim Campos As New Dictionary(Of String, String)
            Campos("FK_Vencimento") = "INT NULL"
            Campos("ValorFixo") = "FLOAT NULL"
            Campos("ValorFixoR") = "FLOAT NULL"

            ' The third argument names the primary key column, which is kept apart from the
            ' columns in Campos.
            CriaTabela("VencimentosOrgaosSociais", Campos, "PK_VencimentoOrgaoSocial")

            'Corrigir as rubricas para retroativo
            SQL = "UPDATE TabelaRubricas " & _
                  "SET Retroactivo = 1 " & _
                  "WHERE (CodigoInterno IN ('D750', 'ND820', 'D770', 'ND840', 'D790', 'ND860', 'D810', 'ND880', 'D830', 'ND900'))"
            ' The code list includes D830 and ND900 from the calls above. This update must stay
            ' after those calls so that it can match rubrics they add to TabelaRubricas. Codes
            ' that are absent are simply not matched.
            InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
        End Sub

        Public Overrides Function Version() As String
            Return "2013.099"
        End Function

    End Class

    ''' <summary>
    ''' Step 2013.100 adds two text columns to TabelaRubricas.
    ''' </summary>
    Friend Class Pessoal_2013100

        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualizacao 2013.100"
        ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2017, 3, 8, 14, 20, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim SQL As String = "SELECT PK_Versao " & _
              "FROM Versao " & _
              "WHERE (Ver = '" & Version() & "') " & _
              "GROUP BY PK_Versao"

            Dim dt As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub

            ' Both columns are VARCHAR(100) NULL with an empty-string default, given as the SQL
            ' literal ''.
            CriaCampo("ClassifEconomica_OrgaosSociais", "TabelaRubricas", "VARCHAR(100) NULL", "''")
            CriaCampo(" Classificacao_POC_OrgaosSociais", "TabelaRubricas", "VARCHAR(100) NULL", "''")
        End Sub

        Public Overrides Function Version() As String
            Return "2013.100"
        End Function

    End Class

    ''' <summary>
    ''' Step 2013.101 adds NumeroAnosPermEscalao to Pessoal and fills it with whole years counted
    ''' from a reference date up to a fixed limit date.
    ''' </summary>
    Friend Class Pessoal_2013101

        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualizacao 2013.101"
        ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2017, 5, 16, 10, 50, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim SQL As String = "SELECT PK_Versao " & _
                  "FROM Versao " & _
                  "WHERE (Ver = '" & Version() & "') " & _
                  "GROUP BY PK_Versao"

            Dim dt As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub

            ' The column must exist before the SELECT below, which reads and filters on it.
            ' Without it the query would fail.
            CriaCampo("NumeroAnosPermEscalao", "Pessoal", "INT NULL", "0")

            ' DataLimite is the end point of every count. The 1900-01-01 value is the "no date"
            ' marker, matching the default given to Try when a date is read.
            Dim DataLimite As Date = New Date(2016, 12, 31).Date
            Dim DataRemunTransDefault As Date = New Date(1900, 1, 1).Date
            ' Returns one row per person, with the latest transitional-pay date and the latest
            ' pay-step change date. The inner join to PessoalEscaloes drops anyone with no
            ' pay-step rows.
            SQL = "SELECT Pessoal.PK_Pessoal, Pessoal.DOCENTE, MAX(Pessoal.DataRemuneracaoTransitoria) AS DataRemunTrans, MAX(PessoalEscaloes.DataAlteracao) AS DataEscalao, NumeroAnosPermEscalao "
            SQL += "FROM Pessoal INNER JOIN "
            SQL += "PessoalEscaloes ON Pessoal.PK_Pessoal = PessoalEscaloes.IDFuncionario INNER JOIN "
            SQL += "ME_Acessos ON Pessoal.Vinculo = ME_Acessos.PK_MEAcessos "
            ' Only active, non-deleted people whose Vinculo maps to CodigoMISI 10 and whose year
            ' count is still null or 0, so values already filled in are not overwritten.
            SQL += "WHERE(ME_Acessos.CodigoMISI = 10) AND (ISNULL(NumeroAnosPermEscalao,0) = 0) AND (Pessoal.Activo <> 0) AND (ISNULL(Pessoal.Deleted,0) = 0) "
            SQL += "GROUP BY Pessoal.PK_Pessoal, Pessoal.DOCENTE, NumeroAnosPermEscalao "
            Dim dtProb As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
            If dtProb.Rows.Count > 0 Then
                For Each rProb As DataRow In dtProb.Rows
                    Dim PKPessoal As Integer = rProb.Try("PK_Pessoal", 0)
                    ' A person counts as a teacher only when DOCENTE, trimmed, is exactly "S".
                    ' Null or any other value takes the non-teacher path.
                    Dim EhProfessor As Boolean = (Trim(rProb.Try("DOCENTE", "")) = "S")
                    Dim DataRemunTrans As Date = rProb.Try("DataRemunTrans", New Date(1900, 1, 1)).Date
                    Dim DataEscalao As Date = rProb.Try("DataEscalao", New Date(1900, 1, 1)).Date
                    Dim Dias As Integer = 0
                    Dim Anos As Integer = 0
                    'Condicoes
                    If EhProfessor Then
                        ' Teachers need a real pay-step date and are skipped without one. The
                        ' transitional-pay date is never used for them.
                        If DataEscalao = DataRemunTransDefault Then Continue For
                        Dias = DateDiff(DateInterval.Day, DataEscalao, DataLimite)
                    Else
                        ' Non-teachers prefer the pay-step date and fall back to the
                        ' transitional-pay date. If both are the marker, Dias stays 0.
                        If DataEscalao <> DataRemunTransDefault Then
                            Dias = DateDiff(DateInterval.Day, DataEscalao, DataLimite)
                        ElseIf DataRemunTrans <> DataRemunTransDefault Then
                            Dias = DateDiff(DateInterval.Day, DataRemunTrans, DataLimite)
                        End If
                    End If
                    ' Covers both "no usable date" and a date equal to DataLimite.
                    If Dias = 0 Then Continue For
                    ' Whole years, rounded down. Example: from 2010-06-15 to 2016-12-31 is 2391
                    ' days; 2391 / 365 = 6.55, so 6 is stored. Leap days are not counted apart.
                    Anos = Math.Floor(Dias / 365)
                    ' A date after DataLimite gives negative days and a negative year count, so
                    ' that person is skipped too.
                    If Anos <= 0 Then Continue For
                    SQL = "UPDATE Pessoal SET NumeroAnosPermEscalao = " & Anos & " WHERE (PK_Pessoal = " & PKPessoal & ")"
                    InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
                Next
            End If
        End Sub

        Public Overrides Function Version() As String
            Return "2013.101"
        End Function

    End Class

    ''' <summary>
    ''' Step 2013.102 recomputes NumeroAnosPermEscalao for every matching person, using service-time
    ''' records through GetDias instead of whole years.
    ''' </summary>
    Friend Class Pessoal_2013102

        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualizacao 2013.102"
        ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2017, 5, 16, 10, 50, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim SQL As String = "SELECT PK_Versao " & _
                  "FROM Versao " & _
                  "WHERE (Ver = '" & Version() & "') " & _
                  "GROUP BY PK_Versao"

            Dim dt As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub

            Dim DataLimite As Date = New Date(2016, 12, 31).Date
            Dim DataRemunTransDefault As Date = New Date(1900, 1, 1).Date
            SQL = "SELECT Pessoal.PK_Pessoal, Pessoal.DOCENTE, MAX(Pessoal.DataRemuneracaoTransitoria) AS DataRemunTrans, MAX(PessoalEscaloes.DataAlteracao) AS DataEscalao, NumeroAnosPermEscalao "
            SQL += "FROM Pessoal INNER JOIN "
            SQL += "PessoalEscaloes ON Pessoal.PK_Pessoal = PessoalEscaloes.IDFuncionario INNER JOIN "
            SQL += "ME_Acessos ON Pessoal.Vinculo = ME_Acessos.PK_MEAcessos "
            ' Unlike step 2013.101, there is no filter on NumeroAnosPermEscalao, so values already
            ' stored are recalculated and replaced.
            SQL += "WHERE(ME_Acessos.CodigoMISI = 10) AND (Pessoal.Activo <> 0) AND (ISNULL(Pessoal.Deleted,0) = 0) "
            SQL += "GROUP BY Pessoal.PK_Pessoal, Pessoal.DOCENTE, NumeroAnosPermEscalao "
            Dim dtProb As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
            If dtProb.Rows.Count > 0 Then
                For Each rProb As DataRow In dtProb.Rows
                    Dim PKPessoal As Integer = rProb.Try("PK_Pessoal", 0)
                    Dim EhProfessor As Boolean = (Trim(rProb.Try("DOCENTE", "")) = "S")
                    Dim DataRemunTrans As Date = rProb.Try("DataRemunTrans", New Date(1900, 1, 1)).Date
                    Dim DataEscalao As Date = rProb.Try("DataEscalao", New Date(1900, 1, 1)).Date
                    ' Starts as the "no date" marker. Only the branches below can replace it.
                    Dim DataCalculo As Date = New Date(1900, 1, 1).Date

                    'Condicoes
                    If EhProfessor Then
                        If DataEscalao = DataRemunTransDefault Then Continue For
                        DataCalculo = DataEscalao
                    Else
                        If DataEscalao <> DataRemunTransDefault Then
                            DataCalculo = DataEscalao
                        ElseIf DataRemunTrans <> DataRemunTransDefault Then
                            DataCalculo = DataRemunTrans
                        End If
                    End If
                    ' Skips teachers without a pay-step date and non-teachers with neither date.
                    If DataCalculo.Date = New Date(1900, 1, 1).Date Then Continue For

                    ' GetDias returns 0 when it finds no usable service record, and the check
                    ' below then skips the update.
                    Dim Dias As Long = GetDias(PKPessoal, DataCalculo)
                    If Dias <= 0 Then Continue For
                    ' The value written is the day total returned by GetDias, not a year count as
                    ' in step 2013.101.
                    SQL = "UPDATE Pessoal SET NumeroAnosPermEscalao = " & Dias & " WHERE (PK_Pessoal = " & PKPessoal & ")"
                    InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
                Next
            End If
        End Sub

        ''' <summary>
        ''' Finds the PessoalTempoServico record covering DataInicio with the highest Progressao and
        ''' counts days from DataInicio to that record's DataFim. It then adds the sum of Progressao
        ''' over the person's later records. Example: a count of 365 days plus later Progressao
        ''' values of 100 and 50 returns 515.
        ''' </summary>
        Private Function GetDias(PKPessoal As Integer, DataInicio As Date) As Long
            Dim DataFim As Date = New Date(1900, 1, 1).Date
            Dim Dias As Long
            Dim LstTempoServico = New List(Of Integer)

            Dim SQL As String = "SELECT PK_PessoalTempoServico, FK_Pessoal, Ano, AnoDescricao, Escola, DataInicio, DataFim, Progressao "
            SQL += "FROM PessoalTempoServico "
            ' Keeps only records whose DataInicio to DataFim range contains the start date. Rows
            ' are ordered by Progressao, ascending by default.
            SQL += "WHERE (FK_Pessoal = " & PKPessoal & ") AND ('" & DataInicio.ToSqlDate & "' BETWEEN DataInicio AND DataFim) "
            SQL += "ORDER BY Progressao "

            Dim dtEscalao As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
            Dim ProgressaoMaxima As Integer = 0
            For Each rEsc As DataRow In dtEscalao.Rows
                Dim PKTempoServico As Integer = rEsc.Try("Pk_PessoalTempoServico", 0)
                Dim Progressao As Integer = rEsc.Try("Progressao", 0)
                ' The comparison is strict and starts from 0. Records with Progressao 0 or below
                ' never set DataFim, and of two records with equal Progressao the first one read
                ' is kept.
                If Progressao > ProgressaoMaxima Then
                    ProgressaoMaxima = Progressao
                    DataFim = rEsc.Try("DataFim", New Date(1900, 1, 1)).Date
                End If
                ' Every covering record is listed, including those that did not set DataFim, so
                ' the sum below leaves all of them out.
                LstTempoServico.Add(PKTempoServico)
            Next
            ' No covering record with positive Progressao: the function returns 0 without running
            ' the second query.
            If DataFim.Date = New Date(1900, 1, 1).Date Then
                Return 0
            End If

            Dias = DataInicio.CountUntil(DataFim.Date, DateInterval.Day, True)

            SQL = "SELECT SUM(Progressao) AS Total "
            SQL += "FROM PessoalTempoServico "
            ' The sum covers only the person's records that start after the chosen DataFim and
            ' were not read above.
            SQL += "WHERE (FK_Pessoal = " & PKPessoal & ") AND (PK_PessoalTempoServico NOT IN " & BuildIN(LstTempoServico, "-1") & ") "
            SQL += "AND (DataInicio  > '" & DataFim.ToSqlDate & "') "
            dtEscalao = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
            If dtEscalao.Rows.Count > 0 Then
                ' SUM over no rows still returns one row with a NULL Total, so the 0 default given
                ' to Try is what gets added in that case.
                Dias += dtEscalao.Rows(0).Try("Total", 0)
            End If

            ' Negative Progressao values can pull the total to zero or below, and such totals come
            ' back as 0.
            If Dias <= 0 Then Return 0
            Return Dias
        End Function

        Public Overrides Function Version() As String
            Return "2013.102"
        End Function

    End Class

    ''' <summary>
    ''' Step 2013.103 adds a nullable BIT column ProfessorTitular to Pessoal, with default 0.
    ''' </summary>
    Friend Class Pessoal_2013103

        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualizacao 2013.103"
        ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2017, 5, 18, 10, 30, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim SQL As String = "SELECT PK_Versao " & _
                 "FROM Versao " & _
                 "WHERE (Ver = '" & Version() & "') " & _
                 "GROUP BY PK_Versao"

            Dim dt As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub

            CriaCampo("ProfessorTitular", "Pessoal", "BIT NULL", "0")

        End Sub

        Public Overrides Function Version() As String
            Return "2013.103"
        End Function

    End Class

    ''' <summary>
    ''' Step 2013.104 removes duplicate ME_GrupoDocencia rows with CodGrup '997', keeping one.
    ''' </summary>
    Friend Class Pessoal_2013104

        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualizacao 2013.104"
        ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2017, 6, 7, 14, 30, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim SQL As String = "SELECT PK_Versao " & _
                 "FROM Versao " & _
                 "WHERE (Ver = '" & Version() & "') " & _
                 "GROUP BY PK_Versao"

            Dim dt As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub

            SQL = "SELECT PK_GrupoDocencia, CodGrup, GrupoDocencia "
            SQL += "FROM ME_GrupoDocencia "
            SQL += "WHERE  (CodGrup = '997') "
            dt = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
            ' With fewer than two matching rows there is nothing to remove.
            If dt.Rows.Count >= 2 Then
                Dim i As Integer = 1
                For Each row As DataRow In dt.Rows
                    ' The first row returned is kept. The query has no ORDER BY, so which PK
                    ' survives depends on the order the database returns the rows in.
                    If i = 1 Then
                        i += 1
                        Continue For
                    End If
                    Dim PK As Integer = row.Try("PK_GrupoDocencia", 0)
                    ' Each extra row is deleted by primary key, one statement per row. Three
                    ' matches give two deletes.
                    Dim DEL As String = "DELETE FROM ME_GrupoDocencia WHERE (PK_GrupoDocencia = " & PK & ")"
                    InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, DEL, InovarMais.Core.SQL.EmptyParam)
                    i += 1
                Next
            End If
        End Sub

        Public Overrides Function Version() As String
            Return "2013.104"
        End Function

    End Class

    ''' <summary>
    ''' Step 2013.105 changes how one absence type affects salary, provided that type is found.
    ''' </summary>
    Friend Class Pessoal_2013105
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualizacao 2013.105"
        ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2017, 6, 22, 17, 45, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim SQL As String = "SELECT PK_Versao " &
                 "FROM Versao " &
                 "WHERE (Ver = '" & Version() & "') " &
                 "GROUP BY PK_Versao"

            Dim dt As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub

            ' Looks up the absence by code 29 and its description. A result of 0 is treated as
            ' "not found".
            Dim pkFalta As Integer = DALPESSOAL.ActualizacoesFuncoes.GetPKFalta(29, "LICENÇA SEM VENCIMENTO ATÉ 90 DIAS")

            If pkFalta <> 0 Then
                ' The eleven flags are passed in a fixed pattern of 1s and 0s, followed by the
                ' absence key found above.
                DALPESSOAL.ActualizacoesFuncoes.ColocaFaltasQueDescontamNoVencimento(1, 1, 0, 0, 0, 0, 1, 1, 0, 0, 0, pkFalta)
            End If


        End Sub

        Public Overrides Function Version() As String
            Return "2013.105"
        End Function

    End Class


    ''' <summary>
    ''' Step 2013.106 sets single allowance amounts by column name for bands 1 to 4, for years from
    ''' 2017 onward.
    ''' </summary>
    Friend Class Pessoal_2013106
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualizacao 2013.106"
        ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2017, 6, 23, 16, 15, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim SQL As String = "SELECT PK_Versao " & _
                  "FROM Versao " & _
                  "WHERE (Ver = '" & Version() & "') " & _
                  "GROUP BY PK_Versao"

            Dim dt As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub

            SQL = "SELECT AnoCivil " & _
                  "FROM TabelaDadosGeraisVencimentos " + _
                  "WHERE (AnoCivil >= 2017)"
            Dim dtVenc As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
            For Each rVenc As DataRow In dtVenc.Rows
                Dim AnoCivil As Integer = rVenc.Try("AnoCivil", 0)
                ' This overload takes a column name and one value, unlike the band-wide call used
                ' in steps 2013.097 and 2013.098. Bands 1 to 3 change only the Entre12e36Meses
                ' column.
                DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("1", AnoCivil, "Entre12e36Meses", 73.21, _LogVersao)
                DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("2", AnoCivil, "Entre12e36Meses", 60.43, _LogVersao)
                DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("3", AnoCivil, "Entre12e36Meses", 49.93, _LogVersao)
                ' Band 4 gets 18.91 in both Ate12Meses and Entre12e36Meses. Band 5 is not touched.
                DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("4", AnoCivil, "Ate12Meses", 18.91, _LogVersao)
                DALPESSOAL.ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("4", AnoCivil, "Entre12e36Meses", 18.91, _LogVersao)

            Next
        End Sub

        Public Overrides Function Version() As String
            Return "2013.106"
        End Function

    End Class

    ''' <summary>
    ''' Step 2013.107 sets the meal allowance for civil years from 2017 onward in a single update.
    ''' </summary>
    Friend Class Pessoal_2013107
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualizacao 2013.107"
        ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2017, 7, 17, 12, 20, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim SQL As String = "SELECT PK_Versao " &
                 "FROM Versao " &
                 "WHERE (Ver = '" & Version() & "') " &
                 "GROUP BY PK_Versao"

            Dim dt As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub

            ' Sets SubsidioRefeicao to 4.77 for every matching year, stamps ModifiedOn with the
            ' server time, and puts this step's tag in ModifiedBy. Years before 2017 keep their
            ' values.
            SQL = "UPDATE TabelaDadosGeraisVencimentos SET SubsidioRefeicao = 4.77, " &
                  "ModifiedOn = GETDATE(), " &
                  "ModifiedBy = '" & _LogVersao & "' " &
                  "WHERE (AnoCivil >= 2017)"
            InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)


        End Sub

        Public Overrides Function Version() As String
            Return "2013.107"
        End Function

    End Class

End Namespace

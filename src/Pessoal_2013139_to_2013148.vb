' Runs a series of numbered update steps against the Pessoal database, each one a Friend class
' that derives from PessoalHelper and implements IUpdateBD. Each class exposes its target
' database, a fixed creation timestamp and a version string. Its Run passes the school key to the
' inherited MotherRun, and its ChildRun override holds the step's own work. Each ChildRun first
' looks up its Version() text in the Versao table and does nothing if a row is found. The work
' adds columns with CriaCampo, creates tables with CriaTabela, and converts data through SQL
' strings sent with SQL.Q for reads and SQL.X for writes, stamping rows with the class's
' _LogVersao text; later steps read and alter PessoalPenhora, which the first step creates, so
' they depend on it.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix

    ''' <summary>
    ''' Creates the PessoalPenhora table and converts every existing discount whose Descontos type
    ''' is 9 into one penhora row, so judicial penhora executions get their own record instead of
    ''' living only as a discount.
    ''' </summary>
    Friend Class Pessoal_2013139
        Inherits PessoalHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Written into CreatedBy on the converted rows so they can be traced back to this step;
        ''' the other steps use their own text the same way, in CreatedBy or ModifiedBy.
        ''' </summary>
        Dim _LogVersao As String = "Atualização 2013.139"

        ''' <summary>
        ''' The database this step targets; all SQL calls in ChildRun likewise go through the
        ''' Pessoal connection.
        ''' </summary>
        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 10, 10, 13, 0, 0)
            End Get
        End Property

        ''' <summary>
        ''' The Versao lookup in ChildRun matches this exact text, so changing it changes which
        ''' stored row makes the step skip its work.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2013.139"
        End Function

        ''' <summary>
        ''' Entry point required by IUpdateBD; pkEscola is handed on unchanged, and no ChildRun here
        ''' reads it.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim cmd As String

            ' GROUP BY collapses repeated rows for the same version, but only the row count
            ' matters: zero rows means the step is not recorded yet and the body runs, while any
            ' row skips all of it.
            cmd = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim ver As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)

            If ver.Rows.Count = 0 Then

                ' Adds a nullable integer column with the same name as the link column that the
                ' penhora table below receives.
                CriaCampo("FK_PessoalDesconto", "VencimentosDescontos", "INT NULL", "0")

                'Passa a permitir ter a penhora ao pessoal, para os novos descontos de execucução de penhoras judiciais
                Dim fields As New Dictionary(Of String, String)
                ' The indexer is used here, so a repeated key would silently overwrite the earlier
                ' type instead of throwing as Add does in the later steps; keys are column names,
                ' values are SQL type text.
                fields("Fk_PessoalDesconto") = "INT"
                fields("NumeroPenhora") = "VARCHAR(100)"
                fields("DataInicioPenhora") = "DATETIME"
                fields("DataFimPenhora") = "DATETIME"
                fields("ValorPenhora") = "FLOAT"
                fields("EntidadePenhora") = "VARCHAR(255)"
                fields("MoradaEntidadePenhora") = "VARCHAR(255)"
                fields("MoradaCP4") = "VARCHAR(10)"
                fields("MoradaCP3") = "VARCHAR(10)"
                fields("MoradaCPLocalidade") = "VARCHAR(200)"
                fields("ContactoEntidadePenhora") = "VARCHAR(255)"
                ' The conversion below only ever writes 'F' or 'C' here, and step 2013142 branches
                ' on exactly those two codes.
                fields("TipoDescontoPenhora") = "VARCHAR(10)"  ' Fracao / Constante / Taxa / 
                ' The conversion writes 2, or 3 when the end date has already passed; it never
                ' writes 1.
                fields("EstadoPenhora") = "INT"    ' 1 - Suspensa / 2 - Activa / 3 - Terminada
                ' Unlike the later CriaTabela calls, this one names a key column,
                ' PK_PessoalPenhora.
                PessoalHelper.CriaTabela("PessoalPenhora", fields, "PK_PessoalPenhora")

                '------------------------------------------------------------------------------------
                'Cria as penhoras para as existentes como desconto
                '------------------------------------------------------------------------------------
                cmd = "SELECT PessoalDescontos.PK_PessoalDescontos, PessoalDescontos.NumBeneficiario, PessoalDescontos.ValorPercentagem, PessoalDescontos.DataLimite, PessoalDescontos.TipoValorPercent "
                cmd &= "FROM PessoalDescontos INNER JOIN Descontos ON PessoalDescontos.FK_Desconto = Descontos.PK_Desconto "
                ' Only discounts whose linked Descontos row has type 9 are converted; all other
                ' discounts are left untouched.
                cmd &= "WHERE (Descontos.TipoDesconto = 9) "

                Dim dt1 As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)
                ' The loop doesn't check for existing penhora rows, so only the Versao guard above
                ' stops a second run from inserting them again.
                For Each dr1 As DataRow In dt1.Rows
                    Dim _fkPessoalDesconto As Integer = dr1.Try("PK_PessoalDescontos", 0)
                    Dim _NumeroPenhora As String = dr1.Try("NumBeneficiario", "")
                    Dim _ValorPenhora As Double = dr1.Try("ValorPercentagem", 0D)
                    ' Time of day is stripped so that both the sentinel comparison and the
                    ' past-date check below compare whole days only.
                    Dim _DataFimPenhora As Date = dr1.Try("DataLimite", New Date(1900, 1, 1)).Date
                    ' 'V' maps to 'F'; any other value, including an empty or missing one, maps to
                    ' 'C'. For example, TipoValorPercent 'P' gives 'C'.
                    Dim _TipoDescontoPenhora As String = If(dr1.Try("TipoValorPercent", "") = "V", "F", "C")
                    ' Starts as 2; only the dated branch below can lower it to 3.
                    Dim _estado As Integer = 2

                    Dim _sqlx As String = "INSERT INTO PessoalPenhora (Fk_PessoalDesconto, NumeroPenhora, DataFimPenhora, ValorPenhora, EntidadePenhora, MoradaEntidadePenhora, MoradaCP4, MoradaCP3, MoradaCPLocalidade, ContactoEntidadePenhora, TipoDescontoPenhora, EstadoPenhora, CreatedOn, CreatedBy) "
                    ' The sentinel date stands for a missing DataLimite, so DataFimPenhora is
                    ' written as NULL and the state stays 2 whatever the other values are.
                    If _DataFimPenhora.Date = New Date(1900, 1, 1).Date Then

                        ' Single quotes in the number are doubled to keep the SQL literal intact.
                        ' The Double becomes text in the current culture, so commas are replaced
                        ' with dots; under a comma-decimal culture, 12,5 becomes 12.5.
                        ' DataInicioPenhora is not in the column list, and the six entity and
                        ' address columns get empty strings.
                        _sqlx &= "VALUES (" & _fkPessoalDesconto & ", '" & Replace(_NumeroPenhora, "'", "''") & "', NULL, " & Replace(_ValorPenhora, ",", ".") & ", '', '', '', '', '', '', '" & _TipoDescontoPenhora & "', " & _estado & ", GETDATE(), '" & _LogVersao & "') "
                    Else
                        ' The comparison is strict: a DataLimite of yesterday gives state 3, while
                        ' one of today or later stays 2.
                        If _DataFimPenhora < Date.Now.Date Then
                            _estado = 3
                        End If

                        _sqlx &= "VALUES (" & _fkPessoalDesconto & ", '" & Replace(_NumeroPenhora, "'", "''") & "', '" & _DataFimPenhora.ToSqlDate & "', " & Replace(_ValorPenhora, ",", ".") & ", '', '', '', '', '', '', '" & _TipoDescontoPenhora & "', " & _estado & ", GETDATE(), '" & _LogVersao & "') "

                    End If
                    ' Each penhora is inserted with its own call, so a failure partway leaves the
                    ' rows inserted so far in place.
                    SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, _sqlx, SQL.EmptyParam)

                Next


            End If
        End Sub
    End Class

    ''' <summary>
    ''' Creates two empty tables, ExportacaoIGEFESEPA and ExportacaoIGEFESEPALog, with no data
    ''' conversion.
    ''' </summary>
    Friend Class Pessoal_2013140
        Inherits PessoalHelper
        Implements IUpdateBD

        Dim _LogVersao As String = "Atualização 2013.140"

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 10, 25, 11, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.140"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim cmd As String

            cmd = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim ver As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)

            If ver.Rows.Count = 0 Then

                Dim fields As Dictionary(Of String, String)

                fields = New Dictionary(Of String, String)
                ' Add throws on a duplicate column name, so a typo that repeats a key fails here
                ' rather than silently dropping a column.
                fields.Add("FK_Escola", "INT")
                fields.Add("Ano", "INT")
                fields.Add("Mes", "INT")
                fields.Add("CodigoEscolaAgrupamento", "VARCHAR(50)")

                Dim fieldsLog As Dictionary(Of String, String)

                fieldsLog = New Dictionary(Of String, String)
                fieldsLog.Add("FK_ExportacaoIGEFE", "INT")
                fieldsLog.Add("VersaoSoftware", "VARCHAR(50)")
                fieldsLog.Add("IBANEscola", "VARCHAR(50)")
                fieldsLog.Add("SWIFTEscola", "VARCHAR(50)")
                fieldsLog.Add("DescricaoBancoEscola", "VARCHAR(255)")
                fieldsLog.Add("DataRD", "DATETIME")
                ' Image is a binary column type, used here for the error report and the file
                ' content themselves.
                fieldsLog.Add("RelatorioErros", "Image")
                fieldsLog.Add("Ficheiro", "Image")
                fieldsLog.Add("NomeFicheiro", "VARCHAR(50)")
                fieldsLog.Add("EnderecoIP", "VARCHAR(50)")
                fieldsLog.Add("Utilizador", "VARCHAR(255)")
                fieldsLog.Add("EnviouFicheiro", "BIT")
                fieldsLog.Add("EnvioComSucesso", "BIT")
                fieldsLog.Add("RelatorioEnvioFicheiro", "TEXT")

                ' Both tables are created with an empty key-name argument, unlike the
                ' PK_PessoalPenhora passed in step 2013139.
                PessoalHelper.CriaTabela("ExportacaoIGEFESEPA", fields, "")
                PessoalHelper.CriaTabela("ExportacaoIGEFESEPALog", fieldsLog, "")

            End If
        End Sub
    End Class

    ''' <summary>
    ''' Adds nine integer columns to FaltasApagadas and touches no data.
    ''' </summary>
    Friend Class Pessoal_2013141
        Inherits PessoalHelper
        Implements IUpdateBD

        Dim _LogVersao As String = "Atualização 2013.141"

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 10, 29, 14, 50, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.141"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim cmd As String

            cmd = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim ver As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)

            If ver.Rows.Count = 0 Then

                ' These type texts carry no NULL suffix, unlike the "INT NULL" or "FLOAT NULL"
                ' types used in other steps, and the fourth argument is the number 0 instead of a
                ' string.
                CriaCampo("FK_FaltaFuncionario", "FaltasApagadas", "INT", 0)
                CriaCampo("FK_Funcionario", "FaltasApagadas", "INT", 0)
                CriaCampo("FK_Vencimento", "FaltasApagadas", "INT", 0)
                CriaCampo("FK_FaltaVencimentoGreve", "FaltasApagadas", "INT", 0)
                CriaCampo("FK_FaltaVencimentoJustif", "FaltasApagadas", "INT", 0)
                CriaCampo("FK_FaltaVencimentoInjust", "FaltasApagadas", "INT", 0)
                CriaCampo("FK_FaltaVencimentoSR", "FaltasApagadas", "INT", 0)
                CriaCampo("FK_FaltaVencimentoDoenca", "FaltasApagadas", "INT", 0)
                CriaCampo("FK_FaltaVencimentoParent", "FaltasApagadas", "INT", 0)


            End If
        End Sub
    End Class

    ''' <summary>
    ''' Adds fixed-value and fraction columns to PessoalPenhora, creates a table for amounts
    ''' discounted by hand per year and month, and on first run fills the new columns from each
    ''' penhora's type.
    ''' </summary>
    Friend Class Pessoal_2013142
        Inherits PessoalHelper
        Implements IUpdateBD

        Dim _LogVersao As String = "Atualização 2013.142"

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 10, 31, 9, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.142"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim cmd As String

            cmd = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim ver As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)

            If ver.Rows.Count = 0 Then

                Dim fields As Dictionary(Of String, String)
                '-----------------------------------------------------------------------------
                ' Verifica se já existe a tabela, pois nessa existe o novo campo 
                ' valor a descontar por fração - desc_fracao 
                '-----------------------------------------------------------------------------
                Dim primeiraVez As Boolean
                ' This must be computed before the CriaCampo calls below, because once
                ' ValorFixoDescontar exists the check would always be True and the one-time
                ' conversion would never run.
                primeiraVez = Not (VerificaExisteCampoTabela("PessoalPenhora", "ValorFixoDescontar"))

                CriaCampo("ValorFixoDescontar", "PessoalPenhora", "FLOAT", 0)
                CriaCampo("ValorDescontarFracaoP1", "PessoalPenhora", "FLOAT", 0)
                CriaCampo("ValorDescontarFracaoP2", "PessoalPenhora", "FLOAT", 0)


                fields = New Dictionary(Of String, String)
                ' One row per penhora, year and month, holding the amount discounted by hand for
                ' that month.
                fields.Add("FK_PessoalPenhora", "INT")
                fields.Add("Ano", "INT")
                fields.Add("Mes", "INT")
                fields.Add("ValorDescontado", "FLOAT")
                PessoalHelper.CriaTabela("PessoalPenhoraDescontadoManual", fields, "")

                '-----------------------------------------------------------------------------
                ' Conversão inicial para a mecânica seguida na EE
                '-----------------------------------------------------------------------------

                If primeiraVez Then
                    ' 'F' rows copy ValorPenhora into ValorFixoDescontar; 'C' rows get the
                    ' fraction 1/3 as P1 = 1 and P2 = 3. A row that step 2013139 mapped from 'V'
                    ' is therefore treated as a fixed value. Both UPDATEs are joined with
                    ' semicolons and sent in one call.
                    cmd = "UPDATE PessoalPenhora SET ValorFixoDescontar = ValorPenhora, ModifiedOn = GETDATE(), ModifiedBy = '" & _LogVersao & "' WHERE (TipoDescontoPenhora = 'F'); "
                    cmd &= "UPDATE PessoalPenhora SET ValorDescontarFracaoP1 = 1, ValorDescontarFracaoP2 = 3, ModifiedOn = GETDATE(), ModifiedBy = '" & _LogVersao & "' WHERE (TipoDescontoPenhora = 'C'); "

                    SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)

                End If

            End If
        End Sub
    End Class

    ''' <summary>
    ''' Creates PessoalPenhoraAbono and, when the table is created, seeds three allowance group rows
    ''' for each existing penhora.
    ''' </summary>
    Friend Class Pessoal_2013143
        Inherits PessoalHelper
        Implements IUpdateBD

        Dim _LogVersao As String = "Atualização 2013.143"

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 11, 20, 14, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.143"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim cmd As String

            cmd = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim ver As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)

            If ver.Rows.Count = 0 Then

                Dim fields As Dictionary(Of String, String)

                '-----------------------------------------------------------------------------------
                'Cria a tabela para guardar os grupos 2 do Abono dos Trabalhadores em Penhora
                ' TipoGrupoAbono - 1.01.13 Subsidio de Refeição / 2.01.14 Doença; Parentalidade; Subsídio Familiar; Acidentes em Serviço e Doenças Profissionais; Prestações Familiares / 3.01.16 Subsídios de Férias e Natal
                '-----------------------------------------------------------------------------------
                fields = New Dictionary(Of String, String)
                fields.Add("FK_PessoalPenhora", "INT")
                fields.Add("TipoGrupoAbono", "INT")
                fields.Add("ClassifGrupoAbono", "VARCHAR(50)")
                fields.Add("DescricaoGrupoAbono", "VARCHAR(255)")
                fields.Add("DescontaNaPenhora", "BIT")

                ' Seeding runs only when CriaTabela returns True; a False result leaves the table
                ' without the default group rows.
                If PessoalHelper.CriaTabela("PessoalPenhoraAbono", fields, "") Then
                    '-----------------------------------------------------------------------------
                    ' Conversão  
                    ' Cria 3 grupos por cada um dos trabalhadores
                    '-----------------------------------------------------------------------------
                    Dim _listaGrupos As New List(Of Tuple(Of Integer, String, String, Integer))
                    _listaGrupos.Add(Tuple.Create(1, "01.01.13", "Subsídio de Refeição", 0))
                    _listaGrupos.Add(Tuple.Create(2, "01.03....", "Doença; Parentalidade; Subsídio Familiar; Acidentes em Serviço e Doenças Profissionais; Prestações Familiares", 0))
                    _listaGrupos.Add(Tuple.Create(3, "01.01.14", "Subsídio de Férias e Natal", 1))

                    cmd = "SELECT PK_PessoalPenhora FROM PessoalPenhora "
                    ' No filter is applied, so every penhora, whatever its state, gets the groups.
                    Dim ds = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)
                    For Each dr As DataRow In ds.Rows
                        ' cmd is reset for each penhora, and its three INSERTs are joined with
                        ' semicolons and sent in one call. For example, 5 penhoras give 5 calls
                        ' and 15 rows.
                        cmd = ""
                        For Each itemGrupo In _listaGrupos
                            cmd &= "INSERT INTO PessoalPenhoraAbono (FK_PessoalPenhora, TipoGrupoAbono, ClassifGrupoAbono, DescricaoGrupoAbono, DescontaNaPenhora, CreatedOn, CreatedBy) " _
                                & "VALUES (" & dr.Try("PK_PessoalPenhora", 0) & ", " & itemGrupo.Item1 & ", '" & itemGrupo.Item2 & "', '" & itemGrupo.Item3 & "', " & itemGrupo.Item4 & ", GETDATE(), '" & _LogVersao & "'); "
                        Next
                        ' Skips the call when the group list yields no statements for this
                        ' penhora.
                        If Trim(cmd) <> "" Then
                            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)
                        End If
                    Next

                End If

            End If
        End Sub
    End Class

    ''' <summary>
    ''' Adds the single FLOAT column HorarioNaoDocente to TabelaDadosGeraisVencimentos.
    ''' </summary>
    Friend Class Pessoal_2013144
        Inherits PessoalHelper
        Implements IUpdateBD

        Dim _LogVersao As String = "Atualização 2013.144"

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 11, 21, 8, 18, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.144"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim cmd As String

            cmd = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim ver As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)

            If ver.Rows.Count = 0 Then

                CriaCampo("HorarioNaoDocente", "TabelaDadosGeraisVencimentos", "FLOAT", 0)

            End If
        End Sub
    End Class

    ''' <summary>
    ''' Widens D_Log.RegistoLOG, then, for active staff and for Escaloes rows with Adicional = 1,
    ''' records and raises every value from 580 up to but not including 600 to exactly 600.
    ''' </summary>
    Friend Class Pessoal_2013145
        Inherits PessoalHelper
        Implements IUpdateBD

        Dim _LogVersao As String = "Atualização 2013.145"

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 12, 27, 23, 10, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.145"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim cmd As String

            cmd = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim ver As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)

            If ver.Rows.Count = 0 Then

                ' Widening must come first, because each log text below joins one entry per
                ' matched row and can grow long; for example, 200 entries of "PK:1234, Remun:590;"
                ' already pass 3,800 characters.
                AlterarTamanhoCampoNaTabela("D_Log", "RegistoLOG", "VARCHAR(7000)")   'para ficar suffciente para guardar os pkPessoal com o salário antigo


                ' 580 is included and 600 excluded: 590 is logged and raised, while 579.99 and 600
                ' are left as they are. Any nonzero Activo counts as active.
                cmd = "SELECT PK_Pessoal, RemuneracaoTransitoria FROM Pessoal WHERE (RemuneracaoTransitoria >= 580) AND (RemuneracaoTransitoria < 600) AND (Activo <> 0) "
                Dim ds = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)
                Dim _regLOG As String = ""
                For Each dr As DataRow In ds.Rows
                    Dim _pkpessoal As Integer = dr.Try("PK_Pessoal", 0)
                    Dim _remun As Double = dr.Try("RemuneracaoTransitoria", 0D)

                    _regLOG &= "PK:" & _pkpessoal & ", Remun:" & _remun & ";"
                Next
                ' A log row is written only when at least one record matched.
                If Trim(_regLOG) <> "" Then
                    cmd = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                    cmd &= "VALUES (2018, 'ATUALIZACAO SALARIO MINIMO 600 PESSOAL', '" & _regLOG & "', NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
                    SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)
                End If

                ' Runs after the log insert and uses the same WHERE as the SELECT, so the log
                ' lists the old values of the rows being raised; run in the reverse order, the
                ' SELECT would find nothing.
                cmd = "UPDATE Pessoal SET RemuneracaoTransitoria = 600 WHERE (RemuneracaoTransitoria >= 580) AND (RemuneracaoTransitoria < 600) AND (Activo <> 0)"
                SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)


                ' Cleared so the second log row holds only the Escaloes entries.
                _regLOG = ""
                ' Repeats the select, log and update sequence on Escaloes, restricted to Adicional
                ' = 1.
                cmd = "SELECT PK_Escaloes, Vencimento FROM Escaloes WHERE (Vencimento >= 580) AND (Vencimento < 600) AND (Adicional = 1) "
                ds = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)
                For Each dr As DataRow In ds.Rows
                    Dim _pkescalao As Integer = dr.Try("PK_Escaloes", 0)
                    Dim _remun As Double = dr.Try("Vencimento", 0D)

                    _regLOG &= "PK:" & _pkescalao & ", Remun:" & _remun & ";"
                Next
                If Trim(_regLOG) <> "" Then
                    cmd = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                    cmd &= "VALUES (2018, 'ATUALIZACAO SALARIO MINIMO 600 ESCALOES', '" & _regLOG & "', NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
                    SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)
                End If

                cmd = "UPDATE Escaloes SET Vencimento = 600 WHERE (Vencimento >= 580) AND (Vencimento < 600) AND (Adicional = 1)"
                SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)

            End If
        End Sub
    End Class

    ''' <summary>
    ''' Adds TipoRendimentoIRS to both GuiasVencimentos and GuiasVencimentosLOG with the same type,
    ''' so the main table and its log stay column-compatible.
    ''' </summary>
    Friend Class Pessoal_2013146
        Inherits PessoalHelper
        Implements IUpdateBD

        Dim _LogVersao As String = "Atualização 2013.146"

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2018, 12, 28, 16, 32, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.146"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim cmd As String

            cmd = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim ver As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)

            If ver.Rows.Count = 0 Then

                ' "''" is an SQL empty-string literal, in contrast to the bare "0" passed for
                ' numeric columns.
                CriaCampo("TipoRendimentoIRS", "GuiasVencimentos", "VARCHAR(100) NULL", "''")
                CriaCampo("TipoRendimentoIRS", "GuiasVencimentosLOG", "VARCHAR(100) NULL", "''")

            End If
        End Sub
    End Class

    ''' <summary>
    ''' Rewrites the dates of two holidays in TabFeriados for the civil year in the filter, matching
    ''' the rows by their description.
    ''' </summary>
    Friend Class Pessoal_2013147
        Inherits PessoalHelper
        Implements IUpdateBD

        Dim _LogVersao As String = "Atualização 2013.147"

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2019, 1, 2, 11, 58, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.147"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim cmd As String

            cmd = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim ver As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)

            If ver.Rows.Count = 0 Then

                '-----------------------------------------------------------------------------------
                ' Corrige o feriado em 2019 para tolerância/ponto para Sexta-Feira Santa
                '-----------------------------------------------------------------------------------
                cmd = "SELECT PK_TabFeriado, DataFeriado, Descricao "
                cmd &= "FROM TabFeriados "
                cmd &= "WHERE (AnoCivil = 2019)"

                Dim dt1 As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)
                For Each dr1 As DataRow In dt1.Rows
                    ' UCase on both sides makes the match case-insensitive but otherwise exact.
                    ' "SEXTA-FEIRA SANTA" matches, but extra spaces or different accents do not,
                    ' and rows with any other description are left unchanged.
                    If UCase(dr1.Try("Descricao", "")) = UCase("Sexta-Feira Santa") Then
                        ' The update targets the row's own key, so if several rows share this
                        ' description, each one is updated separately.
                        cmd = "UPDATE TabFeriados SET DataFeriado = '" & New Date(2019, 4, 19).Date.ToSqlDate & "', ModifiedOn = GETDATE(), ModifiedBY = '" & _LogVersao & "' WHERE (PK_TabFeriado = " & dr1.Try("PK_TabFeriado", 0) & ")"
                        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)

                    ElseIf UCase(dr1.Try("Descricao", "")) = UCase("Corpo de Deus") Then
                        cmd = "UPDATE TabFeriados SET DataFeriado = '" & New Date(2019, 6, 20).Date.ToSqlDate & "', ModifiedOn = GETDATE(), ModifiedBY = '" & _LogVersao & "' WHERE (PK_TabFeriado = " & dr1.Try("PK_TabFeriado", 0) & ")"
                        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)

                    End If
                Next

            End If
        End Sub
    End Class

    ''' <summary>
    ''' Adds six IRS supplementary-pay columns to VencimentosDescontosIRS and a
    ''' RemetenteAlternativoEmail column on Config, seeded with an e-mail taken from Escola.
    ''' </summary>
    Friend Class Pessoal_2013148
        Inherits PessoalHelper
        Implements IUpdateBD

        Dim _LogVersao As String = "Atualização 2013.148"

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2019, 1, 3, 9, 30, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.148"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim cmd As String

            cmd = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim ver As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)

            If ver.Rows.Count = 0 Then

                ' Two sets of three columns (taxable amount, discount, rate), the second set
                ' suffixed AA.
                CriaCampo("TributavelTrabSuplementar", "VencimentosDescontosIRS", "FLOAT NULL", "0")   ' Remunerações Suplementares
                CriaCampo("DescontoTrabSuplementar", "VencimentosDescontosIRS", "FLOAT NULL", "0")   ' Remunerações Suplementares
                CriaCampo("TaxaTrabSuplementar", "VencimentosDescontosIRS", "FLOAT NULL", "0")   ' Remunerações Suplementares
                CriaCampo("TributavelTrabSuplementarAA", "VencimentosDescontosIRS", "FLOAT NULL", "0")   ' Remunerações Suplementares AA
                CriaCampo("DescontoTrabSuplementarAA", "VencimentosDescontosIRS", "FLOAT NULL", "0")   ' Remunerações Suplementares AA
                CriaCampo("TaxaTrabSuplementarAA", "VencimentosDescontosIRS", "FLOAT NULL", "0")   ' Remunerações Suplementares AA

                Dim _email As String = ""
                ' GROUP BY with HAVING gives the distinct non-empty values; NULL e-mails drop out
                ' too, since NULL <> '' is not true. No ORDER BY is given, so with several
                ' distinct e-mails, which one comes first is not fixed.
                cmd = "SELECT EMAIL FROM Escola GROUP BY EMAIL HAVING (EMAIL <> '')"
                Dim _dt1 As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, cmd, SQL.EmptyParam)
                ' With no rows, _email stays empty and the fourth argument below becomes the empty
                ' literal ''.
                If _dt1.Rows.Count > 0 Then
                    _email = _dt1.Rows(0).Try("EMAIL", "")
                End If
                ' Quotes are doubled and the value wrapped in quotes to form an SQL string
                ' literal; for example, a'b becomes 'a''b'.
                CriaCampo("RemetenteAlternativoEmail", "Config", "VARCHAR(100) NULL", "'" & Replace(_email, "'", "''") & "'")

            End If
        End Sub
    End Class
End Namespace

' Runs a one-off update of the Pessoal database and skips it entirely once a Versao row for this
' version exists. It creates the TabelaIRT table and fills it with a set of income brackets for
' one year. For a school whose NC matches one specific value, it also renames a discount and seeds
' professional categories, each with a salary group and its pay steps. ChildRun drives the order:
' version guard, table, brackets, school check, then categories. CriaCategoriaProfissional chains
' three inserts, where each insert needs the generated key of the row before it. Every insert is
' preceded by an existence check, so a partial earlier run is completed rather than duplicated.
Imports LorroTix
Imports InovarMais.Core
Imports InovarMais.Core.Enumerations
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Settings
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Models
Imports InovarMais.Core.Models.Pessoal
Imports i9.Services


Namespace LorroTix


    ''' <summary>
    ''' Update step bound to the Pessoal database; the IUpdateBD members expose its target,
    ''' timestamp and entry point, and PessoalHelper supplies Q, X, Parameter, CriaTabela and
    ''' MotherRun.
    ''' </summary>
    Class Pessoal_2013401
        Inherits PessoalHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Label written into the CreatedBy and ModifiedBy columns of every Escaloes row this class
        ''' inserts, so those rows can be traced back to this update.
        ''' </summary>
        Private _LogVersao As String


        ''' <summary>
        ''' Sets the log label once so that every call to CriaCategoriaProfissional stamps the same
        ''' text.
        ''' </summary>
        Sub New()
            _LogVersao = "Atualização 2013.401"
        End Sub

        ''' <summary>
        ''' Reports the Pessoal database as the target of this update.
        ''' </summary>
        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Pessoal
            End Get
        End Property

        ''' <summary>
        ''' Fixed timestamp exposed through IUpdateBD; nothing in this class reads it.
        ''' </summary>
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return #7/14/2025 2:05:00 PM#
            End Get
        End Property

        ''' <summary>
        ''' Version string that ChildRun looks up in Versao; if it changes, the guard no longer
        ''' matches earlier runs, and the whole update runs again.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2013.401"
        End Function

        ''' <summary>
        ''' Entry point from IUpdateBD; it passes pkEscola straight to the inherited MotherRun, and
        ''' the work of this update sits in the ChildRun override below.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)

        End Sub

        ''' <summary>
        ''' Performs the update steps in a fixed order; pkEscola is received but not used in this
        ''' body.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim Sql As String
            Dim Dt As DataTable

            ' Version guard: any Versao row whose Ver equals Version ends the method before any
            ' schema or data change.
            Sql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
            Dt = Q(BdItem.Pessoal, Sql, Parameter("Version", Version))
            If Dt.Rows.Count > 0 Then
                Exit Sub
            End If

            ' Column name to SQL type map handed to CriaTabela; assigning an existing key again
            ' replaces its type instead of adding a column.
            Dim Colunas As New Dictionary(Of String, String)

            Colunas("AnoCivil") = "INT NULL"
            Colunas("Escalao") = "VARCHAR(50) NULL"
            Colunas("LimiteDe") = "FLOAT NULL"
            Colunas("LimiteAte") = "FLOAT NULL"
            Colunas("TipoParcela") = "VARCHAR(50) NULL"
            Colunas("ValorParcela") = "FLOAT NULL"
            Colunas("Taxa") = "FLOAT NULL"
            Colunas("TipoExcesso") = "VARCHAR(50) NULL"
            Colunas("ValorExcesso") = "FLOAT NULL"

            ' The table must exist before CriaRegistosIRT runs, because that method both queries
            ' and inserts into TabelaIRT.
            CriaTabela("TabelaIRT", Colunas, "PK_IRT")
            CriaRegistosIRT()

            ' Only the first Escola row is examined below; if Escola has no rows, only the IRT
            ' table and brackets are created.
            Sql = "SELECT NC FROM Escola"
            Dt = Q(BdItem.Pessoal, Sql, EmptyParam)
            If Dt.Rows.Count = 0 Then
                Exit Sub
            Else
                ' Try returns an empty string when NC is missing, which fails the comparison; any
                ' school other than this exact NC value stops here.
                If Dt.Rows(0).Try("NC", "") = "600087611" Then
                    ' Targets a single existing Descontos row identified by both key and type; if
                    ' no row matches, the update changes nothing and no error is raised.
                    Sql = "UPDATE Descontos SET Desconto = 'EMPR', Descricao = 'Empréstimos' WHERE (PK_Desconto = 7) AND (TipoDesconto = 9)"
                    X(BdItem.Pessoal, Sql, EmptyParam)

                    ' Tuple layout read by CriaCategoriaProfissional: Item1 index, Item2 step
                    ' label, Item3 years, Item4 salary. The single list is reused for every
                    ' category.
                    Dim LEscaloes As New List(Of Tuple(Of Integer, String, Integer, Double))

                    ' Band 0 has one step, and that step's salary equals the base salary passed to
                    ' the group.
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 174662.25))
                    CriaCategoriaProfissional(0, "BANDA SALARIAL 0", "AUXED", "Auxiliar de Educação", 174662.25, LEscaloes, -9000)

                    ' Clearing after each call is safe because CriaCategoriaProfissional only
                    ' iterates the list during the call and keeps no reference to it.
                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 165929.14))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 174662.25))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 183855.0))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 199305.0))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 229200.75))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 263580.86))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 303117.99))
                    ' Categories that share a band repeat the same step table; the CodME value
                    ' steps down by 10 for each category, which keeps the pair of CodME and Sigla
                    ' unique.
                    CriaCategoriaProfissional(0, "BANDA SALARIAL A", "JARD", "Jardineiro", 165929.14, LEscaloes, -9010)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 165929.14))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 174662.25))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 183855.0))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 199305.0))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 229200.75))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 263580.86))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 303117.99))
                    CriaCategoriaProfissional(0, "BANDA SALARIAL A", "EMPLI", "Empregado de Limpeza", 165929.14, LEscaloes, -9020)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 199305.0))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 230206.03))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 245656.03))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 261106.03))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 300271.93))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 345312.72))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 397109.63))
                    CriaCategoriaProfissional(0, "BANDA SALARIAL B", "RECEP", "Recepcionista", 199305.0, LEscaloes, -9030)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 199305.0))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 230206.03))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 245656.03))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 261106.03))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 300271.93))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 345312.72))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 397109.63))
                    CriaCategoriaProfissional(0, "BANDA SALARIAL B", "TACE", "Técnico de Acção de Controle Escolar", 199305.0, LEscaloes, -9040)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 278385.21))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 293037.06))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 370365.19))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 389858.09))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 409350.99))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 437186.86))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 520470.96))
                    ' In bands C and D the first step matches the base salary passed as
                    ' VencimentoBase; D diverges from C from the third step onward.
                    CriaCategoriaProfissional(0, "BANDA SALARIAL C", "TMMI", "Técnico Médio de Manutenção de Instalações", 278385.21, LEscaloes, -9050)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 278385.21))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 293037.06))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 370365.19))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 389858.09))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 409350.99))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 437186.86))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 520470.96))
                    CriaCategoriaProfissional(0, "BANDA SALARIAL C", "TMACE", "Técnico Médio de Acção e Controle Escolar", 278385.21, LEscaloes, -9060)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 278385.21))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 293037.06))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 309002.06))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 389858.09))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 521700.15))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 547785.16))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 575174.42))
                    CriaCategoriaProfissional(0, "BANDA SALARIAL D", "OMINS", "Operário de Manutenção de Instalações", 278385.21, LEscaloes, -9070)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 415429.13))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 488740.15))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 505220.15))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 530481.16))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 557005.22))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 584855.48))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 614098.25))
                    CriaCategoriaProfissional(0, "BANDA SALARIAL E", "TIE", "Técnico de Infância e Educação", 415429.13, LEscaloes, -9080)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 505498.83))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 532104.03))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 560109.51))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 595861.18))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 625654.24))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 668198.73))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 795490.58))
                    CriaCategoriaProfissional(0, "BANDA SALARIAL F", "TMIE", "Técnico Médio de Infância e Educação", 505498.83, LEscaloes, -9090)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 513229.12))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 540241.18))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 567253.24))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 595615.9))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 625396.7))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 656666.53))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 689499.86))
                    CriaCategoriaProfissional(0, "BANDA SALARIAL G", "MOTOR", "Motorista de Ligeiro", 513229.12, LEscaloes, -9100)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 585149.85))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 615947.21))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 648088.97))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 682198.92))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 718104.12))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 755899.08))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 795683.24))
                    CriaCategoriaProfissional(0, "BANDA SALARIAL H", "TMADM", "Técnico Médio Administrativo", 585149.85, LEscaloes, -9110)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 585149.85))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 615947.21))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 648088.97))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 682198.92))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 718104.12))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 755899.08))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 795683.24))
                    CriaCategoriaProfissional(0, "BANDA SALARIAL H", "TMCF", "Técnico Médio de Contabilidade e Finanças", 585149.85, LEscaloes, -9120)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 585149.85))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 615947.21))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 648088.97))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 682198.92))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 718104.12))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 755899.08))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 795683.24))
                    CriaCategoriaProfissional(0, "BANDA SALARIAL H", "TMRH", "Técnico Médio de Recursos Humanos", 585149.85, LEscaloes, -9130)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 585149.85))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 615947.21))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 648088.97))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 682198.92))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 718104.12))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 755899.08))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 795683.24))
                    CriaCategoriaProfissional(0, "BANDA SALARIAL H", "TMINF", "Técnico Médio de Informática", 585149.85, LEscaloes, -9140)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 615684.52))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 648088.97))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 682198.92))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 718104.12))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 755899.08))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 795683.24))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 835467.4))
                    CriaCategoriaProfissional(0, "BANDA SALARIAL I", "TMAEE", "Técnico de Médio de Acção Educativa Especial", 615684.52, LEscaloes, -9150)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 615684.52))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 648088.97))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 682198.92))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 718104.12))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 755899.08))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 795683.24))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 835467.4))
                    CriaCategoriaProfissional(0, "BANDA SALARIAL I", "TSACE", "Técnico Superior de Acção e Controle Escolar", 615684.52, LEscaloes, -9160)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 615684.52))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 648088.97))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 682198.92))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 718104.12))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 755899.08))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 795683.24))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 835467.4))
                    CriaCategoriaProfissional(0, "BANDA SALARIAL I", "TSAEE", "Técnico Superior de Acção Educativa Especial", 615684.52, LEscaloes, -9170)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 615684.52))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 648088.97))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 682198.92))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 718104.12))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 755899.08))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 795683.24))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 835467.4))
                    CriaCategoriaProfissional(0, "BANDA SALARIAL I", "TSCF", "Técnico Superior de Contabilidade e Finanças", 615684.52, LEscaloes, -9180)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 615684.52))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 648088.97))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 682198.92))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 718104.12))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 755899.08))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 795683.24))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 835467.4))
                    CriaCategoriaProfissional(0, "BANDA SALARIAL I", "TSENF", "Técnico Superior de Enfermagem", 615684.52, LEscaloes, -9190)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 615684.52))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 648088.97))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 682198.92))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 718104.12))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 755899.08))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 795683.24))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 835467.4))
                    CriaCategoriaProfissional(0, "BANDA SALARIAL I", "TSIE", "Técnico Superior de Infância e Educação", 615684.52, LEscaloes, -9200)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 615684.52))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 648088.97))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 682198.92))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 718104.12))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 755899.08))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 795683.24))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 835467.4))
                    CriaCategoriaProfissional(0, "BANDA SALARIAL I", "TSINF", "Técnico Superior de Informática", 615684.52, LEscaloes, -9210)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 615684.52))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 648088.97))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 682198.92))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 718104.12))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 755899.08))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 795683.24))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 835467.4))
                    CriaCategoriaProfissional(0, "BANDA SALARIAL I", "TSRH", "Técnico Superior de Recursos Humanos", 615684.52, LEscaloes, -9220)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 747151.96))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 784509.56))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 823735.04))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 1235602.55))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 1853403.83))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 2780105.75))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 2985950.0))
                    ' Docente 1 is passed only for this category and the next one; it makes the
                    ' salary group's Pessoal column "D" rather than "ND".
                    CriaCategoriaProfissional(1, "BANDA SALARIAL K", "PROF", "Professor", 747151.96, LEscaloes, -9230)

                    LEscaloes.Clear()
                    LEscaloes.Add(Tuple.Create(1, "1", 5, 1071026.0))
                    LEscaloes.Add(Tuple.Create(2, "2", 10, 1178128.6))
                    LEscaloes.Add(Tuple.Create(3, "3", 15, 1284160.17))
                    LEscaloes.Add(Tuple.Create(4, "4", 20, 1348368.18))
                    LEscaloes.Add(Tuple.Create(5, "5", 25, 1469721.32))
                    LEscaloes.Add(Tuple.Create(6, "6", 30, 1543207.39))
                    LEscaloes.Add(Tuple.Create(7, "7", 31, 1703606.85))
                    CriaCategoriaProfissional(1, "BANDA SALARIAL L", "EDUIN", "Educador de Infância", 1071026.0, LEscaloes, -9240)

                    ' An empty Grupo makes CriaCategoriaProfissional stop after inserting the
                    ' category, so no salary group or steps are created, and the Nothing list is
                    ' never iterated.
                    CriaCategoriaProfissional(0, "", "SUPER", "Supervisora de Turno", 0, Nothing, -9250)
                    CriaCategoriaProfissional(0, "", "CHEFS", "Chefe de Setor ", 0, Nothing, -9260)
                    CriaCategoriaProfissional(0, "", "CHEDE", "Chefe de Departamento", 0, Nothing, -9270)
                    CriaCategoriaProfissional(0, "", "GAAS", "Gestor da Áera de Admininstração e Serviços", 0, Nothing, -9280)
                    CriaCategoriaProfissional(0, "", "VICP", "Vice-Presidente ", 0, Nothing, -9290)
                    CriaCategoriaProfissional(0, "", "PCAP", "Presidente da Comissão Administrativa Provisória", 0, Nothing, -9300)
                Else
                    Exit Sub
                End If


            End If

        End Sub

        ''' <summary>
        ''' Seeds one year of income brackets into TabelaIRT; it runs only when no row for that year
        ''' exists, so the brackets are inserted all together or not at all.
        ''' </summary>
        Private Sub CriaRegistosIRT()
            Dim Ano As Integer = 2025
            Dim Sql As String
            Dim Dt As DataTable

            ' Existence check keyed only on AnoCivil; a single row for the year, even a
            ' hand-edited one, blocks all twelve inserts.
            Sql = "SELECT PK_IRT FROM TabelaIRT WHERE (AnoCivil = @Ano)"
            Dt = Q(BdItem.Pessoal, Sql, Parameter("Ano", Ano))

            If Dt.Rows.Count > 0 Then Exit Sub

            ' The brackets are contiguous: each LimiteDe is the previous LimiteAte plus 1, and
            ' ValorExcesso repeats LimiteDe. For example, the second row covers 100001 to 150000
            ' with Taxa 13 and ValorExcesso 100001, and the third starts at 150001.
            Sql = "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) VALUES (" & Ano & ", '1º Escalão', 0, 100000, 'Parcela Fixa', 0, 0, 'excesso de', 0);"
            ' Ano is concatenated into the text as an integer literal; it is safe only because Ano
            ' is an Integer set in code and never comes from input.
            Sql += "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) VALUES (" & Ano & ", '2º Escalão', 100001, 150000, 'Parcela Fixa', 0, 13, 'excesso de', 100001);"
            Sql += "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) VALUES (" & Ano & ", '3º Escalão', 150001, 200000, 'Parcela Fixa', 12500, 16, 'excesso de', 150001);"
            Sql += "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) VALUES (" & Ano & ", '4º Escalão', 200001, 300000, 'Parcela Fixa', 31250, 18, 'excesso de', 200001);"
            Sql += "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) VALUES (" & Ano & ", '5º Escalão', 300001, 500000, 'Parcela Fixa', 49250, 19, 'excesso de', 300001);"
            Sql += "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) VALUES (" & Ano & ", '6º Escalão', 500001, 1000000, 'Parcela Fixa', 87250, 20, 'excesso de', 500001);"
            Sql += "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) VALUES (" & Ano & ", '7º Escalão', 1000001, 1500000, 'Parcela Fixa', 187249, 21, 'excesso de', 1000001);"
            Sql += "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) VALUES (" & Ano & ", '8º Escalão', 1500001, 2000000, 'Parcela Fixa', 292249, 22, 'excesso de', 1500001);"
            Sql += "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) VALUES (" & Ano & ", '9º Escalão', 2000001, 2500000, 'Parcela Fixa', 402249, 23, 'excesso de', 2000001);"
            Sql += "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) VALUES (" & Ano & ", '10º Escalão', 2500001, 5000000, 'Parcela Fixa', 517249, 24, 'excesso de', 2500001);"
            Sql += "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) VALUES (" & Ano & ", '11º Escalão', 5000001, 10000000, 'Parcela Fixa', 1117249, 24.5, 'excesso de', 5000001);"
            ' The last statement has no trailing semicolon, and 99999999 serves as the open-ended
            ' upper limit of the top bracket.
            Sql += "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) VALUES (" & Ano & ", '12º Escalão', 10000001, 99999999, 'Parcela Fixa', 2342248, 25, 'excesso de', 10000001)"
            ' All twelve INSERT statements go to the database as one semicolon-separated batch in
            ' a single X call.
            X(BdItem.Pessoal, Sql, EmptyParam)
        End Sub

        ''' <summary>
        ''' Creates a category and, when Grupo is not empty, one GrupoEscalao row and its Escaloes
        ''' rows. Each stage is skipped if rows already exist, so a rerun only fills in the missing
        ''' stages. A non-empty Grupo requires a non-Nothing LEscaloes.
        ''' </summary>
        Private Sub CriaCategoriaProfissional(Docente As Integer, Grupo As String, SiglaCateg As String, NomeCategoria As String, VencimentoBase As Double, LEscaloes As List(Of Tuple(Of Integer, String, Integer, Double)), CodME As Integer)
            Dim Sql As String
            Dim SqlInsert As String
            Dim Dt As DataTable

            ' This lookup is reused after the insert to read back the generated key; the pair of
            ' CodME and Sigla is the identity, so the same Sigla with a different CodME counts as
            ' a new category.
            Sql = "SELECT PK_CategoriaProfissional " &
                  "FROM CategoriaProfissional " &
                  "WHERE (CodME = @Codme) AND (Sigla = @Sigla) " &
                  "GROUP BY PK_CategoriaProfissional "
            Dt = Q(BdItem.Pessoal, Sql, Parameter("Codme", CodME), Parameter("Sigla", SiglaCateg))
            ' An existing category stops the method at once, even if its salary group or steps
            ' were never created.
            If Dt.Rows.Count > 0 Then Exit Sub

            SqlInsert = "INSERT INTO CategoriaProfissional (SIGLA, CATEGORIA, Docente, CodME) " &
                  "VALUES (@Sigla, @Categoria, @Docente, @Codme)"
            ' Docente is stored as given, while the salary group later translates it into "D" or
            ' "ND".
            X(BdItem.Pessoal, SqlInsert, Parameter("Sigla", SiglaCateg), Parameter("Categoria", NomeCategoria), Parameter("Docente", Docente), Parameter("Codme", CodME))

            ' Categories without a group end here, once the category row exists.
            If Grupo = "" Then Exit Sub

            ' Rereads the row just inserted to get PK_CategoriaProfissional, which the
            ' GrupoEscalao insert needs as IDCategoria.
            Dt = Q(BdItem.Pessoal, Sql, Parameter("Codme", CodME), Parameter("Sigla", SiglaCateg))
            If Dt.Rows.Count = 0 Then Exit Sub

            ' Try returns 0 when the key column is missing, and the next line treats 0 as the
            ' signal to stop.
            Dim Idcategoria As Integer = Dt.Rows(0).Try("PK_CategoriaProfissional", 0)
            If Idcategoria = 0 Then Exit Sub

            ' A category that already has any GrupoEscalao row gets no new group or steps.
            Sql = "SELECT PK_GrupoEscalao FROM GrupoEscalao WHERE (IDCategoria = @Idcategoria) GROUP BY PK_GrupoEscalao"
            Dt = Q(BdItem.Pessoal, Sql, Parameter("Idcategoria", Idcategoria))
            If Dt.Rows.Count > 0 Then Exit Sub

            SqlInsert = "INSERT INTO GrupoEscalao (Pessoal, Grupo, Vencimento, IDGrupo, IDCategoria, Observacoes) " &
                  "VALUES (@Pessoal, @Grupo, @Vencimento, 0, @Idcategoria, '') "
            ' Only a Docente value of exactly 1 produces "D"; every other value gives "ND".
            ' IDGrupo is always 0, and Vencimento takes VencimentoBase.
            X(BdItem.Pessoal, SqlInsert, Parameter("Pessoal", If(Docente = 1, "D", "ND")), Parameter("Grupo", Grupo), Parameter("Vencimento", VencimentoBase), Parameter("Idcategoria", Idcategoria))

            ' Reuses the GrupoEscalao lookup to fetch the generated PK_GrupoEscalao that the
            ' Escaloes rows reference.
            Dt = Q(BdItem.Pessoal, Sql, Parameter("Idcategoria", Idcategoria))
            If Dt.Rows.Count = 0 Then Exit Sub

            Dim IdGrupo As Integer = Dt.Rows(0).Try("PK_GrupoEscalao", 0)
            If IdGrupo = 0 Then Exit Sub

            ' Step rows are inserted only when the group has none, so the step list is written as
            ' a whole and never merged with existing rows.
            Sql = "SELECT PK_Escaloes FROM Escaloes WHERE (IDGrupoEscalao = @IDGrupo) GROUP BY PK_Escaloes"
            Dt = Q(BdItem.Pessoal, Sql, Parameter("IDGrupo", IdGrupo))
            If Dt.Rows.Count > 0 Then Exit Sub

            ' Inserts one Escaloes row per tuple in list order; an empty list leaves the group
            ' with no steps.
            For Each EscalaoItem In LEscaloes
                Sql = "INSERT INTO Escaloes (IDGrupoEscalao, Escalao, Indice, Anos, Vencimento, Adicional, PosicaoRemuneratoria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                Sql += "VALUES (@IDGrupo, @Escalao, @Indice, @Anos, @Vencimento, 0, @Escalao, GETDATE(), @Log, GETDATE(), @Log) "

                ' The Escalao parameter feeds both Escalao and PosicaoRemuneratoria. For example,
                ' the tuple (3, "3", 15, 183855.0) gives Indice 3, Escalao "3",
                ' PosicaoRemuneratoria "3", Anos 15 and Vencimento 183855.0, with Adicional set to
                ' 0 and both timestamps from GETDATE().
                X(BdItem.Pessoal, Sql, Parameter("IDGrupo", IdGrupo), Parameter("Indice", EscalaoItem.Item1), Parameter("Escalao", EscalaoItem.Item2), Parameter("Anos", EscalaoItem.Item3), Parameter("Vencimento", EscalaoItem.Item4), Parameter("Log", _LogVersao))
            Next

        End Sub

    End Class

End Namespace

' Adds a responsible-employee key to Pessoal, creates PessoalFormacaoHorasEscalao and seeds it
' from RegBioAccaoFormacao. After the Versao check, ChildRun copies ID_FuncResponsavel into the
' new column, then skips the seeding if the new table already has any row. Seeding loads each
' person's highest Escalao and latest change date once into RstEscaloes. It then makes two passes
' over the training records: first those with unused hours, then those with hours that ended on or
' after that date. A list stops the second pass from inserting records the first pass already
' handled, and InsereRegisto writes one row per accepted record, stamped with _LogVersao.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL
Imports i9.Services
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Class Pessoal_2013390
    Inherits PessoalHelper
    Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.390"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 3, 19, 14, 40, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.390"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim Rst As DataTable
        Dim Qry As String

        Qry = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Rst = SQL.Q(Bd, Qry, SQL.Parameter("Version", Version))

        If Rst.Rows.Count > 0 Then Exit Sub

        CriaCampo("FK_FuncionarioResponsavelVenc", "Pessoal", "INT NULL", "0")

        CriaTabela("PessoalFormacaoHorasEscalao",
                   New Dictionary(Of String, String) From {
                       {"FK_PessoalFormacao", "INT NULL"},
                       {"Escalao", "VARCHAR(50) NULL"},
                       {"HorasUtilizadas", "FLOAT NULL"}
                   }, "PK_PessoalFormacaoHorasEscalao")

        ' ISNULL turns a missing responsible into 0. Only rows still at 0 are changed, so values
        ' that are already set survive.
        Qry = "UPDATE Pessoal SET FK_FuncionarioResponsavelVenc = ISNULL(ID_FuncResponsavel, 0) WHERE (FK_FuncionarioResponsavelVenc = 0)"
        SQL.Q(Bd, Qry, EmptyParam)

        ' Importação de dados para novo modo a partir de RegBioAccaoFormacao
        Qry = "SELECT PK_PessoalFormacaoHorasEscalao FROM PessoalFormacaoHorasEscalao "
        Rst = SQL.Q(Bd, Qry, EmptyParam)
        ' If the table holds any row, the import has already happened, and returning here keeps
        ' the two passes below from inserting duplicates.
        If Rst.Rows.Count > 0 Then
            Exit Sub
        End If
        ' Dados dos docentes com o ultimo escalão e data de alteração
        Qry = "SELECT PK_Pessoal, MAX(Escaloes.Escalao) AS Escalao, max(DataAlteracao) AS DataEscalao  "
        Qry &= "FROM PessoalEscaloes inner join "
        Qry &= "Escaloes on PK_Escaloes = IDEscalao inner join "
        Qry &= "Pessoal on PK_Pessoal = IDFuncionario "
        Qry &= "where (Not DataAlteracao Is null) "
        Qry &= "group by PK_Pessoal"
        Dim RstEscaloes As DataTable = SQL.Q(Bd, Qry, EmptyParam)
        ' Holds the PK_RegBioAccaoFormacao of each record inserted by the first pass, so the
        ' second pass can skip it instead of adding a second row for the same training.
        Dim automaticoInseridos As New List(Of Integer)
        ' Carrega todas as formações com Horas Por utilizar 
        Qry = "SELECT PK_RegBioAccaoFormacao, FK_Pessoal, HorasPorUtilizar "
        Qry &= "FROM RegBioAccaoFormacao "
        Qry &= "where isnull(HorasPorUtilizar,0) <> 0"
        Rst = SQL.Q(Bd, Qry, EmptyParam)
        ' First pass: every training with non-zero HorasPorUtilizar gets a row carrying those
        ' hours, whatever its end date.
        For Each R As DataRow In Rst.Rows
            Dim PKPessoal As Integer = R.Try("FK_Pessoal", 0)
            ' Filters the preloaded table in memory rather than querying once per training.
            ' Because of GROUP BY PK_Pessoal, at most one row matches, so REscalao(0) is that
            ' person's row.
            Dim REscalao As DataRow() = RstEscaloes.Select("PK_Pessoal = " & PKPessoal)
            If REscalao Is Nothing OrElse REscalao.Count = 0 Then
                ' Não tem registos de escalões
                Continue For
            End If
            ' Nesta altura já tem último ecalão e data de carreira
            Dim dEscalao As Date = REscalao(0).Try(Of Date)("DataEscalao", #1/1/1900#).Date
            If dEscalao.Year <= 1900 Then
                Continue For
            End If
            Dim PKFromacao As Integer = R.Try("PK_RegBioAccaoFormacao", 0)
            ' Verifica o escalao do docente
            Dim escalao As String = REscalao(0).Try(Of String)("Escalao", "0")
            ' Accepts only the texts "1" to "10". Anything else, including the default "0", "01"
            ' or "11", skips the record.
            If Not (escalao = "1" OrElse escalao = "2" OrElse escalao = "3" OrElse escalao = "4" OrElse escalao = "5" OrElse escalao = "6" OrElse escalao = "7" OrElse escalao = "8" OrElse escalao = "9" OrElse escalao = "10") Then
                Continue For
            End If
            InsereRegisto(PKFromacao, escalao, R.Try("HorasPorUtilizar", 0.0))
            automaticoInseridos.Add(PKFromacao)
        Next
        ' Carrega todas as formações com data de termo igual ou posterior à data do último escalão
        Qry = "SELECT PK_RegBioAccaoFormacao, FK_Pessoal, TermoFormacao, Horas "
        Qry &= "FROM RegBioAccaoFormacao "
        Qry &= "where isnull(Horas,0) <> 0 AND (NOT TermoFormacao IS NULL) "
        Rst = SQL.Q(Bd, Qry, EmptyParam)
        ' Second pass: trainings with non-zero Horas and an end date. Here the inserted value is
        ' Horas, not HorasPorUtilizar.
        For Each RFormacao As DataRow In Rst.Rows
            Dim PKFromacao As Integer = RFormacao.Try("PK_RegBioAccaoFormacao", 0)
            If automaticoInseridos.Contains(PKFromacao) Then
                Continue For ' Já foi introduzido no processo automático...
            End If
            Dim PKPessoal As Integer = RFormacao.Try("FK_Pessoal", 0)
            Dim REscalao As DataRow() = RstEscaloes.Select("PK_Pessoal = " & PKPessoal)
            If REscalao Is Nothing OrElse REscalao.Count = 0 Then
                ' Não tem registos de escalões
                Continue For
            End If
            ' Nesta altura já tem último ecalão e data de carreira
            Dim dEscalao As Date = REscalao(0).Try(Of Date)("DataEscalao", #1/1/1900#).Date
            If dEscalao.Year <= 1900 Then
                Continue For
            End If
            Dim dFormacao As Date = RFormacao.Try(Of Date)("TermoFormacao", #1/1/1900#).Date
            ' Both sides have lost their time part, so a training that ends on the same day as the
            ' latest Escalao change is kept, and one that ends the day before is skipped.
            If dFormacao < dEscalao Then
                Continue For
            End If
            ' Verifica o escalao do docente
            Dim escalao As String = REscalao(0).Try(Of String)("Escalao", "0")
            If Not (escalao = "1" OrElse escalao = "2" OrElse escalao = "3" OrElse escalao = "4" OrElse escalao = "5" OrElse escalao = "6" OrElse escalao = "7" OrElse escalao = "8" OrElse escalao = "9" OrElse escalao = "10") Then
                Continue For
            End If
            InsereRegisto(PKFromacao, escalao, RFormacao.Try("Horas", 0.0))
        Next
    End Sub

    ''' <summary>
    ''' Inserts one PessoalFormacaoHorasEscalao row. CreatedBy and ModifiedBy both take _LogVersao,
    ''' and both timestamps come from the server's GETDATE().
    ''' </summary>
    Private Sub InsereRegisto(FKFormacao As Integer, Escalao As String, Horas As Double)
        Dim Qry As String = "INSERT INTO PessoalFormacaoHorasEscalao (FK_PessoalFormacao, Escalao, HorasUtilizadas, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
        Qry &= "VALUES (@FKFormacao, @Escalao, @Horas, GETDATE(), @LogVersao, GETDATE(), @LogVersao) "
        SQL.X(BdItem.Pessoal, Qry, SQL.Parameter("FKFormacao", FKFormacao), SQL.Parameter("Escalao", Escalao), SQL.Parameter("Horas", Horas), SQL.Parameter("LogVersao", _LogVersao))
    End Sub

End Class
End Namespace

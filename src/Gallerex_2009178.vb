' Creates the S_CandidaturasLog table and seeds it with a copy of the S_Candidaturas rows from
' school year 2016 onward, as Gallerex update step 2009.178. Run hands over to the inherited
' MotherRun, and ChildRun holds the schema and data work. Version, Bd and CreatedOn identify the
' step, its target database and a constant creation timestamp. Inside ChildRun the table has to be
' created before the INSERT ... SELECT runs, because the insert names the new table's columns.
Imports InovarMais.Core.Extensions.Data
Namespace LorroTix
Friend Class Gallerex_2009178
    Inherits GallerexHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualizacao 2009.178"

    ''' <summary>
    ''' Builds the column map, creates the log table, then copies qualifying candidatures into it.
    ''' pkEscola is never consulted, so rows of every school are copied.
    ''' </summary>
    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' Keys are column names and values are the SQL type text handed to CriaTabela.
        ' Dictionary.Add throws on a repeated key, so each column name may appear only once.
        Dim ColunasAdd As New Dictionary(Of String, String)
        ' Every column is nullable, so the seed insert below can copy NULL values straight from
        ' S_Candidaturas without failing.
        ColunasAdd.Add("FK_Aluno", "INT NULL")
        ColunasAdd.Add("AnoLectivo", "INT NULL")
        ColunasAdd.Add("TipoLOG", "VARCHAR(255) NULL")
        ColunasAdd.Add("FK_Candidatura", "INT NULL")
        ' The columns ending in _Inicial form one block of candidature fields, and the _Atual
        ' columns below repeat the same fields one for one. Adding a field means adding it to both
        ' blocks and to both halves of the INSERT ... SELECT.
        ColunasAdd.Add("FK_Matricula_Inicial", "INT NULL")
        ColunasAdd.Add("FK_Ano_Inicial", "INT NULL")
        ColunasAdd.Add("FK_Turma_Inicial", "INT NULL")
        ColunasAdd.Add("NomeTurma_Inicial", "VARCHAR(200) NULL")
        ColunasAdd.Add("Repetente_Inicial", "BIT NULL")
        ColunasAdd.Add("FK_Escalao_Inicial", "INT NULL")
        ColunasAdd.Add("ValorCapitacao_Inicial", "FLOAT NULL")
        ColunasAdd.Add("NumeroElementosAgregado_Inicial", "INT NULL")
        ColunasAdd.Add("MudouEscalaoManual_Inicial", "BIT NULL")
        ColunasAdd.Add("FichaIncompleta_Inicial", "BIT NULL")
        ColunasAdd.Add("AlunoNEE_Inicial", "BIT NULL")
        ColunasAdd.Add("EmprestimoLivros_Inicial", "BIT NULL")
        ColunasAdd.Add("SemLivros_Inicial", "BIT NULL")
        ColunasAdd.Add("Institucionalizado_Inicial", "BIT NULL")
        ColunasAdd.Add("RSI_Inicial", "BIT NULL")
        ColunasAdd.Add("TemIrmaos_Inicial", "BIT NULL")
        ColunasAdd.Add("Observacoes_Inicial", "TEXT NULL")
        ColunasAdd.Add("NaoAtribuirAse_Inicial", "BIT NULL")
        ColunasAdd.Add("EscAbonoFamilia_Inicial", "INT NULL")
        ColunasAdd.Add("MatriculaInovarAlunos_Inicial", "BIT NULL")
        ColunasAdd.Add("MatriculaInovarProfissional_Inicial", "BIT NULL")
        ColunasAdd.Add("MatriculaInovarEFA_Inicial", "BIT NULL")
        ColunasAdd.Add("DataUltimaAlteracao_Inicial", "DATETIME NULL")
        ColunasAdd.Add("ObservacoesAlteracao_Inicial", "VARCHAR(500) NULL")
        ColunasAdd.Add("FK_Matricula_Atual", "INT NULL")
        ColunasAdd.Add("FK_Ano_Atual", "INT NULL")
        ColunasAdd.Add("FK_Turma_Atual", "INT NULL")
        ColunasAdd.Add("NomeTurma_Atual", "VARCHAR(200) NULL")
        ColunasAdd.Add("Repetente_Atual", "BIT NULL")
        ColunasAdd.Add("FK_Escalao_Atual", "INT NULL")
        ColunasAdd.Add("ValorCapitacao_Atual", "FLOAT NULL")
        ColunasAdd.Add("NumeroElementosAgregado_Atual", "INT NULL")
        ColunasAdd.Add("MudouEscalaoManual_Atual", "BIT NULL")
        ColunasAdd.Add("FichaIncompleta_Atual", "BIT NULL")
        ColunasAdd.Add("AlunoNEE_Atual", "BIT NULL")
        ColunasAdd.Add("EmprestimoLivros_Atual", "BIT NULL")
        ColunasAdd.Add("SemLivros_Atual", "BIT NULL")
        ColunasAdd.Add("Institucionalizado_Atual", "BIT NULL")
        ColunasAdd.Add("RSI_Atual", "BIT NULL")
        ColunasAdd.Add("TemIrmaos_Atual", "BIT NULL")
        ColunasAdd.Add("Observacoes_Atual", "TEXT NULL")
        ColunasAdd.Add("NaoAtribuirAse_Atual", "BIT NULL")
        ColunasAdd.Add("EscAbonoFamilia_Atual", "INT NULL")
        ColunasAdd.Add("MatriculaInovarAlunos_Atual", "BIT NULL")
        ColunasAdd.Add("MatriculaInovarProfissional_Atual", "BIT NULL")
        ColunasAdd.Add("MatriculaInovarEFA_Atual", "BIT NULL")
        ColunasAdd.Add("DataUltimaAlteracao_Atual", "DATETIME NULL")
        ColunasAdd.Add("ObservacoesAlteracao_Atual", "VARCHAR(500) NULL")
        ' The table must exist before the insert below runs, because the insert names its columns.
        CriaTabela("S_CandidaturasLog", ColunasAdd)

        Dim sqlInit As String
        ' INSERT ... SELECT pairs columns by position, not by name. The nth name in this list
        ' receives the nth expression of the SELECT, so the aliases there only aid reading, and a
        ' reordering on one side silently shifts values into the wrong columns.
        sqlInit = "INSERT INTO S_CandidaturasLog (FK_Aluno, AnoLectivo, TipoLOG, FK_Candidatura, FK_Matricula_Inicial, FK_Ano_Inicial, FK_Turma_Inicial, NomeTurma_Inicial, "
        sqlInit &= "Repetente_Inicial, FK_Escalao_Inicial, ValorCapitacao_Inicial, NumeroElementosAgregado_Inicial, MudouEscalaoManual_Inicial, FichaIncompleta_Inicial, "
        sqlInit &= "AlunoNEE_Inicial, EmprestimoLivros_Inicial, SemLivros_Inicial, Institucionalizado_Inicial, RSI_Inicial, TemIrmaos_Inicial, Observacoes_Inicial, "
        sqlInit &= "NaoAtribuirAse_Inicial, EscAbonoFamilia_Inicial, MatriculaInovarAlunos_Inicial, MatriculaInovarProfissional_Inicial, MatriculaInovarEFA_Inicial, "
        sqlInit &= "DataUltimaAlteracao_Inicial, ObservacoesAlteracao_Inicial, FK_Matricula_Atual, FK_Ano_Atual, FK_Turma_Atual, NomeTurma_Atual, Repetente_Atual, "
        sqlInit &= "FK_Escalao_Atual, ValorCapitacao_Atual, NumeroElementosAgregado_Atual, MudouEscalaoManual_Atual, FichaIncompleta_Atual, AlunoNEE_Atual, "
        sqlInit &= "EmprestimoLivros_Atual, SemLivros_Atual, Institucionalizado_Atual, RSI_Atual, TemIrmaos_Atual, Observacoes_Atual, NaoAtribuirAse_Atual, EscAbonoFamilia_Atual, "
        sqlInit &= "MatriculaInovarAlunos_Atual, MatriculaInovarProfissional_Atual, MatriculaInovarEFA_Atual, DataUltimaAlteracao_Atual, ObservacoesAlteracao_Atual, CreatedOn, "
        sqlInit &= "CreatedBy, ModifiedOn, ModifiedBy) "
        ' The log type is a fixed label, and PK_Candidatura is stored as FK_Candidatura so that
        ' each log row points back to its source candidature.
        sqlInit &= "SELECT  FK_Aluno, AnoLectivo, 'GRAVAÇÃO NORMAL - MENU' AS TipoLog, PK_Candidatura AS FK_Candidatura, FK_Matricula AS FK_Matricula_Inicial, "
        sqlInit &= "FK_Ano AS FK_Ano_Inicial, FK_Turma AS FK_Turma_Inicial, NomeTurma AS NomeTurma_Inicial, Repetente AS Repetente_Inicial, FK_Escalao AS FK_Escalao_Inicial, "
        sqlInit &= "ValorCapitacao AS ValorCapitacao_Inicial, NumeroElementosAgregado AS NumeroElementosAgregado_Inicial, MudouEscalaoManual AS MudouEscalaoManual_Inicial, "
        sqlInit &= "FichaIncompleta AS FichaIncompleta_Inicial, AlunoNEE AS AlunoNEE_Inicial, EmprestimoLivros AS EmprestimoLivros_Inicial, SemLivros AS SemLivros_Inicial, "
        sqlInit &= "Institucionalizado AS Institucionalizado_Inicial, RSI AS RSI_Inicial, TemIrmaos AS TemIrmaos_Inicial, Observacoes AS Observacoes_Inicial, "
        sqlInit &= "NaoAtribuirAse AS NaoAtribuirAse_Inicial, EscAbonoFamilia AS EscAbonoFamilia_Inicial, MatriculaInovarAlunos AS MatriculaInovarAlunos_Inicial, "
        sqlInit &= "MatriculaInovarProfissional AS MatriculaInovarProfissional_Inicial, MatriculaInovarEFA AS MatriculaInovarEFA_Inicial, "
        ' The same source columns feed both the _Inicial and the _Atual block, so every seeded row
        ' holds two identical snapshots. For example, a candidature with FK_Escalao 3 yields
        ' FK_Escalao_Inicial 3 and FK_Escalao_Atual 3.
        sqlInit &= "DataUltimaAlteracao AS DataUltimaAlteracao_Inicial, ObservacoesAlteracao AS ObservacoesAlteracao_Inicial, FK_Matricula AS FK_Matricula_Atual, "
        sqlInit &= "FK_Ano AS FK_Ano_Atual, FK_Turma AS FK_Turma_Atual, NomeTurma AS NomeTurma_Atual, Repetente AS Repetente_Atual, FK_Escalao AS FK_Escalao_Atual, "
        sqlInit &= "ValorCapitacao AS ValorCapitacao_Atual, NumeroElementosAgregado AS NumeroElementosAgregado_Atual, MudouEscalaoManual AS MudouEscalaoManual_Atual, "
        sqlInit &= "FichaIncompleta AS FichaIncompleta_Atual, AlunoNEE AS AlunoNEE_Atual, EmprestimoLivros AS EmprestimoLivros_Atual, SemLivros AS SemLivros_Atual, "
        sqlInit &= "Institucionalizado AS Institucionalizado_Atual, RSI AS RSI_Atual, TemIrmaos AS TemIrmaos_Atual, Observacoes AS Observacoes_Atual, "
        sqlInit &= "NaoAtribuirAse AS NaoAtribuirAse_Atual, EscAbonoFamilia AS EscAbonoFamilia_Atual, MatriculaInovarAlunos AS MatriculaInovarAlunos_Atual, "
        sqlInit &= "MatriculaInovarProfissional AS MatriculaInovarProfissional_Atual, MatriculaInovarEFA AS MatriculaInovarEFA_Atual, "
        ' CreatedOn and CreatedBy of the log row take the source row's ModifiedOn and ModifiedBy.
        ' The seeded entry therefore carries when and by whom the candidature was last saved, not
        ' when this step ran.
        sqlInit &= "DataUltimaAlteracao AS DataUltimaAlteracao_Atual, ObservacoesAlteracao AS ObservacoesAlteracao_Atual, ModifiedOn AS CreatedOn, ModifiedBy AS CreatedBy, ModifiedOn, ModifiedBy "
        sqlInit &= "FROM S_Candidaturas "
        ' Only school years from 2016 onward are seeded, so a candidature with AnoLectivo 2015 is
        ' left out of the log.
        sqlInit &= "WHERE (AnoLectivo >= 2016) "

        ' The whole statement runs as one command on the Gallerex connection. Nothing here checks
        ' for existing log rows, so running the step again would insert the seed rows a second
        ' time.
        InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, sqlInit)



    End Sub

    Public Overrides Function Version() As String
        ' The version string matches the number in the class name and in _LogVersao.
        Version = "2009.178"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Gallerex
        End Get
    End Property

    ''' <summary>
    ''' Returns a constant timestamp, the same value on every call.
    ''' </summary>
    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 5, 29, 10, 30, 0)
        End Get
    End Property


    ''' <summary>
    ''' Entry point from IUpdateBD; the work is handed to MotherRun of GallerexHelper.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)

    End Sub
End Class
End Namespace

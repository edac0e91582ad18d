' Creates ExportacaoIGEFELogPessoal, a per-person log table. Each row can point to an
' ExportacaoIGEFELog row and to a Pessoal row, keeps a process number and a name, and has five
' nullable BIT columns named Fich followed by a file kind. Nothing runs when Versao already
' records this version.
Imports LorroTix.Interfaces
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports System.Data.SqlClient

Namespace LorroTix
Friend Class Pessoal_2013367
    Inherits PessoalHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualização 2013.367"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Bd = BdItem.DadosEscola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            CreatedOn = New Date(2024, 10, 15, 9, 10, 0)
        End Get
    End Property


    Public Overrides Function Version() As String
        Version = "2013.367"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim _sql As String
        Dim _ver As DataTable

        _sql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        _ver = SQL.Q(BdItem.DadosEscola, _sql, SQL.Parameter("Version", Version))

        If _ver.Rows.Count > 0 Then Exit Sub


        ' Every column is nullable, both foreign keys included, so a log row can exist without a
        ' parent log entry or a person.
        Dim _colunas As New Dictionary(Of String, String)
        _colunas("Fk_ExportacaoIGEFELog") = "INT NULL"
        _colunas("Fk_Pessoal") = "INT NULL"
        _colunas("Processo") = "INT NULL"
        _colunas("Nome") = "VARCHAR(250) NULL"
        _colunas("FichPessal") = "BIT NULL"
        _colunas("FichVencimentos") = "BIT NULL"
        _colunas("FichFaltas") = "BIT NULL"
        _colunas("FichTempoServico") = "BIT NULL"
        _colunas("FichCessacao") = "BIT NULL"

        CriaTabela("ExportacaoIGEFELogPessoal", _colunas, "PK_ExportacaoIGEFELogPessoal")

    End Sub

End Class
End Namespace

' Creates the PessoalReactFSE03 table in the Pessoal database for version "2013.241", skipping all
' work when the Versao table already lists that version. ChildRun builds a column map with integer
' keys for eixo, year, month and staff, and a Nome text. It adds float columns for Vencimento, the
' SSCGA rate and value, the SubRefeicao day rate, day count and total, the hour figures and
' TotalImputado, plus a Tipo text. It then passes the map to CriaTabela with the name
' PK_PessoalReactFSE03.
Namespace LorroTix
Friend Class Pessoal_2013241
    Inherits PessoalHelper
    Implements IUpdateBD

#Region "Upd Methods"

    Private _LogVersao As String = "Atualização 2013.241"

#End Region


    Public Overrides Function Version() As String
        Return "2013.241"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2021, 11, 16, 12, 0, 0)
        End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        'Pessoal
        Dim sql As String
        sql = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        'Caso existe a versão, sai fora
        Dim dados As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
        If dados.Rows.Count > 0 Then Exit Sub
        'Versão não existe, atualizar

        Dim novaTabela As New System.Collections.Generic.Dictionary(Of String, String)
        novaTabela.Add("FK_EixoReact", "INT")
        novaTabela.Add("Ano", "INT")
        novaTabela.Add("Mes", "INT")
        novaTabela.Add("FK_Pessoal", "INT")
        novaTabela.Add("Nome", "VARCHAR(200)")
        novaTabela.Add("Vencimento", "FLOAT")
        novaTabela.Add("TaxaSSCGA", "Float")
        novaTabela.Add("ValorSSCGA", "Float")
        novaTabela.Add("SubRefeicaoDia", "Float")
        novaTabela.Add("SubRefeicaoNumDias", "Float")
        novaTabela.Add("SubRefeicaoTotal", "Float")
        novaTabela.Add("HorasVencimento", "Float")
        novaTabela.Add("CHPOPH", "Float")
        novaTabela.Add("HorasMensais", "Float")
        novaTabela.Add("TotalImputado", "Float")
        novaTabela.Add("Tipo", "VARCHAR(50)")
        CriaTabela("PessoalReactFSE03", novaTabela, "PK_PessoalReactFSE03")

    End Sub


End Class
End Namespace

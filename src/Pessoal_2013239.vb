' Creates the PessoalReact table in the Pessoal database for version "2013.239", unless the Versao
' table already records that version. ChildRun builds a map of column names to SQL type strings: a
' staff key, the school year, total hours and one float column per month from Setembro through
' Agosto. It hands that map, with the name PK_PessoalReact, to the inherited CriaTabela.
Namespace LorroTix
Friend Class Pessoal_2013239
    Inherits PessoalHelper
    Implements IUpdateBD

#Region "Upd Methods"

    Private _LogVersao As String = "Atualização 2013.239"

#End Region


    Public Overrides Function Version() As String
        Return "2013.239"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2021, 11, 10, 12, 45, 0)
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
        novaTabela.Add("FK_Pessoal", "INT")
        novaTabela.Add("AnoLetivo", "INT")
        novaTabela.Add("TotalDeHoras", "FLOAT")
        novaTabela.Add("Setembro", "Float")
        novaTabela.Add("Outubro", "Float")
        novaTabela.Add("Novembro", "Float")
        novaTabela.Add("Dezembro", "Float")
        novaTabela.Add("Janeiro", "Float")
        novaTabela.Add("Fevereiro", "Float")
        novaTabela.Add("Marco", "Float")
        novaTabela.Add("Abril", "Float")
        novaTabela.Add("Maio", "Float")
        novaTabela.Add("Junho", "Float")
        novaTabela.Add("Julho", "Float")
        novaTabela.Add("Agosto", "Float")
        CriaTabela("PessoalReact", novaTabela, "PK_PessoalReact")

    End Sub


End Class
End Namespace

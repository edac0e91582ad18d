' Creates the D_LogCtrAcessoEnvioSIGA table in the Pessoal database for version 2013.254, unless
' Versao already records this version. The column names and SQL types are collected in a
' dictionary and passed to the inherited CriaTabela, together with the primary-key column name.
Imports System.Data.SqlClient
Imports InovarMais.Core

Namespace LorroTix
    Friend Class Pessoal_2013254
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.254"

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2022, 2, 4, 14, 2, 0)
            End Get
        End Property


        Public Overrides Function Version() As String
            Return "2013.254"
        End Function

        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            Me.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim query = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL:=query, p:=SQL.EmptyParam)
            ' A Versao row for this version skips the table creation entirely.
            If dt.Rows.Count > 0 Then Exit Sub

            'Criar tabela
            Dim NovosCampos As New Dictionary(Of String, String)

            ' Keys are column names and values are the SQL type text; assigning an existing key
            ' would replace its type rather than add a column.
            NovosCampos("Ano") = "INT"
            NovosCampos("FKSIGEEnviado") = "bigint"
            NovosCampos("FKSIGEValidadoSIGA") = "bigint"
            NovosCampos("NIF") = "VARCHAR(50)"
            NovosCampos("DiaHora") = "DATETIME"
            NovosCampos("PontoAcesso") = "VARCHAR(100)"
            NovosCampos("Resultado") = "VARCHAR(100)"
            NovosCampos("Sentido") = "VARCHAR(100)"
            NovosCampos("CodEscolaMisi") = "VARCHAR(10)"

            ' PK_LogCtrAcessoEnvioSIGA is passed separately from the dictionary, so it is not
            ' listed among the columns above.
            CriaTabela("D_LogCtrAcessoEnvioSIGA", NovosCampos, "PK_LogCtrAcessoEnvioSIGA")
        End Sub
    End Class
End Namespace

' Version 2013.411 step that adds one INT column, FK_PessoalNovoExtra, to
' D_TransferenciaDocenteIGEFE with 0 as the fourth argument. Nothing is done if Versao already has
' a row matching Version().
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Shared
Imports LorroTix.DALPESSOAL

Namespace LorroTix
    Friend Class Pessoal_2013411
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.411"

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.DefaultPessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                ' Returns a fixed timestamp for IUpdateBD.CreatedOn. The Date is built anew on
                ' each call but always has the same value.
                Return New Date(2025, 10, 15, 15, 40, 0)
            End Get
        End Property


        Public Overrides Function Version() As String
            Return "2013.411"
        End Function

        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim sql = "SELECT PK_Versao " &
                      "FROM Versao " &
                      "WHERE (Ver = @Version) " &
                      "GROUP BY PK_Versao"
            ' Q receives BdItem.DefaultPessoal directly, the same value the Bd property returns,
            ' so the lookup and the Bd property name one database.
            Dim versao As DataTable = Q(BdItem.DefaultPessoal, sql, Parameter("Version", Version))

            ' Verifica se já existe
            If versao.Rows.Count > 0 Then Exit Sub


            '***************************************************************************************************
            CriaCampo("FK_PessoalNovoExtra", "D_TransferenciaDocenteIGEFE", "INT NULL", "0")


            '***************************************************************************************************


        End Sub

    End Class
End Namespace

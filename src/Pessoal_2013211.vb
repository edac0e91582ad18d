' Turns off AtivoParaVencimento on each career progression of a teaching employee (Docente = 'S')
' that is active for pay and was last modified before 2021. Matching rows are read through a join
' with Pessoal, then updated one at a time by primary key, each stamped with the current time and
' _LogVersao. The Versao check stops the method when this version is already recorded.
Imports InovarMais
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Pessoal_2013211
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.211"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 1, 5, 11, 40, 0)
        End Get
    End Property


    Public Overrides Function Version() As String
        Return "2013.211"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim sqlText As String

        sqlText = "SELECT PK_Versao FROM Versao " &
              "WHERE (Ver = '" & Version() & "') " &
              "GROUP BY PK_Versao"


        Dim dt As DataTable
        dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlText, SQL.EmptyParam)

        If dt.Rows.Count > 0 Then
            Exit Sub
        End If

        sqlText = "SELECT Pk_PessoalProgressaoCarreira "
        sqlText += "FROM PessoalProgressaoCarreira INNER JOIN "
        sqlText += "Pessoal ON PessoalProgressaoCarreira.Fk_Pessoal = Pessoal.Pk_Pessoal "
        ' YEAR(ModifiedON) < 2021 keeps progressions touched in 2021 or later active. Rows updated
        ' below get GETDATE() as ModifiedON, so in a run from 2021 on they fall outside this
        ' filter.
        sqlText += "WHERE (Pessoal.Docente = 'S') AND (PessoalProgressaoCarreira.AtivoParaVencimento <> 0) AND (YEAR(PessoalProgressaoCarreira.ModifiedON) < 2021) "

        dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlText, SQL.EmptyParam)

        For Each rdr As DataRow In dt.Rows
            sqlText = "UPDATE PessoalProgressaoCarreira SET AtivoParaVencimento = 0, ModifiedON = GETDATE(), ModifiedBy = '" & _LogVersao & "' WHERE (Pk_PessoalProgressaoCarreira = " & DataRows.Try(rdr, "Pk_PessoalProgressaoCarreira", 0) & ") "
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlText, SQL.EmptyParam)
        Next


    End Sub

End Class
End Namespace

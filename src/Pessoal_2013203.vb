' Reassigns the F99 absence rows in Faltas from CodME 10 to CodME 8 on the Pessoal database. This
' happens only when the Versao table has no row for the string returned by Version.
Imports InovarMais
Imports InovarMais.Core

Namespace LorroTix
Friend Class Pessoal_2013203
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.203"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 10, 15, 17, 50, 0)
        End Get
    End Property


    Public Overrides Function Version() As String
        Return "2013.203"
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

        ' Any returned row means this version was already recorded, so the update is skipped and
        ' reruns leave the data alone.
        If dt.Rows.Count > 0 Then
            Exit Sub
        End If

        ' Faltas
        sqlText = "UPDATE Faltas SET CodME = 8 WHERE (Letra = 'F99') AND (CodME = 10)"

        ' Rows already at CodME 8, or with any other code, are untouched, so repeating the
        ' statement changes nothing.
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlText, SQL.EmptyParam)

    End Sub

End Class
End Namespace

Namespace LorroTix
Friend Class Pessoal_2013110
    Inherits PessoalHelper
    Implements IUpdateBD
    Private _LogVersao As String = "Atualizacao 2013.110"

#Region "[Classe]"

#End Region

#Region "[Sobreposto]"
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 10, 6, 9, 30, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim dt As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

        ' A Versao row for "2013.110" ends the method before any table is created.
        If dt.Rows.Count > 0 Then
            Return
        End If
        ' Keys are column names and values are SQL type clauses, and every column here is
        ' nullable. The primary key column is not in the map; it is named separately in the
        ' CriaTabela call.
        Dim params As New Dictionary(Of String, String)

        params.Clear()
        params("FK_Escola") = "INT NULL"
        params("Dia") = "Datetime NULL"
        params("Versao") = "VARCHAR(50) NULL"
        params("LogURL") = "VARCHAR(200) NULL"
        params("Erro") = "VARCHAR(2000) NULL"

        CriaTabela("D_LogVersao", params, "PK_LogVersao")

    End Sub

    Overrides Function Version() As String
        Return "2013.110"
    End Function
#End Region

End Class
End Namespace

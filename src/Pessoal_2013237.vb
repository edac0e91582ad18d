' Schema update for the Pessoal database, identified by Version "2013.237". Run hands control to
' the inherited MotherRun. The ChildRun override first looks that version up in the Versao table
' and, only when no row matches, adds the column NifEntidadePenhora to PessoalPenhora through
' CriaCampo.
Namespace LorroTix
''' <summary>
''' Atualização 2013.237
''' </summary>
Friend Class Pessoal_2013237
    Inherits PessoalHelper
    Implements IUpdateBD

#Region "Upd Methods"

    Private _LogVersao As String = "Atualização 2013.237"

#End Region


    Public Overrides Function Version() As String
        Return "2013.237"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2021, 10, 20, 12, 10, 0)
        End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        'Pessoal
        Dim sql As String
        ' GROUP BY collapses duplicate version rows. Only whether any row comes back matters, and
        ' any match leaves the database untouched.
        sql = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        'Caso existe a versão, sai fora
        Dim dados As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
        If dados.Rows.Count > 0 Then Exit Sub
        'Versão não existe, atualizar

        CriaCampo("NifEntidadePenhora", "PessoalPenhora", "VARCHAR(50) NULL", "''")

    End Sub


End Class
End Namespace

' Adds one absence record to the Pessoal database through
' DALPESSOAL.ActualizacoesFuncoes.CriaNovoRegistoFaltasDescontamTempoServico. The call passes 94,
' the description and this step's log label. The Versao lookup in ChildRun makes the step return
' early once its version is recorded.
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix
Friend Class Pessoal_2013160 : Inherits PessoalHelper : Implements IUpdateBD
    ''' <summary>
    ''' Passed as the last argument of the DALPESSOAL call so that the call receives this step's
    ''' label.
    ''' </summary>
    Private _LogVersao As String = "Atualização 2013.160"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 5, 13, 12, 47, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.160"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim ds As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

        ' Returns before the insert when the Versao table already lists this version.
        If ds.Rows.Count > 0 Then Return

        'Separador Ferias Superior a substituicao por doença
        DALPESSOAL.ActualizacoesFuncoes.CriaNovoRegistoFaltasDescontamTempoServico(94, "FÉRIAS (SUBSTITUIÇÃO POR DOENÇA)", Me._LogVersao)

    End Sub


End Class
End Namespace

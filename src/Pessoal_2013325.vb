' Update step for the personnel data that adds four audit columns to VencimentosAnosCivis. Run
' hands off to the inherited MotherRun. The ChildRun override first checks Versao for its own
' version and exits if it finds it, so this step adds the columns at most once.
Imports LorroTix.DALPESSOAL
Imports LorroTix.SubSonicHelper
Imports InovarMais.Core
Namespace LorroTix
Friend Class Pessoal_2013325
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.325"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.bd_pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 10, 04, 15, 05, 0)
        End Get
    End Property

    ''' <summary>
    ''' Must be unique per step: the Versao guard matches this exact string, so reusing another
    ''' step's value would make this step skip its work.
    ''' </summary>
    Overrides Function Version() As String
        Return "2013.325"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(pkEscola As Integer)

        '######################################################################
        'VERIFICA SE A VERSAO JA FOI EXECUTADA ANTERIORMENTE - NAO ALTERAR
        Dim SqlVersao As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(ConnString.SubsonicProviderHelpers.Pessoal, SqlVersao, SQL.EmptyParam)
        If dt.Rows.Count > 0 Then
            Exit Sub
        End If

        ' Nothing is passed as the default argument here, where later steps pass 0. Two DATETIME
        ' and two VARCHAR(50) columns are created.
        Me.CriaCampo("CreatedOn", "VencimentosAnosCivis", "DATETIME", Nothing)
        Me.CriaCampo("CreatedBy", "VencimentosAnosCivis", "VARCHAR(50)", Nothing)
        Me.CriaCampo("ModifiedOn", "VencimentosAnosCivis", "DATETIME", Nothing)
        Me.CriaCampo("ModifiedBy", "VencimentosAnosCivis", "VARCHAR(50)", Nothing)

    End Sub


End Class
End Namespace

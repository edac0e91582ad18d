Imports LorroTix.Interfaces
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports System.Data.SqlClient

Namespace LorroTix
''' <summary>
''' Update 2013.365: adds the nullable DataParaProximaProgressao column to Pessoal. No default is
''' passed, so existing rows get no value.
''' </summary>
Friend Class Pessoal_2013365
    Inherits PessoalHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualização 2013.365"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            ' Targets the same DadosEscola database that ChildRun queries for the version record.
            Bd = BdItem.DadosEscola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            CreatedOn = New Date(2024, 10, 11, 22, 10, 0)
        End Get
    End Property


    Public Overrides Function Version() As String
        ' This string is also the key ChildRun looks up in the Versao table, so it must match the
        ' value recorded there for this update.
        Version = "2013.365"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim _sql As String
        Dim _ver As DataTable

        ' Parameterised lookup on Versao; GROUP BY folds duplicate rows for one version into one
        ' row per PK_Versao.
        _sql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        _ver = SQL.Q(BdItem.DadosEscola, _sql, SQL.Parameter("Version", Version))

        ' Any matching row means this version is already recorded, so the column is not created
        ' again; with zero rows the code goes on to CriaCampo.
        If _ver.Rows.Count > 0 Then Exit Sub

        CriaCampo("DataParaProximaProgressao", "Pessoal", "DATETIME NULL", Nothing)

    End Sub


End Class
End Namespace

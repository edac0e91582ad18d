' Adds two fixed rows to ME_QZP2024, one for each autonomous region, but only while this update's
' version is absent from the Versao table. Run hands the school key to the inherited MotherRun.
' ChildRun, the base-class override, holds the changes: first the version check, then an existence
' check before each insert, so a second pass adds no duplicate rows.
Imports InovarMais

Namespace LorroTix
Friend Class Pessoal_2013343
    Inherits PessoalHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Written into CreatedBy and ModifiedBy of each inserted row to tag it with this update.
    ''' </summary>
    Private _LogVersao As String = "Atualização 2013.343"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(year:=2024, month:=4, day:=8, hour:=12, minute:=55, second:=0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.343"
    End Function

    Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        Dim sql As String
        Dim tbVersao As DataTable

        ' Any row for this version means the update already ran, so ChildRun stops without
        ' changing anything.
        sql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        tbVersao = Core.SQL.Q(Core.Shared.BdItem.Pessoal, sql, Core.SQL.Parameter("Version", Version))
        If (tbVersao.Rows.Count > 0) Then
            Exit Sub
        End If

        ' Each tuple holds the CodQZPNovo value, the short QZP code and the designation. The short
        ' code fills both QZPNovo and QZPExtinto.
        Dim qzpRegioesAutonomas = New List(Of Tuple(Of Integer, String, String)) From {
            Tuple.Create(-99, "QZPRAM", "QZP da Região Autónoma da Madeira"),
            Tuple.Create(-999, "QZPRAA", "QZP da Região Autónoma dos Açores")
        }

        'Processamento das alterações
        For Each op In qzpRegioesAutonomas

            ' The code is looked up first. For example, if -99 is already present, its insert is
            ' skipped, so only missing regions are added.
            sql = "SELECT PK_QZPNovo FROM ME_QZP2024 WHERE CodQZPNovo = @Codigo GROUP BY PK_QZPNovo"
            tbVersao = Core.SQL.Q(Core.Shared.BdItem.Pessoal, sql, Core.SQL.Parameter("codigo", op.Item1))
            If (tbVersao.Rows.Count = 0) Then

                sql = "INSERT INTO [dbo].[ME_QZP2024] (CodQZPNovo, QZPNovo, DesignacaoNova, QZPExtinto, CreatedOn, CreatedBy, ModifiedOn , ModifiedBy) " &
                      "VALUES (@Codigo, @QZP, @Descricao, @QZP, GETDATE(), @LogVersao, GETDATE(), @LogVersao)"
                Core.SQL.X(Core.Shared.BdItem.Pessoal, sql, Core.SQL.Parameter("Codigo", op.Item1), Core.SQL.Parameter("QZP", op.Item2), Core.SQL.Parameter("Descricao", op.Item3), Core.SQL.Parameter("LogVersao", _LogVersao))

            End If

        Next

    End Sub

End Class
End Namespace

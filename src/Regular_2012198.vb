' Adds an OrdemArea column to C_AreaParametroCurriculoDisciplina and numbers the rows that have
' none, counting separately for each pair of school year and teaching level, in Codigo order. One
' UPDATE per row is collected in a list, and all of them go to the Historico database in a single
' batch.
Imports System.Data
Imports InovarMais
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Collections
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Regular_2012198
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Historico
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 1, 5, 17, 35, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("OrdemArea", "C_AreaParametroCurriculoDisciplina", BDs.DataType.INT, Nothing)
        ' Rows that already have OrdemArea are neither read nor counted, so the numbering among
        ' the NULL rows starts at 1 in each group.
        Using dt As DataTable = Core.SQL.Q(Core.Shared.BdItem.Historico, "select PK_AreaParametroCurriculoDisciplina, AnoLectivoAreaParametro, FK_NivelEnsino from C_AreaParametroCurriculoDisciplina where OrdemArea is null order by Codigo", Core.SQL.EmptyParam)
            Dim sqls As New List(Of String)
            Dim cs As New Dictionary(Of String, Integer)
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim pk As Integer = dt.Rows(i).Try("PK_AreaParametroCurriculoDisciplina", 0)
                Dim anoLetivo As Integer = dt.Rows(i).Try("AnoLectivoAreaParametro", 0)
                Dim fkNivelEnsino As Integer = dt.Rows(i).Try("FK_NivelEnsino", 0)
                Dim chave As String = String.Join("#", anoLetivo, fkNivelEnsino)
                ' cs keeps the last number given for each "year#level" key, and Try's 0 serves as
                ' the value for a new key. For example, three rows for year 2014 and level 30 get
                ' 1, 2 and 3.
                Dim c As Integer = cs.Try(chave, 0) + 1
                sqls.Add("update C_AreaParametroCurriculoDisciplina set OrdemArea = {0}, ModifiedBy = '{1}', ModifiedOn = getdate() where PK_AreaParametroCurriculoDisciplina = {2}".FormatWith(c, By(), pk))
                cs(chave) = c
            Next
            ' Skips the call when no row lacked OrdemArea.
            If sqls.Count > 0 Then
                Core.SQL.X(Core.Shared.BdItem.Historico, String.Join(";", sqls), Core.SQL.EmptyParam)
            End If
        End Using
    End Sub

    Public Overrides Function Version() As String
        Return "2012.198"
    End Function

End Class
End Namespace

' Creates three tables with one shared column layout: FK_Parametro and FK_AnoEscolar as INT, plus
' Disponivel as BIT. This happens only when C_ParametroSecundarioAnoEscolar is not found. Run
' forwards to the inherited MotherRun, and ChildRun does the check and the creation.
Imports InovarMais
Imports LorroTix.BdPrincipal

Namespace LorroTix
Friend Class Regular_2012281
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Properties"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Inovar 'INOVAR
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 8, 17, 17, 30, 0)
        End Get
    End Property

#End Region

#Region "Methods"

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Only the first table's presence is checked, so the other two are created or skipped
        ' along with it.
        If Not VerificaExisteTabela("C_ParametroSecundarioAnoEscolar", "") Then

            ' The same dictionary is passed to all three CriaTabela calls, which gives the tables
            ' identical columns.
            Dim collParams As Dictionary(Of String, BDs.DataType) = New Dictionary(Of String, BDs.DataType)
            collParams("FK_Parametro") = BDs.DataType.INT
            collParams("FK_AnoEscolar") = BDs.DataType.INT
            collParams("Disponivel") = BDs.DataType.BIT

            CriaTabela("C_ParametroSecundarioAnoEscolar", collParams, "")

            CriaTabela("C_ParametroCurriculoDisciplinaAnoEscolar", collParams, "")


            CriaTabela("C_ParametroAvaliacaoAnoEscolar", collParams, "")

        End If

    End Sub

    Public Overrides Function Version() As String

        Return "2012.281"

    End Function

#End Region

End Class
End Namespace

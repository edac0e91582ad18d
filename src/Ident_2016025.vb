' Adds five BIT flag columns to U_RelacaoUtilizadorExternoAluno and seeds three of them from
' existing flags. JustificaFaltasConsulta comes from PodeJustificarFaltas, PodeConsultarConsulta
' from PodeConsultar, and RecebeMensagensConsulta from RecebeMenssagens. MesmaInfoEEConsulta and
' MesmaInfoEEApp get no values here.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports i9.Services
Imports ServiceStack.OrmLite

Namespace LorroTix
Partial Friend Class Ident_2016025

    Inherits LorroTix.IdentHelper
    Implements LorroTix.IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BD
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New DateTime(2017, 01, 20, 18, 40, 0)
        End Get
    End Property

    Sub Run(ByVal pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' The columns are created before the batch below, which assigns to them.
        CriaCampo("PodeConsultarConsulta", "U_RelacaoUtilizadorExternoAluno", BDs.DataType.BIT, Nothing)
        CriaCampo("RecebeMensagensConsulta", "U_RelacaoUtilizadorExternoAluno", BDs.DataType.BIT, Nothing)
        CriaCampo("JustificaFaltasConsulta", "U_RelacaoUtilizadorExternoAluno", BDs.DataType.BIT, Nothing)
        CriaCampo("MesmaInfoEEConsulta", "U_RelacaoUtilizadorExternoAluno", BDs.DataType.BIT, Nothing)
        CriaCampo("MesmaInfoEEApp", "U_RelacaoUtilizadorExternoAluno", BDs.DataType.BIT, Nothing)

        ' The batch holds three statements with no WHERE clause, so every row is overwritten from
        ' the old flag each time this runs. RecebeMenssagens is the existing column's spelling.
        Dim comando = "update U_RelacaoUtilizadorExternoAluno set JustificaFaltasConsulta = PodeJustificarFaltas; " &
            "update U_RelacaoUtilizadorExternoAluno set PodeConsultarConsulta = PodeConsultar; " &
            "update U_RelacaoUtilizadorExternoAluno set RecebeMensagensConsulta = RecebeMenssagens;"

        SQL.X(bd, comando, SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2016.025"
    End Function
End Class
End Namespace

' Adds an integer column named Ordem to the C_ParametroSecundario table through the inherited
' CriaCampo helper, passing Nothing as its last argument, while Bd, CreatedOn and Version describe
' the update and Run hands off to the inherited MotherRun.
Imports InovarMais.Core.SQL

Namespace LorroTix
Class Regular_2012298
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get

            Return InovarMais.Core.Shared.BdItem.R

        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 11, 6, 16, 0, 0)
        End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        Me.CriaCampo("Ordem", "C_ParametroSecundario", BDs.DataType.INT, Nothing)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.298"
    End Function
End Class
End Namespace

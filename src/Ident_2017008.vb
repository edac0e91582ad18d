' Cleanup step that deletes D_AnoLectivo rows with no FK_Escola from the school database, using
' two fixed statements.
Imports InovarMais.Core

Namespace LorroTix
Friend Class Ident_2017008
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 09, 12, 17, 30, 00)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The first statement has the lower Ano threshold and also requires P1DataInicio to be
        ' null, while the second starts one Ano higher and drops every schoolless row. So at the
        ' lower threshold only rows without P1DataInicio go, and above it every row with a null
        ' FK_Escola goes.
        SQL.X(InovarMais.Core.Shared.BdItem.Escola, "delete from D_AnoLectivo where Ano >= 2017 and FK_Escola is null and P1DataInicio is null", SQL.EmptyParam)
        SQL.X(InovarMais.Core.Shared.BdItem.Escola, "delete from D_AnoLectivo where Ano >= 2018 and FK_Escola is null", SQL.EmptyParam)


    End Sub

    Public Overrides Function Version() As String
        Return "2017.008"
    End Function
End Class
End Namespace

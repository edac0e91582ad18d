' Data step that negates FK_Aluno on every D_HabilitacoesSecundario row that has no
' D_HabilitacoesSecundarioNotas row pointing back to it.
Imports InovarMais.Core

Namespace LorroTix
Friend Class Ident_2017005
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 08, 01, 17, 30, 00)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The left join leaves PK_HabilitacoesSecundarioNotas null only when no notes row matches.
        ' So a row with FK_Aluno 42 and no notes becomes -42, while a row with any note keeps 42.
        Dim q As String = "update D_HabilitacoesSecundario set FK_Aluno = (FK_Aluno * -1) " &
                "from D_HabilitacoesSecundario left join D_HabilitacoesSecundarioNotas " &
                "on PK_HabilitacoesSecundario = FK_HabilitacoesSecundario " &
                "where PK_HabilitacoesSecundarioNotas is null"


        SQL.X(InovarMais.Core.Shared.BdItem.Escola, q, SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2017.005"
    End Function
End Class
End Namespace

' Adds two course rows, 'B1+2 - PLA' and 'A1+2 - PLA', to c_curso, each with empty Niveis and
' NomeDisciplinaExtra, zero CargaHorariaDisciplinaExtra and Profissional set to 0.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class EFA_202001
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 9, 21, 15, 35, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        SQL.X(BdItem.InovarMais, "insert into c_curso (designacao, Niveis, Opcoes, NomeDisciplinaExtra, CargaHorariaDisciplinaExtra, Profissional) values ('B1+2 - PLA','','','',0,0)", SQL.EmptyParam)
        ' The columns are listed in a different order from the previous insert, so values match by
        ' column name, not position; neither insert checks for an existing row.
        SQL.Q(BdItem.InovarMais, "insert into c_curso (Designacao,Niveis,Profissional,Opcoes,NomeDisciplinaExtra,CargaHorariaDisciplinaExtra) values ('A1+2 - PLA','',0,0,'',0)", SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2020.001"
    End Function

End Class
End Namespace

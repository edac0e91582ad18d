' Adds a single c_curso row designated FM to the EFA database, with Profissional, Opcoes and
' CargaHorariaDisciplinaExtra at 0 and empty Niveis and NomeDisciplinaExtra.
Imports InovarMais.Core
Namespace LorroTix
Friend Class EFA_201603
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.EFA
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2016, 10, 10, 15, 35, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The bracketed column names mean the same as the bare names in the other c_curso inserts;
        ' with no prior lookup, each execution adds another FM row.
        SQL.X([Shared].BdItem.EFA, "insert into c_curso ([Designacao],[Niveis],[Profissional],[Opcoes],[NomeDisciplinaExtra],[CargaHorariaDisciplinaExtra]) values ('FM', '', 0, 0,'',0)", SQL.EmptyParam)
    End Sub
    Public Overrides Function Version() As String
        Return "2016.003"
    End Function
End Class
End Namespace

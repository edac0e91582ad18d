' Inserts four c_curso rows designated PPT - A1, PPT - A2, PPT - B1 and PPT - B2 into the EFA
' database. Each row has empty Niveis, Opcoes and NomeDisciplinaExtra and a
' CargaHorariaDisciplinaExtra of 0. Each insert is a separate SQL.X call.
Imports InovarMais.Core
Namespace LorroTix
Friend Class EFA_201401
    Inherits EFAHelper
    Implements IUpdateBD


    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' No lookup runs before these inserts, so every execution of ChildRun adds another four
        ' rows with these designations.
        SQL.X([Shared].BdItem.EFA, "insert into c_curso (designacao, Niveis, Opcoes, NomeDisciplinaExtra, CargaHorariaDisciplinaExtra) values ('PPT - A1','','','',0)", SQL.EmptyParam)
        SQL.X([Shared].BdItem.EFA, "insert into c_curso (designacao, Niveis, Opcoes, NomeDisciplinaExtra, CargaHorariaDisciplinaExtra) values ('PPT - A2','','','',0)", SQL.EmptyParam)
        SQL.X([Shared].BdItem.EFA, "insert into c_curso (designacao, Niveis, Opcoes, NomeDisciplinaExtra, CargaHorariaDisciplinaExtra) values ('PPT - B1','','','',0)", SQL.EmptyParam)
        SQL.X([Shared].BdItem.EFA, "insert into c_curso (designacao, Niveis, Opcoes, NomeDisciplinaExtra, CargaHorariaDisciplinaExtra) values ('PPT - B2','','','',0)", SQL.EmptyParam)
    End Sub
    Public Overrides Function Version() As String
        Return "2014.01"
    End Function
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.EFA
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 9, 12, 12, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
End Class
End Namespace

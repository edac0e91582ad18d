' Inserts one c_curso row designated A1+2 - PFOL into the EFA database, with Profissional and
' Opcoes set to 0, empty Niveis and NomeDisciplinaExtra, and a CargaHorariaDisciplinaExtra of 0.
Imports InovarMais.Core
Namespace LorroTix
Friend Class EFA_201601
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.EFA
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2016, 3, 10, 15, 35, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The insert is sent through SQL.Q, the call used elsewhere for SELECTs, and the table it
        ' returns is ignored.
        SQL.Q([Shared].BdItem.EFA, "insert into c_curso (Designacao,Niveis,Profissional,Opcoes,NomeDisciplinaExtra,CargaHorariaDisciplinaExtra) values ('A1+2 - PFOL','',0,0,'',0)", SQL.EmptyParam)
    End Sub
    Public Overrides Function Version() As String
        Return "2016.001"
    End Function
End Class
End Namespace

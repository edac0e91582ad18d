' Inserts two C_Modulo rows with Fk_Nivel 4 and Fk_Disciplina 11, using the codes CLC_LEI_Espanhol
' and CLC_LEC_Espanhol and a CargaHoraria of 50 each. The rest of the class only identifies update
' 2014.03.
Imports InovarMais.Core
Namespace LorroTix
Friend Class EFA_201403
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.EFA
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2014, 12, 1, 14, 50, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The two INSERTs are joined with a semicolon into one string, so a single SQL.X call
        ' sends them together as one batch.
        Dim c As String = "insert into C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) values (4, 11, 'CLC_LEI_Espanhol', 50,'LE Espanhol - Iniciação'); " &
                            "insert into C_Modulo (Fk_Nivel, Fk_Disciplina, CodigoDesignativo, CargaHoraria, Designacao) values (4, 11, 'CLC_LEC_Espanhol', 50,'LE Espanhol - Continuação');"

        SQL.X([Shared].BdItem.EFA, c, SQL.EmptyParam)
    End Sub
    Public Overrides Function Version() As String
        Return "2014.03"
    End Function
End Class
End Namespace

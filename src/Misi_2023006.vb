' Sets ten columns of two DisciplinasMISI rows to 'X' through one UPDATE run from ChildRun. The
' other members match the sibling steps.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Misi_2023006
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Escola
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.006"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 7, 20, 12, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Only rows whose CodDisc is 21246 or 21288 change, matched against numeric literals. The
        ' value written is fixed, so running the step again writes the same 'X' and leaves every
        ' other column and row as it was.
        SQL.X(BdItem.Escola, "UPDATE DisciplinasMISI SET BasReg1C = 'X', BasReg2C = 'X', BasReg3C = 'X', BasRec1C = 'X', BasRec2C = 'X', BasRec3C = 'X',  Sec_Regular_CursosGeral = 'X', Sec_Regular_CursosCH = 'X', Sec_Regular_CursosTecnologicos = 'X', Sec_Regular_Artistico = 'X' WHERE (CodDisc IN (21246, 21288))", SQL.EmptyParam)
    End Sub

End Class
End Namespace

' An Inovar update step whose ChildRun passes one statement to X that sets two columns on
' disciplinasmisi rows; Run hands pkEscola to the inherited MotherRun.
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL
Namespace LorroTix
Class Misi_2021006
    Inherits MisiHelper
    Implements IUpdateBD
    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Inovar
        End Get
    End Property
    Public Overrides Function Version() As String
        Return "2021.006"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2021, 7, 14, 15, 0, 0)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Both BasReg2C and BasRec3C become 'X' in one statement, and CodDisc is compared as a
        ' number, unlike the quoted codigoufcd keys in the sibling steps.
        X(BdItem.Inovar, "update disciplinasmisi set BasReg2C = 'X', BasRec3C = 'X' where CodDisc = 21914", EmptyParam)
    End Sub
End Class
End Namespace

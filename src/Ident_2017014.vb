' Schema step that adds six INT columns to I_IdentAluno through the inherited CriaCampo, passing
' Nothing as the fourth argument where CriaCampoSalasActivas passes 1.
Namespace LorroTix
Friend Class Ident_2017014
    Inherits IdentHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 11, 07, 13, 00, 00)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)


        ' There is one Pai and one Mae column for each of Provincia, Municipio and Comuna. Each
        ' call stands alone, so another column needs only another CriaCampo line.
        CriaCampo("FK_ProvinciaPai", "I_IdentAluno", Bds.DataType.INT, Nothing)
        CriaCampo("FK_ProvinciaMae", "I_IdentAluno", Bds.DataType.INT, Nothing)
        CriaCampo("FK_MunicipioPai", "I_IdentAluno", Bds.DataType.INT, Nothing)
        CriaCampo("FK_MunicipioMae", "I_IdentAluno", Bds.DataType.INT, Nothing)
        CriaCampo("FK_ComunaPai", "I_IdentAluno", Bds.DataType.INT, Nothing)
        CriaCampo("FK_ComunaMae", "I_IdentAluno", Bds.DataType.INT, Nothing)
    End Sub

    Public Overrides Function Version() As String
        Return "2017.014"
    End Function
End Class
End Namespace

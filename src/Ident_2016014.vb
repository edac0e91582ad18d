' Adds eight VARCHAR_8000 columns to I_IdentAluno, in Pai and Mae pairs for Morada, CP4, CP3 and
' CPLocalidade. Run passes pkEscola to the inherited MotherRun, and ChildRun makes the change
' while ignoring pkEscola. No data is written, so the new columns receive no values from this
' step.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports i9.Services
Imports ServiceStack.OrmLite

Namespace LorroTix
Partial Friend Class Ident_2016014

    Inherits LorroTix.IdentHelper
    Implements LorroTix.IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BD
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New DateTime(2016, 08, 11, 10, 49, 0)
        End Get
    End Property

    Sub Run(ByVal pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' The fourth argument is Nothing here, as in every CriaCampo call across these update
        ' classes.
        CriaCampo("MoradaPai", "I_IdentAluno", BDs.DataType.VARCHAR_8000, Nothing)
        CriaCampo("MoradaMae", "I_IdentAluno", BDs.DataType.VARCHAR_8000, Nothing)
        CriaCampo("CP4Pai", "I_IdentAluno", BDs.DataType.VARCHAR_8000, Nothing)
        CriaCampo("CP4Mae", "I_IdentAluno", BDs.DataType.VARCHAR_8000, Nothing)
        CriaCampo("CP3Pai", "I_IdentAluno", BDs.DataType.VARCHAR_8000, Nothing)
        CriaCampo("CP3Mae", "I_IdentAluno", BDs.DataType.VARCHAR_8000, Nothing)
        CriaCampo("CPLocalidadePai", "I_IdentAluno", BDs.DataType.VARCHAR_8000, Nothing)
        CriaCampo("CPLocalidadeMae", "I_IdentAluno", BDs.DataType.VARCHAR_8000, Nothing)
    End Sub

    Public Overrides Function Version() As String
        Return "2016.014"
    End Function
End Class
End Namespace

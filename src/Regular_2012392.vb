' Adds the index idx_A_FichaApoio_AnoLectivo on A_FichaApoio.AnoLectivo through the inherited
' CriaIndex. Run hands off to the inherited MotherRun, and ChildRun holds this update's only step.
Imports LorroTix.Utils
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Regular_2012392
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.392"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 3, 31, 18, 44, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaIndex("A_FichaApoio", "idx_A_FichaApoio_AnoLectivo", {"AnoLectivo"}, Nothing)
    End Sub
End Class
End Namespace

' An update step that trims absence hour strings and gives M_Matricula the created/modified audit
' columns.
Imports InovarMais

Namespace LorroTix
Friend Class EFA_201805
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 4, 18, 15, 35, 0)
        End Get
    End Property

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Keeps only the first five characters of longer values, so "01:30:00" becomes "01:30".
        Core.SQL.X(Core.Shared.BdItem.InovarMais, "update S_Ausencia set HorasAusencia = left(HorasAusencia, 5) from S_Ausencia where len(HorasAusencia) > 5")
        ' These are the same names and types as the first four audit columns CriaTabela adds to
        ' new tables; there are no Deleted columns here.
        CriaCampo("CreatedOn", "M_Matricula", "DATETIME NULL")
        CriaCampo("CreatedBy", "M_Matricula", "VARCHAR(250) NULL")
        CriaCampo("ModifiedOn", "M_Matricula", "DATETIME NULL")
        CriaCampo("ModifiedBy", "M_Matricula", "VARCHAR(250) NULL")
    End Sub

    Public Overrides Function Version() As String
        Return "2018.005"
    End Function

End Class
End Namespace

' Adds the 'LEIV' option group to GrupoOpcaoDisciplinar as a versioned IUpdateBD step. Run
' forwards pkEscola to the inherited MotherRun, and ChildRun passes a single guarded statement to
' X.
Imports InovarMais.Core.SQL

Namespace LorroTix

Friend Class Misi_2022001
    Inherits MisiHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.REPORTS
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2022.001"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2022, 2, 25, 15, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' IF NOT EXISTS keyed on Abreviatura makes reruns insert nothing once a 'LEIV' row exists.
        ' Minimo and Maximo are both set to 1.
        Dim Sql As String = "IF NOT EXISTS(SELECT * FROM GrupoOpcaoDisciplinar WHERE Abreviatura = 'LEIV') " &
        "INSERT INTO GrupoOpcaoDisciplinar (Designacao, Abreviatura, Minimo, Maximo) VALUES ('Língua Estrangeira IV', 'LEIV', 1, 1)"
        X(MISIBD, Sql, EmptyParam)
    End Sub

End Class
End Namespace

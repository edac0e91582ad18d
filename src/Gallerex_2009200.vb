' Negates the school, year and level keys of POPHC scale rows for school year 2022 onward on
' levels 1 to 4, as Gallerex update step 2009.200. Run forwards to the inherited MotherRun.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Gallerex_2009200
    Inherits GallerexHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualizacao 2009.200"


    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Gallerex

        End Get
    End Property

    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2022, 6, 8, 10, 20, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2009.200"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim Sql As String

        ' Negating the keys keeps the rows but stops them matching filters on their original
        ' positive values. For example, AnoLectivo 2023 becomes -2023, which fails the >= 2022
        ' test, so a second run leaves the row alone.
        Sql = "UPDATE S_Escaloes SET FK_Escola = -1 * FK_Escola, "
        Sql &= "AnoLectivo = -1 * AnoLectivo, "
        Sql &= "FK_NivelEnsino = -1 * FK_NivelEnsino, "
        Sql &= "ModifiedOn = GETDATE(), "
        ' ModifiedBy records the _LogVersao label, so the changed rows can be found afterwards.
        Sql &= "ModifiedBy = '" & _LogVersao & "' "
        Sql &= "WHERE (AnoLectivo >= 2022) AND (Abreviatura = 'POPHC') AND (FK_NivelEnsino IN (1, 2, 3, 4)) "

        Core.SQL.X([Shared].BdItem.Gallerex, Sql)

    End Sub

End Class
End Namespace

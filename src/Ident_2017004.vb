' Data step that sets NomeAbreviadoParaTurma on eight D_NomeAnoEscolar rows, each chosen by
' FK_NivelEnsino and OrdemNoNivel, in one batch against the school database.
Imports InovarMais.Core

Namespace LorroTix
Friend Class Ident_2017004
    Inherits IdentHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 08, 01, 17, 30, 00)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Level 1 rows get P3 to P6 and level 2 rows get '1º ano' to '4º ano', following
        ' OrdemNoNivel 1 to 4. For example, FK_NivelEnsino 1 with OrdemNoNivel 3 becomes 'P5'. The
        ' assignments are fixed, so a rerun leaves the same values, and a pair with no matching
        ' row updates nothing.
        Dim Comando As String = "UPDATE D_NomeAnoEscolar Set NomeAbreviadoParaTurma ='P3' Where FK_NivelEnsino= 1 AND OrdemNoNivel=1;" &
                            "UPDATE D_NomeAnoEscolar Set NomeAbreviadoParaTurma ='P4' Where FK_NivelEnsino= 1 AND OrdemNoNivel=2;" &
                            "UPDATE D_NomeAnoEscolar Set NomeAbreviadoParaTurma ='P5' Where FK_NivelEnsino= 1 AND OrdemNoNivel=3;" &
                            "UPDATE D_NomeAnoEscolar Set NomeAbreviadoParaTurma ='P6' Where FK_NivelEnsino= 1 AND OrdemNoNivel=4;" &
                            "UPDATE D_NomeAnoEscolar Set NomeAbreviadoParaTurma ='1º ano' Where FK_NivelEnsino= 2 AND OrdemNoNivel=1;" &
                            "UPDATE D_NomeAnoEscolar Set NomeAbreviadoParaTurma ='2º ano' Where FK_NivelEnsino= 2 AND OrdemNoNivel=2;" &
                            "UPDATE D_NomeAnoEscolar Set NomeAbreviadoParaTurma ='3º ano' Where FK_NivelEnsino= 2 AND OrdemNoNivel=3;" &
                            "UPDATE D_NomeAnoEscolar Set NomeAbreviadoParaTurma ='4º ano' Where FK_NivelEnsino= 2 AND OrdemNoNivel=4;"

        ' All eight UPDATEs go out in one SQL.X call with no parameters, separated by the
        ' semicolons in the string.
        SQL.X(InovarMais.Core.Shared.BdItem.Escola, Comando, SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2017.004"
    End Function
End Class
End Namespace

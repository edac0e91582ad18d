' Adds an INT OrdemParametro column to C_ParametroCurriculoDisciplina and seeds it with each row's
' primary key, so a row with PK_ParametroCurriculoDisciplina 5 starts with OrdemParametro 5.
Namespace LorroTix
Class Regular_2012143
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("OrdemParametro", "C_ParametroCurriculoDisciplina", BDs.DataType.INT, Nothing)
        ' Unlike the OrdemModulo step, this UPDATE runs whatever CriaCampo returns. The IS NULL
        ' filter keeps any order that is already set from being overwritten.
        InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.BD_Escola, "UPDATE C_ParametroCurriculoDisciplina SET OrdemParametro = PK_ParametroCurriculoDisciplina, ModifiedBy = '" & By().Replace("'", "''") & "', ModifiedOn = GETDATE() WHERE OrdemParametro IS NULL", InovarMais.Core.SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.143"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BD_Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 1, 28, 17, 46, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace

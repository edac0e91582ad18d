' Resizes three text columns through the base helper AlterarTamanhoCampoNaTabela: Nome in
' AtividadeExtraPercurso becomes VARCHAR(250), and HoraInicio and HoraFim in AtividadeExtraSumario
' become VARCHAR(10).
Namespace LorroTix
Friend Class Ident_2025030
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MSSQL
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2026, 2, 12, 16, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.030"
    End Function

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Each call gives the table, the column and the full SQL type as text. The three calls do
        ' not depend on each other, and pkEscola is not used.
        AlterarTamanhoCampoNaTabela("AtividadeExtraPercurso", "Nome", "VARCHAR(250)")
        AlterarTamanhoCampoNaTabela("AtividadeExtraSumario", "HoraInicio", "VARCHAR(10)")
        AlterarTamanhoCampoNaTabela("AtividadeExtraSumario", "HoraFim", "VARCHAR(10)")
    End Sub

End Class
End Namespace

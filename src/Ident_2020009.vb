' Adds five columns to the RenovacaoMatriculaVocPro table of the Ident database through the
' inherited CriaCampo helper. Each call passes the column name, the table, a BDs.DataType and
' Nothing as the last argument. Run forwards to MotherRun, and Version, Bd and CreatedOn describe
' the step.
Imports InovarMais.Core
Imports InovarMais.Core.Shared


Namespace LorroTix
Class Ident_2020009
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' IdTipoIdentificacao is the only INT among the five columns and DataNascimento the only
    ''' DATETIME; the other three are VARCHAR_255.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The table name comes from TORMERIO.Tables rather than a literal, so renaming it there
        ' moves all five fields.
        CriaCampo("Telemovel", LorroTix.TORMERIO.Tables.RenovacaoMatriculaVocPro, BDs.DataType.VARCHAR_255, Nothing)
        CriaCampo("IdTipoIdentificacao", LorroTix.TORMERIO.Tables.RenovacaoMatriculaVocPro, BDs.DataType.INT, Nothing)
        CriaCampo("NumIdentificacao", LorroTix.TORMERIO.Tables.RenovacaoMatriculaVocPro, BDs.DataType.VARCHAR_255, Nothing)
        CriaCampo("DataNascimento", LorroTix.TORMERIO.Tables.RenovacaoMatriculaVocPro, BDs.DataType.DATETIME, Nothing)
        CriaCampo("Sexo", LorroTix.TORMERIO.Tables.RenovacaoMatriculaVocPro, BDs.DataType.VARCHAR_255, Nothing)
    End Sub


    Public Overrides Function Version() As String
        Return "2020.009"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 05, 25, 12, 00, 00)
        End Get
    End Property


End Class
End Namespace

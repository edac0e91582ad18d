' Data step that, for rows of TORMERIO.Tables.ProfessorFaltum with one Aplicacao value, replaces a
' Fk_GrupoOpcaoDisciplinar of 0 with -9999 and stamps the audit columns.
Imports InovarMais.Core

Namespace LorroTix
Friend Class Ident_2017013
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 10, 26, 13, 00, 00)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Table and column names come from the TORMERIO constants rather than literals. ModifiedBy
        ' gets this step's label and ModifiedOn gets the server's GETDATE. Since only rows still
        ' at 0 match, a second run changes nothing.
        Dim Q As String = "UPDATE " & TORMERIO.Tables.ProfessorFaltum & " SET" & vbCrLf &
            TORMERIO.ProfessorFaltum.Columns.Fk_GrupoOpcaoDisciplinar & " = -9999, " & vbCrLf &
            TORMERIO.ProfessorFaltum.Columns.ModifiedBy & " = 'INOVAR IDENT_2017.013', " & vbCrLf &
            TORMERIO.ProfessorFaltum.Columns.ModifiedOn & " = GETDATE()" & vbCrLf &
            " WHERE " & TORMERIO.ProfessorFaltum.Columns.Aplicacao & " = 'InovarProfissional' AND " & TORMERIO.ProfessorFaltum.Columns.Fk_GrupoOpcaoDisciplinar & " = 0"

        SQL.X(InovarMais.Core.Shared.BdItem.Escola, Q, SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2017.013"
    End Function
End Class
End Namespace

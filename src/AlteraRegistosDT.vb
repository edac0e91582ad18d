' Applies a one-off schema and data change. It adds five INT columns to the RegistoDirectorTurma
' table, renames the 'Oficio' TipoRegisto to its accented spelling, and saves a new TipoRegisto.
' The caller supplies the version string, and Version returns it unchanged. ChildRun is empty, so
' all of the work happens in Run.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite
Namespace LorroTix
Class AlteraRegistosDT
    Inherits IdentHelper
    Private Property _Version As String

    Public Sub New(Version As String)
        _Version = Version
    End Sub

    Overrides Sub ChildRun(pkEscola As Integer)
    End Sub

    Public Overrides Function Version() As String
        Return _Version
    End Function

    ''' <summary>
    ''' Shadows hides the inherited Run, so this body runs only when it is called through a
    ''' reference typed as AlteraRegistosDT.
    ''' </summary>
    Public Shadows Sub Run()
        Me.CriaCampo("AppItem", TORMERIO.Tables.RegistoDirectorTurma, BDs.DataType.INT, 2)
        Me.CriaCampo("FK_EmailEnviado", TORMERIO.Tables.RegistoDirectorTurma, BDs.DataType.INT)
        Me.CriaCampo("FK_SMSEnviado", TORMERIO.Tables.RegistoDirectorTurma, BDs.DataType.INT)
        Me.CriaCampo("FK_RegistoComunicacao", TORMERIO.Tables.RegistoDirectorTurma, BDs.DataType.INT)
        Me.CriaCampo("FK_MensagemAluno", TORMERIO.Tables.RegistoDirectorTurma, BDs.DataType.INT)

        SQL.X(BdItem.Ident, "update " & TORMERIO.Tables.TipoRegisto & " set " & TORMERIO.TipoRegisto.Columns.Designacao & " = 'Ofício', " & TORMERIO.TipoRegisto.Columns.ModifiedBy & " = '" & Me.By.Replace("'", "''") & "', " & TORMERIO.TipoRegisto.Columns.ModifiedOn & " = GETDATE() where " & TORMERIO.TipoRegisto.Columns.Designacao & " = 'Oficio'")

        Dim tr1 As New TORMERIO.TipoRegisto
        tr1.Designacao = "Mensagem Consulta/App"
        tr1.Save(Me.By)
    End Sub
End Class
End Namespace

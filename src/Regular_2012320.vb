' Copies the BloqueiaNumTurma setting from D_Configuracao on R into a BloquearNumOrdemTurma column
' on every D_AnoLectivo row of E, first adding that column when the check against the Ident
' connection doesn't find it. VerificaExisteCampoTabelaIdent answers that check by confirming the
' table exists and then querying INFORMATION_SCHEMA.COLUMNS with bound parameters.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Class Regular_2012320
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.R
        End Get
    End Property

    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 7, 11, 17, 24, 0)
        End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' The column is added as a nullable BIT, so existing rows hold NULL until the UPDATE below
        ' sets them.
        If Not Me.VerificaExisteCampoTabelaIdent("D_AnoLectivo", "BloquearNumOrdemTurma") Then
            X(BdItem.E, "ALTER TABLE D_AnoLectivo ADD BloquearNumOrdemTurma BIT NULL")
        End If

        Dim tExisteCampoBloqueiaNumTurma As DataTable = Q(BdItem.R, "SELECT BloqueiaNumTurma FROM D_Configuracao")

        ' With no configuration row nothing is updated; with several, only the first row's value
        ' is used.
        If tExisteCampoBloqueiaNumTurma.Rows.Count > 0 Then

            ' Read with False as the fallback passed to Try, which then writes 0.
            Dim val As Boolean = tExisteCampoBloqueiaNumTurma.Rows(0).Try("BloqueiaNumTurma", False)

            ' No WHERE clause: every year row receives the same 1 or 0.
            X(BdItem.E, "UPDATE D_AnoLectivo SET BloquearNumOrdemTurma = " & If(val, 1, 0))

        End If

    End Sub

    Public Function VerificaExisteCampoTabelaIdent(ByVal nomeTabela As String, ByVal campo As String) As Boolean
        ' A missing table returns False at once, so the column query runs only against existing
        ' tables.
        If Me.VerificaExisteTabela(nomeTabela, SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident) = False Then
            Return False
        Else
            Dim strSQL As String
            strSQL = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE (TABLE_NAME = @nomeTabela) AND (COLUMN_NAME = @campo)"
            ' Table and column names are bound as parameters rather than concatenated, and the
            ' Using block disposes the DataTable once the count is read.
            Using dt As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident, strSQL, Parameter("nomeTabela", nomeTabela), Parameter("campo", campo))
                Return dt.Rows.Count > 0
            End Using
        End If
    End Function

    Public Overrides Function Version() As String
        Return "2012.320"
    End Function

End Class
End Namespace

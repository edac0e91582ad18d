' Creates the M_RegistoDeEnsinoDomestico table, adds a NivelPIEF column to M_Matricula and fills
' it for PIEF students, then resets ReduzTurma for some 2014 enrolments. ChildRun runs these steps
' in order against the Historico database. The last update relies on the ReduzTurma column added
' by Regular_2012194.
Imports InovarMais
Imports InovarMais.Core

Namespace LorroTix
''' <summary>
''' [M_RegistoDeEnsinoDomestico] Criação da tabela de registos de ensino domestico.
''' </summary>
Friend Class Regular_2012197
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Historico
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 12, 19, 16, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim campos As New Dictionary(Of String, BDs.DataType)
        campos("NumeroDeProcesso") = BDs.DataType.INT
        campos("FK_Nivel") = BDs.DataType.INT
        campos("DataInscricao") = BDs.DataType.DATETIME
        campos("CodigoEscola") = BDs.DataType.VARCHAR_50
        campos("ExportarParaMisi") = BDs.DataType.BIT
        campos("AnoLetivo") = BDs.DataType.INT
        campos("FK_EncarregadoDeEducacao") = BDs.DataType.INT
        CriaTabela("M_RegistoDeEnsinoDomestico", campos, "")
        ' The copy from FK_Nivel runs only when CriaCampo returns True, and only for rows where
        ' AlunoPIEF is nonzero.
        If CriaCampo("NivelPIEF", "M_Matricula", BDs.DataType.INT, Nothing) Then
            Core.SQL.X(Core.Shared.BdItem.Historico, "update M_Matricula set NivelPIEF = FK_Nivel, ModifiedBy = '" & By() & "', ModifiedOn = getdate() where AlunoPIEF <> 0", Core.SQL.EmptyParam)
        End If

        ' isnull(ReduzTurma, 2) = 2 matches both NULL and 2. A NEE student in a 2014 turma with
        ' NULL becomes 0, while a student already at 0 or 1 is left alone.
        Core.SQL.X(Core.Shared.BdItem.Historico, "update M_Matricula set ReduzTurma = 0, ModifiedBy = '" & By() & "', ModifiedOn = getdate() from M_Matricula join M_Turma on FK_Turma = PK_Turma where AnoLectivo = 2014 and isnull(AlunoComNEE, 0) <> 0 and isnull(ReduzTurma, 2) = 2 ", Core.SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.197"
    End Function

End Class
End Namespace

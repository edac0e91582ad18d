' Merges duplicate Cursos_UFCD rows in Planeamento. A group is rows whose code, area, reference
' and level are identical and that fall within the date filter. The list of groups is first logged
' to D_Log, if that table exists. Then, for each group, one row is kept. Foreign keys in tables of
' the Matriculas and Horarios databases are moved from the other rows to the kept one. Only after
' that are the other rows deleted. References are always repointed before the delete, so no
' dependent row is left pointing at a removed module.
Imports InovarMais
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Class Misi_2013005
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Planeamento
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 9, 24, 13, 30, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Each returned row is one duplicate key, not a module row; ApagaAlteraModulos fetches the
        ' actual rows for it.
        Dim dtRepetidos = ListarUFCDsComRegistosRepetidos()
        For Each dr As DataRow In dtRepetidos.Rows
            Call ApagaAlteraModulos(dr)
        Next

    End Sub

    Private Function ListarUFCDsComRegistosRepetidos() As DataTable

        ' The same column list is used both in the select and in the group by, and the selected
        ' values become the key that ApagaAlteraModulos filters on.
        Dim l As New List(Of String) From {"CodigoUFCD", "CodigoArea", "CodigoReferencia", "Nivel"}

        ' Only rows whose CreatedOn is on or after September 2013 are grouped.
        Using dt As DataTable = SQL.Q(Core.Shared.BdItem.Planeamento, "select {0} from Cursos_UFCD where (YEAR (CreatedOn) > 2013 or (YEAR (CreatedOn) = 2013 and MONTH(CreatedOn) > = 9)) group by {0} having count(*) > 1".FormatWith(String.Join(", ", l)), SQL.EmptyParam)
            ' The table is given a name before it is serialized into the log entry.
            dt.TableName = "ModulosRepetidos"
            ' The fixed identifier string is written to the Tipo column, so these entries can be
            ' told apart from others in D_Log.
            Call SetLog("DBDCD0F0-2EE9-4693-8A56-FB965B2AD8D8", dt.Serialize, "2013005")
            Return dt
        End Using

    End Function

    Public Sub ApagaAlteraModulos(dr As DataRow)

        ' Code, area and reference are compared as quoted text, while Nivel is compared unquoted
        ' as a number.
        Dim dtModulosTodos = SQL.Q(Core.Shared.BdItem.Planeamento, " select * from Cursos_UFCD where CodigoUFCD = '{0}' and  CodigoArea = '{1}' and CodigoReferencia = '{2}' and Nivel = {3} ".FormatWith(dr("CodigoUFCD"), dr("CodigoArea"), dr("CodigoReferencia"), dr("Nivel")), SQL.EmptyParam)
        ' The value in the first column of the first returned row becomes the row to keep; the
        ' query has no ORDER BY, so which row comes first is up to the database.
        Dim pkCorreto As Integer = dtModulosTodos.FirstCell(Of Integer)(0)

        ' 0 means no row or no usable value was found, so the group is left untouched rather than
        ' deleting rows without a target.
        If pkCorreto = 0 Then
            'Algo de errado se passou ...
            Exit Sub
        End If

        Dim lApagar As New List(Of Integer)

        For Each dr1 As DataRow In dtModulosTodos.Rows
            Dim pk = dr1.Try("PK_Curso_UFCD", 0)

            If pk = 0 Then
                Continue For
            End If

            ' The kept row is excluded so it is never repointed to itself or deleted.
            If pk = pkCorreto Then
                Continue For
            End If

            ' Guards against adding the same key twice, so each duplicate is processed once.
            If lApagar.Contains(pk) Then
                Continue For
            End If

            lApagar.Add(pk)
        Next

        For Each apagarID As Integer In lApagar

            ' Each statement runs only when its table has at least one row, and moves every
            ' reference from the duplicate id to the kept id.
            Call SQL.X(Core.Shared.BdItem.Matriculas, "if exists (select * from M_MatriculaComportamentoAlunoModulo) begin update M_MatriculaComportamentoAlunoModulo set FK_Modulo={0} where FK_Modulo={1} end ".FormatWith(pkCorreto, apagarID), SQL.EmptyParam)
            Call SQL.X(Core.Shared.BdItem.Matriculas, "if exists (select * from C_MatrizModular) begin update C_MatrizModular set FK_Modulo={0} where FK_Modulo={1} end ".FormatWith(pkCorreto, apagarID), SQL.EmptyParam)
            Call SQL.X(Core.Shared.BdItem.Matriculas, "if exists (select * from M_MatriculaRegistoAvaliacaoModulo) begin update M_MatriculaRegistoAvaliacaoModulo set FK_Modulo={0} where FK_Modulo={1} end ".FormatWith(pkCorreto, apagarID), SQL.EmptyParam)

            Call SQL.X(Core.Shared.BdItem.Matriculas, "if exists (select * from P_ProfessorAgendaModulo) begin update P_ProfessorAgendaModulo set FK_Modulo={0} where FK_Modulo={1} end ".FormatWith(pkCorreto, apagarID), SQL.EmptyParam)
            Call SQL.X(Core.Shared.BdItem.Matriculas, "if exists (select * from P_ProfessorSumarioModulo) begin update P_ProfessorSumarioModulo set FK_Modulo={0} where FK_Modulo={1} end ".FormatWith(pkCorreto, apagarID), SQL.EmptyParam)
            ' The same table is updated a second time for its other module reference column, which
            ' records the substituted module.
            Call SQL.X(Core.Shared.BdItem.Matriculas, "if exists (select * from P_ProfessorSumarioModulo) begin update P_ProfessorSumarioModulo set FK_ModuloQueFoiSubstituido={0} where FK_ModuloQueFoiSubstituido={1} end ".FormatWith(pkCorreto, apagarID), SQL.EmptyParam)
            Call SQL.X(Core.Shared.BdItem.Matriculas, "if exists (select * from M_MatriculaFaltaModulo) begin update M_MatriculaFaltaModulo set FK_Modulo={0} where FK_Modulo={1} end ".FormatWith(pkCorreto, apagarID), SQL.EmptyParam)

            Call SQL.X(Core.Shared.BdItem.Matriculas, "if exists (select * from P_SumarioApagadoModulos) begin update P_SumarioApagadoModulos set FK_Modulo={0} where FK_Modulo={1} end ".FormatWith(pkCorreto, apagarID), SQL.EmptyParam)
            Call SQL.X(Core.Shared.BdItem.Matriculas, "if exists (select * from P_SumarioApagadoModulos) begin update P_SumarioApagadoModulos set FK_ModuloQueFoiSubstituido={0} where FK_ModuloQueFoiSubstituido={1} end ".FormatWith(pkCorreto, apagarID), SQL.EmptyParam)

            Call SQL.X(Core.Shared.BdItem.Matriculas, "if exists (select * from P_ProfessorSintesesModulos) begin update P_ProfessorSintesesModulos set FK_Modulo={0} where FK_Modulo={1} end ".FormatWith(pkCorreto, apagarID), SQL.EmptyParam)

            Call SQL.X(Core.Shared.BdItem.Matriculas, "if exists (select * from A_LinhaHabilitacaoModulo) begin update A_LinhaHabilitacaoModulo set FK_Modulo={0} where FK_Modulo={1} end ".FormatWith(pkCorreto, apagarID), SQL.EmptyParam)

            ' This reference lives in the Horarios database, not in Matriculas.
            Call SQL.X(Core.Shared.BdItem.Horarios, "if exists (select * from H_HorarioModulos) begin update H_HorarioModulos set FK_Modulo={0} where FK_Modulo={1} end".FormatWith(pkCorreto, apagarID), SQL.EmptyParam)

            ' The delete comes last, after all references to apagarID have been moved.
            Call SQL.X(Core.Shared.BdItem.Planeamento, " delete from Cursos_UFCD where PK_Curso_UFCD = {0} ".FormatWith(apagarID), SQL.EmptyParam)
        Next

    End Sub

    Private Sub SetLog(tipo As String, descricao As String, versao As String)

        Dim existeTabela As Boolean = False

        Try
            ' The log table is looked up first so that the insert is attempted only where D_Log
            ' exists.
            Dim query As String = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME = 'D_Log')"
            ' An exception during the check is swallowed, and existeTabela stays False, so logging
            ' is simply skipped.
            existeTabela = SQL.Q(Core.Shared.BdItem.Matriculas, query, SQL.EmptyParam).Rows.Count > 0
        Catch ex As Exception

        End Try

        If (existeTabela) Then
            ' The IP is fixed to the loopback address, and only the description has its quotes
            ' doubled before being placed in the literal.
            SQL.X(Core.Shared.BdItem.Matriculas, "INSERT INTO D_Log (IP, Tipo, Descricao, CreatedOn, CreatedBy) VALUES ('127.0.0.1', '{0}', '{1}', GETDATE(), 'INOVAR+AZ {2}')".FormatWith(tipo, Replace(descricao, "'", "''"), versao), SQL.EmptyParam)
        End If
    End Sub

    Public Overrides Function Version() As String
        Return "2013.005"
    End Function

End Class
End Namespace

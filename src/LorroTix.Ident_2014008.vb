' Sets up textbook tables in CP and migrates textbook data into them from ASE and QXP. ChildRun
' creates ME_ManualEscolar, a catalogue looked up by FK_AnoEscolar and ISBN, and
' ME_ManualEscolarAnoLetivo, which links a textbook to a school year. If ASE holds
' ME_ManualEscolar, DoGallerexWork copies it and renames the source. If QXP is reachable,
' DoAlunosWork reads JSON textbook lists from M_Manual, resolves FK_Ano and the subject through
' the two ByDistribuicao lookups, deduplicates each book through InsertRow and adds one link per
' book and year.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports ServiceStack.Text
Imports ManuaisEscolares

Namespace LorroTix

Friend Class Ident_2014008
    Inherits IdentHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Written as CreatedBy and ModifiedBy on textbooks inserted from M_Manual.
    ''' </summary>
    Private Const AGENTALUNOS As String = "CopiaDadosBasico"

    Public Sub New()

    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim columns As New Dictionary(Of String, String)
        columns.Add("Titulo", "VARCHAR(250)")
        columns.Add("Editora", "VARCHAR(250)")
        columns.Add("ISBN", "VARCHAR(50)")
        columns.Add("Autores", "VARCHAR(1000)")

        columns.Add("Codigo", "VARCHAR(200)")
        columns.Add("PrecoReferencia", "FLOAT")
        columns.Add("Disciplina", "VARCHAR(250)")
        columns.Add("FK_AnoEscolar", " INT ")
        CriaTabela("ME_ManualEscolar", columns, "")

        Dim columns2 As New Dictionary(Of String, BDs.DataType)
        columns2("AnoLectivo") = BDs.DataType.INT
        columns2("FK_ManualEscolar") = BDs.DataType.INT
        columns2("FK_EscolaAgrupamento") = BDs.DataType.INT

        columns2("UnidadesIniciais") = BDs.DataType.INT
        columns2("Ativo") = BDs.DataType.BIT
        columns2("Profissional") = BDs.DataType.BIT
        columns2("Recorrente") = BDs.DataType.BIT
        CriaTabela("ME_ManualEscolarAnoLetivo", columns2, "")

        ' The ASE step runs first. Each branch has its own guard, so either source can be absent.
        If TemAse() Then
            DoGallerexWork()
        End If

        If SQL.CanConnectTo(BdItem.QXP) Then
            DoAlunosWork()
        End If

    End Sub

    ''' <summary>
    ''' Probes ASE with a query on ME_ManualEscolar. Any exception, whether from a missing table or
    ''' a failed connection, yields False.
    ''' </summary>
    Private Function TemAse() As Boolean
        Try
            Dim dtManuaisAse = SQL.Q(BdItem.ASE, " select * from ME_ManualEscolar ", SQL.EmptyParam)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the PK of the textbook with this FK_AnoEscolar and ISBN, inserting it first if none
    ''' exists. This way a book listed under several M_Manual rows is stored only once per
    ''' FK_AnoEscolar.
    ''' </summary>
    Private Function InsertRow(titulo As String, isbn As String, editora As String, autores As String, preco As Decimal,
                               anoEscolar As Integer, disciplina As String) As Integer
        Dim tabela As String = " ME_ManualEscolar "
        ' FirstCell falls back to 0 when no row matches, and the check below reads 0 as not found.
        Dim id = SQL.Q(BdItem.CP, " select PK_ManualEscolar from {0} where FK_AnoEscolar = {1} and ISBN = '{2}' ".FormatWith(tabela, anoEscolar, isbn.EscapeToSql()), SQL.EmptyParam).FirstCell(Of Integer)(0)

        If id <> 0 Then
            Return id
        End If

        Dim cols = {"Titulo", "Editora", "ISBN", "Autores", "PrecoReferencia", "Disciplina", "FK_AnoEscolar", "CreatedOn", "ModifiedOn", "CreatedBy", "ModifiedBy"}
        ' Decimal.ToString follows the current culture, so a price of 12.5 may render as 12,5.
        ' Replacing the comma gives the SQL literal 12.5.
        Dim vals As Object() = {"'" & titulo.EscapeToSql() & "'", "'" & editora.EscapeToSql() & "'", "'" & isbn.EscapeToSql() & "'", "'" & autores.EscapeToSql() & "'", preco.ToString().Replace(",", "."), "'" & disciplina.EscapeToSql() & "'", anoEscolar, "GETDATE()", "GETDATE()", "'" & AGENTALUNOS & "'", "'" & AGENTALUNOS & "'"}

        Dim q As String = " Insert into {0} ({1}) values ({2}) ".FormatWith(tabela, String.Join(",", cols), String.Join(",", vals))
        SQL.X(BdItem.CP, q, SQL.EmptyParam)

        ' The new row's PK is read back as the largest PK in the table.
        id = SQL.Q(BdItem.CP, " select max(PK_ManualEscolar) from  ME_ManualEscolar", SQL.EmptyParam).FirstCell(Of Integer)(0)
        Return id

    End Function

    Private Function IDAnoByDistribuicao(idDistribuicao As Integer) As Integer
        ' The three strings fill {0}, {1} and {2}, giving "select FK_Ano from
        ' C_DistribuicaoCurricular where PK_DistribuicaoCurricular = id" on QXP. A result of 0
        ' means no match.
        Dim parms = {"FK_Ano", "PK_DistribuicaoCurricular", idDistribuicao.ToString()}
        Dim query As String = " select {0} from C_DistribuicaoCurricular where {1} = {2} ".FormatWith(parms)
        Return SQL.Q(BdItem.QXP, query, SQL.EmptyParam).FirstCell(Of Integer)(0)
    End Function

    Private Function DisciplinaByDistribuicao(idDistribuicao As Integer) As String
        ' Joins distribution to curricular matrix to subject and returns nomeextenso. An empty
        ' string means no match, and DoAlunosWork treats that as a reason to skip the row.
        Dim query As String = " select nomeextenso   " _
            & "from c_distribuicaocurricular  " _
            & "join c_matrizcurricular on fk_matrizcurricular = pk_matrizcurricular  " _
            & "join c_disciplina on fk_disciplina = pk_disciplina  " _
            & "where pk_distribuicaocurricular = {0} "
        Return SQL.Q(BdItem.QXP, query.FormatWith(idDistribuicao), SQL.EmptyParam).FirstCell(Of String)("")
    End Function

    Private Sub DoGallerexWork()
        ' The rename only runs once the copy call has returned without throwing.
        CopiaRegistosManuaisDoAse("ME_ManualEscolar")
        SQL.X(BdItem.ASE, "EXEC sp_rename 'ME_ManualEscolar', 'ME_ManualEscolar_Unused'", SQL.EmptyParam)
    End Sub

    Private Sub DoAlunosWork()

        Dim tb = SQL.Q(BdItem.QXP, " select * from M_Manual ", SQL.EmptyParam)

        For Each row As DataRow In tb.Rows

            ' A row is skipped if anything it needs is missing: a zero distribution or year, empty
            ' JSON, JSON that deserialises to nothing, or no FK_Ano or subject for the
            ' distribution.
            Dim idDistribuicao As Integer = row.Try("FK_DistribuicaoCurricular", 0)
            If (idDistribuicao = 0) Then
                Continue For
            End If

            Dim anoletivo As Integer = row.Try("AnoLectivo", 0)
            If (anoletivo = 0) Then
                Continue For
            End If

            Dim strManuais As String = row.Try(Of String)("Manuais", "")
            If (strManuais = "") Then
                Continue For
            End If

            Dim manuais = strManuais.FromJson(Of List(Of ManuaisEscolares.Manual))()
            If manuais Is Nothing OrElse manuais.Count = 0 Then
                Continue For
            End If

            Dim anoEscolar As Integer = IDAnoByDistribuicao(idDistribuicao)
            If (anoEscolar = 0) Then
                Continue For
            End If

            Dim disciplina As String = DisciplinaByDistribuicao(idDistribuicao)
            If (disciplina = "") Then
                Continue For
            End If

            For Each manual As ManuaisEscolares.Manual In manuais
                ' TryGet turns missing JSON fields into empty strings before they are escaped and
                ' quoted.
                Dim idManual = InsertRow(TryGet(manual.Titulo), TryGet(manual.ISBN), TryGet(manual.Editora), TryGet(manual.Autores), manual.Preco, anoEscolar, disciplina)

                Dim existRelation_query = " select * from ME_ManualEscolarAnoLetivo where AnoLectivo = {0} and FK_ManualEscolar = {1} and FK_EscolaAgrupamento = {2} and Profissional = 0 and  Recorrente = 0 "
                ' The link check uses the fixed scope FK_EscolaAgrupamento 0, Profissional 0 and
                ' Recorrente 0. Continue For here skips only this textbook, not the whole M_Manual
                ' row.
                Dim existRelation As Boolean = SQL.Q(BdItem.CP, existRelation_query.FormatWith(anoletivo.ToString(), idManual.ToString(), 0), SQL.EmptyParam).Rows.Count <> 0
                If (existRelation) Then
                    Continue For
                End If
                ' New links are created in that same scope with UnidadesIniciais 0 and Ativo 1.
                Dim query As String = " insert into {0} ({1}) values ({2}) ".FormatWith(New Object() {"ME_ManualEscolarAnoLetivo", String.Join(",", {"AnoLectivo", "FK_ManualEscolar", "FK_EscolaAgrupamento", "UnidadesIniciais", "Ativo", "Profissional", "Recorrente"}), String.Join(",", New Object() {anoletivo.ToString(), idManual.ToString(), 0, 0, 1, 0, 0})})
                SQL.X(BdItem.CP, query, SQL.EmptyParam)
            Next

        Next

        ' The rename runs on QXP, and only after every row has been processed.
        SQL.X(BdItem.QXP, "EXEC sp_rename 'M_Manual', 'M_Manual_Unused'", SQL.EmptyParam)
    End Sub

    Private Function TryGet(value As String) As String
        If value Is Nothing Then Return ""
        Return value
    End Function

    Public Overrides Function Version() As String
        Return "2014.008"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.CP
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 7, 3, 11, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
End Class

End Namespace

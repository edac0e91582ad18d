' Update step that spreads textbook stock movements and textbook/school links across schools.
' ChildRun first reads the distinct manual/school pairs from ME_ManualEscolarAnoLetivo in
' Galmelio2000c. It then adds FK_Escola to ME_RegistoManualEntradaSaida and turns each movement
' row into SQL through GeraQueryPorEscola, all run as one batch. Next it finds the classes of
' enrolled candidates for a fixed school year and maps them to schools through M_Turma in the
' Escola database. Finally it calls CriaManual for each manual/class pair so each school using a
' manual gets a link row.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions

Namespace LorroTix
Friend Class Gallerex_2009141
    Inherits GallerexHelper
    Implements IUpdateBD

    Public Sub New()
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim strSql As String = "select FK_ManualEscolar,FK_EscolaAgrupamento from ME_ManualEscolarAnoLetivo"
        Dim LstListagemManual As New List(Of ManEscola)
        ' If reading the pairs throws, the step returns before adding the column or touching any
        ' data.
        Try
            Dim tb As DataTable = SQL.Q(BdItem.Galmelio2000c, strSql, SQL.EmptyParam)
            For Each dr As DataRow In tb.Rows
                Dim IdEscola As Integer = dr.Try("FK_EscolaAgrupamento", 0%)
                Dim IDManual As Integer = dr.Try("FK_ManualEscolar", 0%)
                ' Exists keeps duplicate manual/school pairs out of the list, so a manual linked
                ' twice to one school yields one entry.
                If Not LstListagemManual.Exists(Function(x) x.IDManual = IDManual AndAlso x.IDEscola = IdEscola) Then LstListagemManual.Add(New ManEscola(IDManual, IdEscola))
            Next
        Catch ex As Exception
            Exit Sub
        End Try

        ' Adiciona Campo Escola no registo de entrada e saida do manual (ME_RegistoManualEntradaSaida)
        CriaCampo("FK_Escola", "ME_RegistoManualEntradaSaida", "int", "0")

        strSql = "select PK_RegistoManualEntradaSaida,DataMovimento,FK_Manual,TipoMovimento,Quantidade from ME_RegistoManualEntradaSaida"
        Dim Tbdm As DataTable = SQL.Q(BdItem.Galmelio2000b, strSql, SQL.EmptyParam)
        Dim sqllistagem As New System.Text.StringBuilder
        For Each dr As DataRow In Tbdm.Rows
            Dim PkRegistoEntradaSaida As Integer = dr.Try("PK_RegistoManualEntradaSaida", 0%)
            ' A missing date falls back to a fixed date, and the value is kept as a zero-padded
            ' yyyymmdd string that is later quoted into the INSERT.
            Dim DataMov As String = dr.Try(Of DateTime)("DataMovimento", New DateTime(1900, 1, 1)).To_yyyymmdd_ZeroPadded
            Dim FkManual As Integer = dr.Try("FK_Manual", 0%)
            Dim Tipomovimento As String = dr.Try("TipoMovimento")
            Dim Quantidade As Integer = dr.Try("Quantidade", 0%)
            ' All schools linked to this manual. For example, pairs (5,2) and (5,7) give schools 2
            ' and 7 for manual 5, and an empty result leaves the row untouched.
            Dim FK_EscolaAux As List(Of ManEscola) = LstListagemManual.FindAll(Function(x) x.IDManual = FkManual)
            sqllistagem.Append(
                GeraQueryPorEscola(PkRegistoEntradaSaida, DataMov, FkManual, Tipomovimento, Quantidade, FK_EscolaAux))
        Next
        ' All generated statements run in one call, so ExisteRegistoManual, which ran while the
        ' batch was being built, saw only the table as it was before this batch.
        strSql = sqllistagem.ToString
        SQL.X(BdItem.Galmelio2000b, strSql, SQL.EmptyParam)

        ' criação manual escolar
        strSql = "SELECT c.FK_Turma as FK_Turma FROM S_Candidaturas c inner join ME_ManualEscolarAluno m on m.FK_Candidatura=c.PK_Candidatura  where" _
                 & "(C.anolectivo = 2013 And C.MatriculaGalmelioAlunos <> 0)  group by c.FK_Turma"
        Dim Tbturma As DataTable = SQL.Q(BdItem.Galmelio2000b, strSql, SQL.EmptyParam)
        Dim Lista_Turmas As New Dictionary(Of Integer, Integer)
        Dim ListaTurma As New List(Of Integer)
        ' The GROUP BY already yields each class once; only classes whose candidates have a
        ' textbook row, the fixed school year and a nonzero MatriculaGalmelioAlunos are included.
        If Tbturma.Rows.Count > 0 Then
            ListaTurma = Tbturma.Select() _
                .Distinct(Of Integer)("FK_Turma") _
                .ToList
        End If
        ' With no classes the IN list below would be empty, so the step stops here and creates no
        ' links.
        If ListaTurma.Count = 0 Then Exit Sub
        Dim Str = String.Join(",", ListaTurma)
        strSql = "SELECT PK_Turma,FK_Escola FROM M_Turma where PK_Turma in (" & Str & ")"

        Dim Tbturmasescolas As DataTable = SQL.Q(BdItem.Escola, strSql, SQL.EmptyParam)

        For Each dr As DataRow In Tbturmasescolas.Rows
            Dim Idturma As Integer = dr.Try("PK_Turma", 0%)
            Dim IdEscola As Integer = dr.Try("FK_Escola", 0%)
            If Not Lista_Turmas.ContainsKey(Idturma) Then Lista_Turmas.Add(Idturma, IdEscola)
        Next

        strSql = "SELECT m.FK_ManualEscolar as FK_ManualEscolar,c.FK_Turma as FK_Turma FROM S_Candidaturas c inner join ME_ManualEscolarAluno m on m.FK_Candidatura=c.PK_Candidatura  where" _
               & "(C.anolectivo = 2013 And C.MatriculaGalmelioAlunos <> 0)  group by m.FK_ManualEscolar,c.FK_Turma"
        Dim TBMANESCTURMAS As DataTable = SQL.Q(BdItem.Galmelio2000b, strSql, SQL.EmptyParam)

        For Each dr As DataRow In TBMANESCTURMAS.Rows
            Dim IdManual As Integer = dr.Try("FK_ManualEscolar", 0%)
            Dim IdTurma As Integer = dr.Try("FK_Turma", 0%)
            Dim Idescola As Integer = 0
            ' TryGetValue leaves Idescola at 0 for a class missing from M_Turma, and the check
            ' below then skips that pair.
            Lista_Turmas.TryGetValue(IdTurma, Idescola)
            If IdManual > 0 And Idescola > 0 Then
                CriaManual(IdManual, Idescola)
            End If
        Next
        ' ME_ManualEscolarAnoLetivo

    End Sub

    ''' <summary>
    ''' Inserts a link for the manual and school only when the manual exists in ME_ManualEscolar and
    ''' the pair is not yet in ME_ManualEscolarAnoLetivo, using the fixed school year and Ativo
    ''' 'true'. Repeated calls with the same pair insert once.
    ''' </summary>
    Public Sub CriaManual(ByVal IdManual As Integer, ByVal IdEscola As Integer)
        Dim strSql As String = "select PK_ManualEscolar from ME_ManualEscolar where PK_ManualEscolar=" & IdManual
        Dim tb As DataTable = SQL.Q(BdItem.Galmelio2000c, strSql, SQL.EmptyParam)
        If tb.Rows.Count > 0 Then
            strSql = "select FK_ManualEscolar,FK_EscolaAgrupamento from ME_ManualEscolarAnoLetivo where FK_ManualEscolar=" & IdManual & " and FK_EscolaAgrupamento=" & IdEscola
            Dim TB2 As DataTable = SQL.Q(BdItem.Galmelio2000c, strSql, SQL.EmptyParam)
            If TB2.Rows.Count = 0 Then
                strSql = "insert into ME_ManualEscolarAnoLetivo (AnoLectivo,FK_ManualEscolar,FK_EscolaAgrupamento,Ativo) values(2013,{0},{1},'true'); ".FormatWith(IdManual, IdEscola)
                SQL.X(BdItem.Galmelio2000c, strSql, SQL.EmptyParam)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the SQL for one movement row, taking the schools in Lista order. Index 0 re-points
    ''' the existing row with an UPDATE of FK_Escola, and each later school gets an INSERT that
    ''' copies date, manual, type and quantity with audit values. A school that already holds a
    ''' movement for the manual is skipped, and if that happens at index 0, no UPDATE is produced.
    ''' Example: row 40 of manual 5 with schools 2 and 7 gives an UPDATE setting FK_Escola=2 on row
    ''' 40 plus one INSERT for school 7.
    ''' </summary>
    Private Function GeraQueryPorEscola(ByVal Pk_Registo As Integer, DataMov As String, Fk_Manual As Integer, TipoMov As String, Qt As Integer, ByVal Lista As List(Of ManEscola)) As String
        Dim StrInputBD As String = "DataMovimento,FK_Manual,TipoMovimento,Quantidade,CreatedOn,CreatedBY,ModifiedOn,ModifiedBY,FK_Escola"
        Dim StrValues As String
        Dim Respo As New System.Text.StringBuilder
        For indice = 0 To Lista.Count - 1
            Dim IdEscola As Integer = Lista(indice).IDEscola
            ' Verifica se já existe algum registo entrada e saida para determinada escola
            Dim JaExiste As Boolean = ExisteRegistoManual(Fk_Manual, IdEscola)
            If JaExiste Then Continue For
            If indice = 0 Then
                ' Faz update
                Respo.Append("update ME_RegistoManualEntradaSaida set FK_Escola=" & IdEscola & " where PK_RegistoManualEntradaSaida=" & Pk_Registo & "; ")
            Else
                ' Single quotes in the movement type are doubled to keep the literal intact, and
                ' GETDATE() is passed as text so it lands unquoted and the database evaluates it.
                StrValues = "'{0}', {1}, '{2}', {3}, {4}, '{5}', {6}, '{7}', {8} ".FormatWith(DataMov, Fk_Manual, TipoMov.Replace("'", "''"), Qt, "GETDATE()", "Atualização Gallerex 2009.141", "GETDATE()", "Atualização Gallerex 2009.141", IdEscola)
                Respo.Append("insert into ME_RegistoManualEntradaSaida (" & StrInputBD & ") values(" & StrValues & "); ")
            End If
        Next
        Return Respo.ToString
    End Function

    ''' <summary>
    ''' Returns True when ME_RegistoManualEntradaSaida already has any row for this manual and
    ''' school, and False when the query returns none.
    ''' </summary>
    Private Function ExisteRegistoManual(ByVal IdManual As Integer, ByVal IdEscola As Integer) As Boolean
        Dim Result As Boolean = True
        Dim strSql As String = "select FK_Manual from ME_RegistoManualEntradaSaida where FK_Escola=" & IdEscola & " and FK_Manual=" & IdManual

        Dim TB As DataTable = SQL.Q(BdItem.Galmelio2000b, strSql, SQL.EmptyParam)
        If TB.Rows.Count = 0 Then Result = False

        Return Result

    End Function

    Public Overrides Function Version() As String
        Return "2009.141"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Galmelio2000b
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 7, 10, 15, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Plain pair of a manual id and a school id, holding the links read at the start of ChildRun.
    ''' </summary>
    Public Class ManEscola

        Public Property IDManual As Integer

        Public Property IDEscola As Integer

        Public Sub New()

        End Sub

        Public Sub New(ByVal IDManual As Integer, ByVal IDEscola As Integer)
            Me.IDManual = IDManual
            Me.IDEscola = IDEscola
        End Sub
    End Class


End Class
End Namespace

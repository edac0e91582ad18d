' Each class is one numbered database update. Bd names the target database, Version returns the
' update's number, CreatedOn returns a fixed timestamp, and Run hands the school key to the
' inherited MotherRun. The ChildRun override holds the update's own steps. Those steps go through
' inherited helpers: Q reads a DataTable, X executes SQL text on a chosen connection, and the
' Cria... and Alterar... helpers receive table, column, type and value arguments. Most work
' targets BdItem.NAV. Regular_2012461 also writes to BdItem.KPI when it can connect.
' Regular_2012477 runs its deletes through the SubsonicProviderHelpers.Basico connection.
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.[Shared]

Namespace LorroTix
#Region "Regular"

''' <summary>
''' Classe que implementa a estrutura de cada update à BD
''' </summary>
''' <remarks></remarks>
Class Regular_2012461
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Bd names the database this update belongs to; every class in this region returns BdItem.NAV
    ''' here, even when ChildRun also writes elsewhere.
    ''' </summary>
    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.NAV
        End Get
    End Property

    ''' <summary>
    ''' The returned string always matches the numeric suffix of the class name, e.g. "2012.461" for
    ''' Regular_2012461; classes are not declared in version order.
    ''' </summary>
    Overrides Function Version() As String
        Return "2012.461"
    End Function

    ''' <summary>
    ''' A constant value built on each call, so repeated reads always give the same timestamp.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2024, 12, 17, 12, 0, 0)
        End Get
    End Property

    ''' <summary>
    ''' Run does nothing beyond passing pkEscola to the inherited MotherRun; the steps specific to
    ''' this update live in the ChildRun override below.
    ''' </summary>
    Public Sub Run(pkEscola As Int32) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The whole update applies only where IsMacau reads a true setting from the application
        ' configuration; anywhere else ChildRun returns at once and changes nothing.
        If Not IsMacau() Then
            Return
        End If

        ' Fixed key for the new discipline; its presence also serves as the sign that this update
        ' has already been applied.
        Dim pkDisciplinaInglesMacau As Integer = 1357

        ' Makes the method rerunnable: once a C_Disciplina row with key 1357 exists, none of the
        ' updates, deletes or inserts below are repeated.
        Dim disciplinaJaExiste = Q(BdItem.NAV, $"SELECT PK_Disciplina FROM C_Disciplina WHERE PK_Disciplina = {pkDisciplinaInglesMacau}", EmptyParam).Rows.Count > 0
        If disciplinaJaExiste Then
            Return
        End If

        ' Sets FK_TipoAvaliacao to 5 on distributions whose matrix belongs to a course with
        ' Codigo_Interno 704, 705 or 706 and to discipline 1349 or 1338; the outer IN over the
        ' same table only narrows to those keys. It runs before the new discipline exists, so the
        ' new distributions are not affected.
        X(BdItem.NAV, "UPDATE C_DistribuicaoCurricular SET FK_TipoAvaliacao = 5 WHERE PK_DistribuicaoCurricular IN ( SELECT PK_DistribuicaoCurricular FROM [dbo].[C_DistribuicaoCurricular] WHERE FK_MatrizCurricular IN ( SELECT Pk_MatrizCurricular FROM C_MatrizCurricular INNER JOIN C_Curso ON FK_Curso = PK_Curso WHERE Codigo_Interno IN (704, 705, 706) AND FK_Disciplina IN (1349, 1338) ) )", EmptyParam)

        ' Creates the discipline with key 1357 and the given names before any matrix references
        ' it; the last two arguments are passed as they stand.
        CriaDisciplina(pkDisciplinaInglesMacau, "Inglês 12.º", "ING.12", "ING12", 1, False)
        ' Passed to CriaDistribuicaoSec for every new matrix, so all of them get the same ano
        ' letivo 1 distribution.
        Dim anoLetivo As Integer = 1

        ' Same three course codes as the FK_TipoAvaliacao update above.
        Dim cursosCodigoInterno = {704, 705, 706}

        ' Maps each course's existing matrix for discipline 13 (key) to the secondary matrix
        ' created for the new discipline (value); the later UPDATEs move data from key to value.
        ' The indexer assignment overwrites instead of throwing, so a repeated key keeps only the
        ' last course's matrix.
        Dim matrizesDeSecundarioPorMatrizDePrimario As New Dictionary(Of Integer, Integer)

        For Each codigoInterno In cursosCodigoInterno
            ' One internal code can resolve to several course keys; a key of 0 is skipped so no
            ' matrix is created for it.
            For Each pkCurso In GetIdsCursoPeloCodigoInterno(codigoInterno)
                If pkCurso = 0 Then
                    Continue For
                End If

                ' Read before the delete below so the old matrix key is known; FirstCell gets 0 as
                ' its argument.
                Dim pkMatrizCurricularPrimario As Int32 = Q(BdItem.NAV, "SELECT pk_matrizcurricular FROM c_matrizcurricular WHERE fk_disciplina = 13 AND fk_curso = " & pkCurso, EmptyParam).FirstCell(Of Integer)(0)
                ' Removes only the year 16 distributions of the discipline 13 matrix; the matrix
                ' row itself stays, so offers still pointing at its key can be moved below.
                X(BdItem.NAV, $"DELETE C_DistribuicaoCurricular WHERE FK_Ano = 16 AND FK_MatrizCurricular IN (SELECT PK_MatrizCurricular FROM C_MatrizCurricular WHERE FK_Disciplina = 13 AND FK_Curso = {pkCurso})", EmptyParam)
                ' Returns the key of the new matrix for discipline 1357 in this course; 3,
                ' "Geral", 0 and 0 are passed as they stand.
                Dim matrizSecundario As Integer = CriaMatrizSecundario(pkCurso, pkDisciplinaInglesMacau, 3, "Geral", 0, 0)
                ' Gives the new matrix one distribution for anoLetivo 1 with the remaining
                ' arguments as shown.
                CriaDistribuicaoSec(matrizSecundario, True, anoLetivo, 0, 0, 4)

                ' E.g. course matrix 210 and new matrix 980 store the pair 210 -> 980.
                matrizesDeSecundarioPorMatrizDePrimario(pkMatrizCurricularPrimario) = matrizSecundario

            Next
        Next

        ' Transferir ofertas
        '--------------------------
        If (matrizesDeSecundarioPorMatrizDePrimario Is Nothing OrElse Not matrizesDeSecundarioPorMatrizDePrimario.Any()) Then
            ' When no course produced a matrix, there is nothing to move and the update ends after
            ' creating the discipline.
            Return
        End If

        ' Moves offers of year 16 classes from the old matrix to the new one; with the pair 210 ->
        ' 980, every such offer with FK_MatrizCurricular 210 becomes 980. This must run before the
        ' class lookup below, which finds classes through the new matrix keys.
        For Each kvp In matrizesDeSecundarioPorMatrizDePrimario
            X(BdItem.NAV, "UPDATE M_OfertaCurricular SET FK_MatrizCurricular = " & kvp.Value & " FROM M_OfertaCurricular JOIN M_Turma ON FK_Turma = PK_Turma WHERE FK_Ano = 16 AND FK_MatrizCurricular = " & kvp.Key, EmptyParam)
        Next

        ' Transferir turmas
        '--------------------------
        Dim pksMatrizesSecundaria As List(Of Integer) = matrizesDeSecundarioPorMatrizDePrimario.Values.ToList()
        ' Values of the map, i.e. the keys of every secondary matrix created above.
        If (pksMatrizesSecundaria Is Nothing OrElse Not pksMatrizesSecundaria.Any()) Then
            Return
        End If

        ' Classes of year 16 that now hold an offer on any new matrix; with matrices 980 and 981
        ' the filter reads IN (980, 981). Distinct turns the result into a list of unique class
        ' keys.
        Dim pksTurmaAserAtualizada As List(Of Int32) = Q(BdItem.NAV, "SELECT PK_Turma FROM M_Turma INNER JOIN M_OfertaCurricular ON FK_Turma = PK_Turma WHERE FK_Ano = 16 AND FK_MatrizCurricular IN (" & String.Join(", ", pksMatrizesSecundaria) & ")", EmptyParam).Distinct()
        If pksTurmaAserAtualizada Is Nothing OrElse Not pksTurmaAserAtualizada.Any() Then
            Return
        End If

        ' NAV tables whose rows for those classes still carry discipline 13; each one is
        ' re-pointed to the new discipline key.
        Dim tabelasParaAtualizar As String() = {"P_ProfessorAgenda", "P_ProfessorCargaHoraria", "P_ProfessorSumario", "P_SumarioApagado"}
        For Each tabela In tabelasParaAtualizar
            ' Only rows with FK_Disciplina = 13 change; other disciplines taught in the same
            ' classes are left as they are.
            X(BdItem.NAV, "UPDATE " & tabela & " SET FK_Disciplina = " & pkDisciplinaInglesMacau & " WHERE FK_Turma IN (" & String.Join(", ", pksTurmaAserAtualizada) & ") AND FK_Disciplina = 13", EmptyParam)
        Next

        ' KPI rows are updated only when CanConnectTo succeeds; otherwise they are skipped while
        ' the NAV changes above remain in place.
        If CanConnectTo(BdItem.KPI) Then
            Dim tabelasParaAtualizar_KPI As String() = {"H_Horario", "P_ProfessorFalta"}
            For Each tabela In tabelasParaAtualizar_KPI
                X(BdItem.KPI, "UPDATE " & tabela & " SET FK_Disciplina = " & pkDisciplinaInglesMacau & " WHERE FK_Turma IN (" & String.Join(", ", pksTurmaAserAtualizada) & ") AND FK_Disciplina = 13", EmptyParam)
            Next
        End If
    End Sub

    ''' <summary>
    ''' The value is lowered but not trimmed, so "TRUE" and "1" count as true while " true" or "yes"
    ''' give False.
    ''' </summary>
    Private Function IsMacau() As Boolean
        Try
            ' Tenta obter o valor do app.config
            Dim isMacauStr As String = System.Configuration.ConfigurationManager.AppSettings("IsMacau")
            ' Se o valor existir e for "true", retorna True, caso contrário, False
            Return Not String.IsNullOrWhiteSpace(isMacauStr) AndAlso New String() {"true", "1"}.Contains(isMacauStr.ToLower())
        Catch ex As Exception
            ' Se ocorrer um erro (por exemplo, a chave não existe ou a consulta falha), retorna False
            Return False
        End Try
    End Function

End Class

''' <summary>
''' Classe que implementa a estrutura de cada update à BD
''' </summary>
''' <remarks></remarks>
Class Regular_2012462
    Inherits RegularHelper
    Implements IUpdateBD

    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.NAV
        End Get
    End Property

    Overrides Function Version() As String
        Return "2012.462"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2024, 12, 30, 10, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Int32) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The column type is raw SQL text rather than a BDs.DataType value, and the default lives
        ' inside that text, so the last argument is Nothing; SQL Server fills existing rows with 1
        ' when a NOT NULL column with a default is added.
        CriaCampo("MostraEmRegistosAvaliacao", "C_MatrizCurricular", "BIT NOT NULL DEFAULT 1", Nothing)
    End Sub

End Class

''' <summary>
''' Classe que implementa a estrutura de cada update à BD
''' </summary>
''' <remarks></remarks>
Class Regular_2012464
    Inherits RegularHelper
    Implements IUpdateBD

    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.NAV
        End Get
    End Property

    Overrides Function Version() As String
        Return "2012.464"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 1, 31, 10, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Int32) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Everything below runs only when CriaCampo returns True for AplicacaoOrigem, which is
        ' added as INT with 2 as its last argument.
        Dim sucesso As Boolean = CriaCampo("AplicacaoOrigem", "C_ConfiguracaoGraficosSecundario", BDs.DataType.INT, 2)
        If Not sucesso Then
            Return
        End If

        ' TipoSucesso is added with 0 as its last argument before the rows are renumbered.
        CriaCampo("TipoSucesso", "C_ConfiguracaoGraficosSecundario", BDs.DataType.INT, 0)
        ' Sorting by Inicio matters because each row's position in this order decides its
        ' TipoSucesso.
        Dim dt As DataTable = Q(BdItem.NAV, "Select * from C_ConfiguracaoGraficosSecundario order by Inicio")
        If dt.Rows.Count = 0 Then
            Return
        End If


        Dim commands As List(Of String) = New List(Of String)()
        Dim format As String = "Update C_ConfiguracaoGraficosSecundario set " & "TipoSucesso={0} " & "Where PK_ConfiguracaoGraficosSecundario = {1}"
        ' Position counts from 1: rows 1 and 2 get 0, row 3 gets 1, and row 4 onwards gets 2. Five
        ' rows ordered by Inicio get 0, 0, 1, 2, 2.
        Dim indexLinha As Integer = 1
        For Each row As DataRow In dt.Rows
            Dim tipoSucesso As Integer = 0
            If indexLinha = 3 Then
                tipoSucesso = 1
            ElseIf indexLinha > 3 Then
                tipoSucesso = 2
            End If

            Dim pkConfiguracao As Integer = row.Try("PK_ConfiguracaoGraficosSecundario", 0)
            ' {0} takes the computed TipoSucesso and {1} takes the row key, giving one UPDATE per
            ' row.
            commands.Add(String.Format(format, tipoSucesso, pkConfiguracao))
            indexLinha += 1
        Next

        ' All UPDATEs are joined with ";" and sent as one batch in a single call; the row-count
        ' check above guarantees the batch is not empty.
        X(BdItem.NAV, String.Join(";", commands), EmptyParam)


        ' Five rows with AplicacaoOrigem 1 covering Inicio..Fim 1-7, 8-9, 10-13, 14-17 and 18-20,
        ' with TipoSucesso 0, 0, 1, 2, 2. They are inserted after the renumbering, so the loop
        ' above never sees them.
        Dim insertCommandText As String = "INSERT INTO C_ConfiguracaoGraficosSecundario (Inicio, Fim,AplicacaoOrigem, TipoSucesso) " & " VALUES (1, 7, 1, 0);" & "INSERT INTO C_ConfiguracaoGraficosSecundario (Inicio, Fim,AplicacaoOrigem, TipoSucesso) " & " VALUES (8, 9, 1, 0);" & "INSERT INTO C_ConfiguracaoGraficosSecundario (Inicio, Fim,AplicacaoOrigem, TipoSucesso) " & " VALUES (10, 13, 1, 1);" & "INSERT INTO C_ConfiguracaoGraficosSecundario (Inicio, Fim,AplicacaoOrigem, TipoSucesso) " & " VALUES (14, 17, 1, 2);" & "INSERT INTO C_ConfiguracaoGraficosSecundario (Inicio, Fim,AplicacaoOrigem, TipoSucesso) " & " VALUES (18, 20, 1, 2);"

        X(BdItem.NAV, insertCommandText, EmptyParam)

    End Sub
End Class

''' <summary>
''' Classe que implementa a estrutura de cada update à BD
''' </summary>
''' <remarks></remarks>
Class Regular_2012463
    Inherits RegularHelper
    Implements IUpdateBD

    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.NAV
        End Get
    End Property

    Overrides Function Version() As String
        Return "2012.463"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 1, 10, 10, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Int32) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Try

            ' Any exception is swallowed, so when the index cannot be created, for example because
            ' an index with that name already exists, the update still completes without error.
            X(BdItem.NAV, "CREATE NONCLUSTERED INDEX [FaltasPorPeriodo_Dashboard] ON [dbo].[M_OfertaProfessor] ([FK_Professor])", EmptyParam)

        Catch ex As Exception

        End Try
    End Sub

End Class

''' <summary>
''' Classe que implementa a estrutura de cada update à BD
''' </summary>
''' <remarks></remarks>
Class Regular_2012465
    Inherits RegularHelper
    Implements IUpdateBD

    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.NAV
        End Get
    End Property

    Overrides Function Version() As String
        Return "2012.465"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 2, 3, 10, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Int32) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Both columns are passed Nothing as their last argument, so no value is given for
        ' existing rows at this point.
        CriaCampo("Igefe", "D_DisciplinaTurmaMISI", BDs.DataType.VARCHAR_4000, Nothing)
        CriaCampo("AppItem", "D_DisciplinaTurmaMISI", BDs.DataType.INT, Nothing)

        ' Only rows whose appItem is still null become 2; rows inserted later without a value stay
        ' null.
        X(BdItem.NAV, "update D_DisciplinaTurmaMISI set appItem = 2 where appitem is null", EmptyParam)

    End Sub
End Class

''' <summary>
''' Classe que implementa a estrutura de cada update à BD
''' </summary>
''' <remarks></remarks>
Class Regular_2012466
    Inherits RegularHelper
    Implements IUpdateBD

    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.NAV
        End Get
    End Property

    Overrides Function Version() As String
        Return "2012.466"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 2, 27, 10, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Int32) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Same column name and type as the Igefe column added to D_DisciplinaTurmaMISI.
        CriaCampo("Igefe", "D_DisciplinaTurmaMISIAlunos", BDs.DataType.VARCHAR_4000, Nothing)

    End Sub
End Class

''' <summary>
''' Classe que implementa a estrutura de cada update à BD
''' </summary>
''' <remarks></remarks>
Class Regular_2012467
    Inherits RegularHelper
    Implements IUpdateBD

    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.NAV
        End Get
    End Property

    Overrides Function Version() As String
        Return "2012.467"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 3, 5, 10, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Int32) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' INT column passed Nothing as its last argument, so existing rows get no value from this
        ' call.
        CriaCampo("FK_Nivel", "D_DisciplinaTurmaMISI", BDs.DataType.INT, Nothing)

    End Sub
End Class

''' <summary>
''' Classe que implementa a estrutura de cada update à BD
''' </summary>
''' <remarks></remarks>
Class Regular_2012468
    Inherits RegularHelper
    Implements IUpdateBD

    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.NAV
        End Get
    End Property

    Overrides Function Version() As String
        Return "2012.468"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 3, 5, 10, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Int32) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The table name comes from the DALENSINOBASICO.Tables.Configuracao constant rather than a
        ' literal, and the last argument carries a URL value for the column.
        CriaCampo("UrlManuais", DALENSINOBASICO.Tables.Configuracao, BDs.DataType.VARCHAR_255, "https://mui_manuais.example/")
    End Sub
End Class

''' <summary>
''' Classe que implementa a estrutura de cada update à BD
''' </summary>
''' <remarks></remarks>
Class Regular_2012477
    Inherits RegularHelper
    Implements IUpdateBD

    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.NAV
        End Get
    End Property

    Overrides Function Version() As String
        Return "2012.477"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 6, 23, 11, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Int32) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Template for String.Format: {0} is NomeExtenso inside quotes and {1} is PK_Disciplina.
        ' Exam links are deleted first, then the ENES rows they hang from, then the discipline, so
        ' child rows go before the rows they reference. Both the name and the key must match, so a
        ' discipline with that key but another name is left untouched.
        Dim deleteSqlCommandText = "
            delete M_LigacaoExameDisciplinaENES
            from M_LigacaoExameDisciplinaENES
            inner join C_DisciplinaENES on M_LigacaoExameDisciplinaENES.FK_DisciplinaENES = C_DisciplinaENES.Pk_DisciplinaENES
            inner join C_Disciplina on C_DisciplinaENES.Fk_Disciplina = C_Disciplina.PK_Disciplina
            where C_Disciplina.NomeExtenso = '{0}' and C_Disciplina.PK_Disciplina = {1}

            delete C_DisciplinaENES
            from C_DisciplinaENES
            inner join C_Disciplina on C_DisciplinaENES.Fk_Disciplina = C_Disciplina.PK_Disciplina
            where C_Disciplina.NomeExtenso = '{0}' and C_Disciplina.PK_Disciplina = {1}

            delete C_Disciplina
            where C_Disciplina.NomeExtenso = '{0}' and C_Disciplina.PK_Disciplina = {1}
        "

        ' Insert: Química A => Física e Química
        '--------------------------------------
        Dim pkQuimica As Integer = CriaLigacaoDisciplinaEnesAndGetId("N186", 168, 0, 21)
        ' CriaLigacaoDisciplinaEnesAndGetId returns the key of the ENES row for code N186 and
        ' discipline 168; each following call links that key to one exam code passed as a string.
        CriaLigacaoExameDisciplinaENES(pkQuimica, "139")
        CriaLigacaoExameDisciplinaENES(pkQuimica, "527")
        CriaLigacaoExameDisciplinaENES(pkQuimica, "639")

        ' Insert: Física => Física e Química
        '--------------------------------------
        Dim pkFisica As Integer = CriaLigacaoDisciplinaEnesAndGetId("N186", 379, 0, 21)
        ' Same ENES code N186, now with discipline 379 and its own three exam codes.
        CriaLigacaoExameDisciplinaENES(pkFisica, "529")
        CriaLigacaoExameDisciplinaENES(pkFisica, "838")
        CriaLigacaoExameDisciplinaENES(pkFisica, "839")

        'Remove: Física
        '--------------------------------------
        Dim pkFisicaEF As Integer = CriaLigacaoDisciplinaEnesAndGetId("N186", 379, 0, 21)
        ' Deletes go through the SubsonicProviderHelpers.Basico connection instead of BdItem.NAV;
        ' here {0} becomes "Língua Estrangeira I, II ou III" and {1} becomes 20110.
        X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, String.Format(deleteSqlCommandText, "Língua Estrangeira I, II ou III", 20110), EmptyParam)
        X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, String.Format(deleteSqlCommandText, "Língua Estrangeira I/II/III (Alemão)", 20111), EmptyParam)


        ' Insert: Espanhol => Classificação e Exames
        '--------------------------------------
        Dim pkEspanhol As Integer = CriaLigacaoDisciplinaEnesAndGetId("N301", 15, 0, 22)
        ' Code N301 with discipline 15 is linked to a single exam, 363, before the matching
        ' discipline 20112 is removed.
        CriaLigacaoExameDisciplinaENES(pkEspanhol, "363")

        'Remove: Espanhol
        '--------------------------------------
        X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, String.Format(deleteSqlCommandText, "Língua Estrangeira I/II/III (Espanhol)", 20112), EmptyParam)

        ' Insert: Francês => Classificação e Exames
        '--------------------------------------
        Dim pkFrances As Integer = CriaLigacaoDisciplinaEnesAndGetId("N302", 16, 0, 22)
        CriaLigacaoExameDisciplinaENES(pkFrances, "368")

        'Remove: Francês
        '--------------------------------------
        X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, String.Format(deleteSqlCommandText, "Língua Estrangeira I/II/III (Francês)", 20113), EmptyParam)

        ' Insert: Inglês => Classificação e Exames
        '--------------------------------------
        Dim pkIngles As Integer = CriaLigacaoDisciplinaEnesAndGetId("N303", 14, 0, 22)
        CriaLigacaoExameDisciplinaENES(pkIngles, "365")

        'Remove: Inglês
        '--------------------------------------
        X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, String.Format(deleteSqlCommandText, "Língua Estrangeira I/II/III (Inglês)", 20114), EmptyParam)

        ' Insert: Alemão => Classificação e Exames
        '--------------------------------------
        Dim pkAlemao As Integer = CriaLigacaoDisciplinaEnesAndGetId("N304", 13, 0, 22)
        ' Code N304 is linked to two exams, 550 and 367.
        CriaLigacaoExameDisciplinaENES(pkAlemao, "550")
        CriaLigacaoExameDisciplinaENES(pkAlemao, "367")

        'Remove: Alemão
        '--------------------------------------
        X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, String.Format(deleteSqlCommandText, "Língua Estrangeira Iniciação", 20115), EmptyParam)

        'Remove: Alemão sem data
        '--------------------------------------
        X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, String.Format(deleteSqlCommandText, "Língua Estrangeira Iniciação (Alemão)", 20116), EmptyParam)

        ' Insert: Espanhol => Espanhol sem Conhecimentos Iniciais
        '--------------------------------------
        Dim pkEspanholIniciados As Integer = CriaLigacaoDisciplinaEnesAndGetId("N306", 15, 0, 22)
        CriaLigacaoExameDisciplinaENES(pkEspanholIniciados, "374")

        'Remove: Espanhol sem Conhecimentos Iniciais
        '--------------------------------------
        X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, String.Format(deleteSqlCommandText, "Língua Estrangeira Iniciação (Espanhol)", 20117), EmptyParam)

        ' Insert: Francês => Francês sem Conhecimentos Iniciais
        '--------------------------------------
        Dim pkFrancesIniciados As Integer = CriaLigacaoDisciplinaEnesAndGetId("N307", 16, 0, 22)
        CriaLigacaoExameDisciplinaENES(pkFrancesIniciados, "375")

        'Remove: Francês sem Conhecimentos Iniciais
        '--------------------------------------
        X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, String.Format(deleteSqlCommandText, "Língua Estrangeira Iniciação (Francês)", 20118), EmptyParam)

        ' Insert: Inglês => Inglês sem Conhecimentos Iniciais
        '--------------------------------------
        Dim pkInglesIniciados As Integer = CriaLigacaoDisciplinaEnesAndGetId("N308", 14, 0, 22)
        CriaLigacaoExameDisciplinaENES(pkInglesIniciados, "376")

        'Remove: Inglês sem Conhecimentos Iniciais
        '--------------------------------------
        X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, String.Format(deleteSqlCommandText, "Língua Estrangeira Iniciação (Inglês)", 20119), EmptyParam)

        ' Insert: Português => Português Língua Estrangeira
        '--------------------------------------
        Dim pkPortugues As Integer = CriaLigacaoDisciplinaEnesAndGetId("N309", 13, 0, 22)
        ' Code N309 with discipline 13 is linked to exam 377.
        CriaLigacaoExameDisciplinaENES(pkPortugues, "377")

        ' Code N096 with discipline 185, linked to exams 161, 225 and 714; no delete follows this
        ' pair.
        Dim pkNaoPortugues As Integer = CriaLigacaoDisciplinaEnesAndGetId("N096", 185, 0, 22)
        CriaLigacaoExameDisciplinaENES(pkNaoPortugues, "161")
        CriaLigacaoExameDisciplinaENES(pkNaoPortugues, "225")
        CriaLigacaoExameDisciplinaENES(pkNaoPortugues, "714")


        Dim PkMatematicaFinanceira As Integer = CriaLigacaoDisciplinaEnesAndGetId("N048", 20, 0, 22)
        ' Code N048 with discipline 20, linked to exam 311.
        CriaLigacaoExameDisciplinaENES(PkMatematicaFinanceira, "311")

        ' Insert: Geologia => Biologia e Geologia
        '--------------------------------------
        Dim pkGeologia As Integer = CriaLigacaoDisciplinaEnesAndGetId("N128", 216, 0, 23)
        CriaLigacaoExameDisciplinaENES(pkGeologia, "326")
        CriaLigacaoExameDisciplinaENES(pkGeologia, "724")
        CriaLigacaoExameDisciplinaENES(pkGeologia, "824")

        ' Same code and discipline as above with 32 instead of 23 as the last argument; the
        ' returned key is linked to the same three exam codes.
        pkGeologia = CriaLigacaoDisciplinaEnesAndGetId("N128", 216, 0, 32)
        CriaLigacaoExameDisciplinaENES(pkGeologia, "326")
        CriaLigacaoExameDisciplinaENES(pkGeologia, "724")
        CriaLigacaoExameDisciplinaENES(pkGeologia, "824")

        ' Insert: Mecanografia => Dactilografia
        '--------------------------------------
        Dim pkMecanografia As Integer = CriaLigacaoDisciplinaEnesAndGetId("N130", 208, 0, 31)
        CriaLigacaoExameDisciplinaENES(pkMecanografia, "226")

        ' Same reuse pattern as Geologia: N130 with discipline 208 is requested for 31, 32 and 37,
        ' and each returned key gets exam 226.
        pkMecanografia = CriaLigacaoDisciplinaEnesAndGetId("N130", 208, 0, 32)
        CriaLigacaoExameDisciplinaENES(pkMecanografia, "226")

        pkMecanografia = CriaLigacaoDisciplinaEnesAndGetId("N130", 208, 0, 37)
        CriaLigacaoExameDisciplinaENES(pkMecanografia, "226")

        ' CURSO PROFISSIONAL - DESIGN, TECNOLOGIA E MULTIMÉDIA
        CriaLigacaoDisciplinaEnes("N257", 47, 0, 23) ' Tecnologias Fotográficas
        ' These calls only register code and discipline pairs; no key is kept and no exam is
        ' linked.
        CriaLigacaoDisciplinaEnes("N258", 312, 0, 23) ' Desenho Técnico
        CriaLigacaoDisciplinaEnes("N265", 313, 0, 24) ' Composição
        CriaLigacaoDisciplinaEnes("N268", 505, 0, 26) ' Tecnologias Multimédia 2
        CriaLigacaoDisciplinaEnes("N269", 506, 0, 26) ' Técnicas Fotográficas
        CriaLigacaoDisciplinaEnes("N264", 319, 0, 26) ' Tecnologias Multimédia 1
        CriaLigacaoDisciplinaEnes("N270", 507, 0, 26) ' Técnicas Fotográficas: Estúdio

        ' CURSO PROFISSIONAL – GESTÃO DE REDES E SISTEMAS INFORMÁTICOS
        CriaLigacaoDisciplinaEnes("N046", 12, 0, 27) ' Inglês (Nova)
        ' The same code can be registered more than once with a different last argument, e.g. N046
        ' with 27 and 37, or N255 below with 24, 25 and 26.
        CriaLigacaoDisciplinaEnes("N046", 12, 0, 37) ' Inglês (Nova)
        CriaLigacaoDisciplinaEnes("N271", 314, 0, 24) ' Informática/Tecnologia da Informação (Manter)
        CriaLigacaoDisciplinaEnes("N272", 501, 0, 24) ' Administração de Sistemas Informáticos (Manter)
        CriaLigacaoDisciplinaEnes("N273", 508, 0, 26) ' Virtualização de Sistemas Informáticos (Manter)
        CriaLigacaoDisciplinaEnes("N255", 408, 0, 24) ' Programação Informática (Manter)
        CriaLigacaoDisciplinaEnes("N255", 408, 0, 25) ' Programação Informática (Manter)
        CriaLigacaoDisciplinaEnes("N255", 408, 0, 26) ' Programação Informática (Manter)
        CriaLigacaoDisciplinaEnes("N256", 409, 0, 26) ' Sistemas Informáticos (Manter)

        ' CURSO PROFISSIONAL- GESTÃO DE SISTEMAS INFORMÁTICOS (ao qual se atribui o PF30, o mesmo da disciplina com nomenclatura nova)
        CriaLigacaoDisciplinaEnes("N095", 502, 0, 28) ' Cibersegurança (Nova)
        ' Code N095 with discipline 502 is registered for both 28 and 33.
        CriaLigacaoDisciplinaEnes("N095", 502, 0, 33) ' Cibersegurança (Nova)
        CriaLigacaoDisciplinaEnes("N021", 1006, 0, 27) ' Espanhol (Nova)
        CriaLigacaoDisciplinaEnes("N021", 1006, 0, 37) ' Espanhol (Nova)
        CriaLigacaoDisciplinaEnes("N250", 53, 0, 23)  ' Fotografia Digital
        CriaLigacaoDisciplinaEnes("N259", 56, 0, 24)  ' Infografia
        CriaLigacaoDisciplinaEnes("N259", 56, 0, 25)  ' Infografia
        CriaLigacaoDisciplinaEnes("N260", 317, 0, 24)  ' Produção do Audiovisual
        CriaLigacaoDisciplinaEnes("N260", 317, 0, 25)  ' Produção do Audiovisual
        CriaLigacaoDisciplinaEnes("N262", 410, 0, 26)  ' Sistemas Tecnológicos: Multimédia 
        ' Last registration of the update; like the ones above it, it adds no exam link.
        CriaLigacaoDisciplinaEnes("N263", 309, 0, 26)  ' Tecnologias Multimédia
    End Sub

End Class

''' <summary>
''' Classe que implementa a estrutura de cada update à BD
''' </summary>
''' <remarks></remarks>
Class Regular_2012475
    Inherits RegularHelper
    Implements IUpdateBD

    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.NAV
        End Get
    End Property

    Overrides Function Version() As String
        Return "2012.475"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 6, 12, 11, 30, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Int32) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Distinct yields each ENES key with code N331 once; when no row has that code the loop
        ' below does nothing.
        Dim pksDisciplinaComCodigoN331 As List(Of Integer) = Q(BdItem.NAV, "select PK_DisciplinaEnes from C_DisciplinaENES where Codigo = 'N331'").Distinct()
        For Each pkDisciplina In pksDisciplinaComCodigoN331
            ' Each N331 row gets an exam link with codexame 501, written as a number in the SQL
            ' text.
            X(BdItem.NAV, $"insert into M_LigacaoExameDisciplinaENES (fk_disciplinaenes, codexame) values ({pkDisciplina}, 501)", EmptyParam)
        Next

    End Sub

End Class

''' <summary>
''' Classe que implementa a estrutura de cada update à BD
''' </summary>
''' <remarks></remarks>
Class Regular_2012474
    Inherits RegularHelper
    Implements IUpdateBD

    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.NAV
        End Get
    End Property

    Overrides Function Version() As String
        Return "2012.474"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 6, 4, 11, 30, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Int32) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Empty override, so this update adds nothing of its own; Run still calls MotherRun.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
    End Sub

End Class

''' <summary>
''' Classe que implementa a estrutura de cada update à BD
''' </summary>
''' <remarks></remarks>
Class Regular_2012473
    Inherits RegularHelper
    Implements IUpdateBD

    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.NAV
        End Get
    End Property

    Overrides Function Version() As String
        Return "2012.473"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 5, 30, 15, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Int32) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Widens CreatedBy and ModifiedBy to VARCHAR_255 on M_RenovacaoMatricula and on its 10ano,
        ' 12ano and 9ano tables; each call handles one column on its own.
        AlterarTamanhoCampoNaTabela("M_RenovacaoMatricula", "CreatedBy", BDs.DataType.VARCHAR_255)
        AlterarTamanhoCampoNaTabela("M_RenovacaoMatricula", "ModifiedBy", BDs.DataType.VARCHAR_255)
        AlterarTamanhoCampoNaTabela("M_RenovacaoMatricula10ano", "CreatedBy", BDs.DataType.VARCHAR_255)
        AlterarTamanhoCampoNaTabela("M_RenovacaoMatricula10ano", "ModifiedBy", BDs.DataType.VARCHAR_255)

        AlterarTamanhoCampoNaTabela("M_RenovacaoMatricula12ano", "CreatedBy", BDs.DataType.VARCHAR_255)
        AlterarTamanhoCampoNaTabela("M_RenovacaoMatricula12ano", "ModifiedBy", BDs.DataType.VARCHAR_255)
        AlterarTamanhoCampoNaTabela("M_RenovacaoMatricula9ano", "CreatedBy", BDs.DataType.VARCHAR_255)
        AlterarTamanhoCampoNaTabela("M_RenovacaoMatricula9ano", "ModifiedBy", BDs.DataType.VARCHAR_255)
    End Sub
End Class

''' <summary>
''' Classe que implementa a estrutura de cada update à BD
''' </summary>
''' <remarks></remarks>
Class Regular_2012472
    Inherits RegularHelper
    Implements IUpdateBD

    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.NAV
        End Get
    End Property

    Overrides Function Version() As String
        Return "2012.472"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 5, 29, 12, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Int32) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' isnull turns a null appitem into 0, so rows with appitem null or 0 have FK_Turma
        ' sign-flipped. Example: 57 becomes -57, and a second run of the same statement turns it
        ' back into 57.
        X(BdItem.NAV, "update d_disciplinaturmamisi set FK_Turma = FK_Turma * -1 where isnull(appitem, 0) = 0", EmptyParam)
    End Sub

End Class

''' <summary>
''' Classe que implementa a estrutura de cada update à BD
''' </summary>
''' <remarks></remarks>
Class Regular_2012471
    Inherits RegularHelper
    Implements IUpdateBD

    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.NAV
        End Get
    End Property

    Overrides Function Version() As String
        Return "2012.471"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 5, 20, 18, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Int32) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Changes Observacoes on P_ProfessorTeste to VARCHAR_500.
        AlterarTamanhoCampoNaTabela("P_ProfessorTeste", "Observacoes", BDs.DataType.VARCHAR_500)
    End Sub
End Class

''' <summary>
''' Classe que implementa a estrutura de cada update à BD
''' </summary>
''' <remarks></remarks>
Class Regular_2012470
    Inherits RegularHelper
    Implements IUpdateBD

    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.NAV
        End Get
    End Property

    Overrides Function Version() As String
        Return "2012.470"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 4, 9, 12, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Int32) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Same statement as Regular_2012472. Each run flips the sign, so the final sign of a
        ' matching row depends on how many of these flips have been applied to it.
        X(BdItem.NAV, "update d_disciplinaturmamisi set FK_Turma = FK_Turma * -1 where isnull(appitem, 0) = 0", EmptyParam)
    End Sub

End Class

#End Region

End Namespace

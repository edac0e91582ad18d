' Four ordered database update steps, each a Friend class that inherits RegularHelper and
' implements IUpdateBD. Each Run passes the school key to MotherRun, and the step's own schema and
' data changes sit in its ChildRun override. Version, Bd and CreatedOn identify each step: its
' version string, the target database and a fixed timestamp. Every data change goes through SQL.X
' against BdItem.GalmelioGest with an @By parameter from By(), which fills ModifiedBy next to
' ModifiedOn = GETDATE().
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared

Namespace LorroTix
    ''' <summary>
    ''' Adds one discipline and five course curricula, each with its matrix rows, then sets the
    ''' school-year range on a fixed set of existing courses.
    ''' </summary>
    Friend Class Regular_2012144
        Inherits RegularHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Discipline 560 is created before the course blocks because every block lists 560 among
        ''' its technological rows.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            'CRIAR DISCIPLINA (INFORMATICA)
            CriaDisciplina(560, "Instalação e Configuração de Computadores", "I.C.C.", "ICC", 1, True)

            'CRIAR CURSO 9 ANO CEF
            If CriaCurriculosCEF("Operador/a de Informática", "Operador/a de Informática", 9, 407, 14, 481304, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
                ' Each block gets its own empty list, which is passed unchanged to every call in
                ' the block.
                Dim cargaCampoEstagio As New List(Of Double)

                'SOCIO CULTURAL
                CriaMatrizEDistribuicaoCurricular(407, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, cargaCampoEstagio, 0)
                ' Disciplines 13 to 16 are the only rows that pass 21 as the third argument. Every
                ' other row passes 0.
                CriaMatrizEDistribuicaoCurricular(407, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(407, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(407, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(407, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(407, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(407, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(407, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(407, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, cargaCampoEstagio, 0)
                'CIENTIFICA
                CriaMatrizEDistribuicaoCurricular(407, 65, 0, "Cientifica", "Ciências Aplicadas", 190, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(407, 66, 0, "Cientifica", "Ciências Aplicadas", 98, cargaCampoEstagio, 0)
                'TECNOLOGICA
                CriaMatrizEDistribuicaoCurricular(407, 100, 0, "Tecnológica", "Tecnologias Específicas", 250, cargaCampoEstagio, 0)
                ' With the 250-hour row above, the four technological rows total 250 + 175 + 150 +
                ' 300 = 875. That set is identical in all five blocks, so only the sociocultural
                ' and scientific rows differ between courses.
                CriaMatrizEDistribuicaoCurricular(407, 101, 0, "Tecnológica", "Tecnologias Específicas", 175, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(407, 102, 0, "Tecnológica", "Tecnologias Específicas", 150, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(407, 560, 0, "Tecnológica", "Tecnologias Específicas", 300, cargaCampoEstagio, 0)
            End If

            ' Same course name as the block above, but with course key 408 and 15 as the fifth
            ' argument. The hours per row are lower here, for example 90 against 288 for
            ' discipline 4.
            If CriaCurriculosCEF("Operador/a de Informática", "Operador/a de Informática", 9, 408, 15, 481304, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
                Dim cargaCampoEstagio As New List(Of Double)

                'SOCIO CULTURAL
                CriaMatrizEDistribuicaoCurricular(408, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(408, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(408, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(408, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(408, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(408, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(408, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(408, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(408, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, cargaCampoEstagio, 0)
                'CIENTIFICA
                CriaMatrizEDistribuicaoCurricular(408, 65, 0, "Cientifica", "Ciências Aplicadas", 45, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(408, 66, 0, "Cientifica", "Ciências Aplicadas", 45, cargaCampoEstagio, 0)
                'TECNOLOGICA
                CriaMatrizEDistribuicaoCurricular(408, 100, 0, "Tecnológica", "Tecnologias Específicas", 250, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(408, 101, 0, "Tecnológica", "Tecnologias Específicas", 175, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(408, 102, 0, "Tecnológica", "Tecnologias Específicas", 150, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(408, 560, 0, "Tecnológica", "Tecnologias Específicas", 300, cargaCampoEstagio, 0)
            End If

            ' Course key 409 with fifth argument 16.
            If CriaCurriculosCEF("Operador/a de Informática", "Operador/a de Informática", 9, 409, 16, 481304, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
                Dim cargaCampoEstagio As New List(Of Double)

                'SOCIO CULTURAL
                CriaMatrizEDistribuicaoCurricular(409, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(409, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(409, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(409, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(409, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(409, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(409, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(409, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(409, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, cargaCampoEstagio, 0)
                'CIENTIFICA
                CriaMatrizEDistribuicaoCurricular(409, 65, 0, "Cientifica", "Ciências Aplicadas", 210, cargaCampoEstagio, 0)
                ' In this block discipline 32 replaces discipline 66 as the second scientific row.
                CriaMatrizEDistribuicaoCurricular(409, 32, 0, "Cientifica", "Ciências Aplicadas", 123, cargaCampoEstagio, 0)
                'TECNOLOGICA
                CriaMatrizEDistribuicaoCurricular(409, 100, 0, "Tecnológica", "Tecnologias Específicas", 250, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(409, 101, 0, "Tecnológica", "Tecnologias Específicas", 175, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(409, 102, 0, "Tecnológica", "Tecnologias Específicas", 150, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(409, 560, 0, "Tecnológica", "Tecnologias Específicas", 300, cargaCampoEstagio, 0)
            End If

            ' Course key 410 with fifth argument 17. In the scientific rows, discipline 431
            ' replaces 66.
            If CriaCurriculosCEF("Operador/a de Informática", "Operador/a de Informática", 9, 410, 17, 481304, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
                Dim cargaCampoEstagio As New List(Of Double)

                'SOCIO CULTURAL
                CriaMatrizEDistribuicaoCurricular(410, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(410, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(410, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(410, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(410, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(410, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(410, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(410, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(410, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, cargaCampoEstagio, 0)
                'CIENTIFICA
                CriaMatrizEDistribuicaoCurricular(410, 65, 0, "Cientifica", "Ciências Aplicadas", 45, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(410, 431, 0, "Cientifica", "Ciências Aplicadas", 21, cargaCampoEstagio, 0)
                'TECNOLOGICA
                CriaMatrizEDistribuicaoCurricular(410, 100, 0, "Tecnológica", "Tecnologias Específicas", 250, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(410, 101, 0, "Tecnológica", "Tecnologias Específicas", 175, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(410, 102, 0, "Tecnológica", "Tecnologias Específicas", 150, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(410, 560, 0, "Tecnológica", "Tecnologias Específicas", 300, cargaCampoEstagio, 0)
            End If

            ' This is the only block that passes 2 as the seventh argument, with course key 411
            ' and fifth argument 27. Its sociocultural rows start with discipline 168 instead of 4
            ' and add discipline 340.
            If CriaCurriculosCEF("Operador/a de Informática", "Operador/a de Informática", 9, 411, 27, 481304, 2, 0, True, "Despacho Conjunto Nº 453/2004") Then
                Dim cargaCampoEstagio As New List(Of Double)

                'SOCIO CULTURAL
                CriaMatrizEDistribuicaoCurricular(411, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(411, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(411, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(411, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(411, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(411, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(411, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(411, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(411, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, cargaCampoEstagio, 0)
                'CIENTIFICA
                CriaMatrizEDistribuicaoCurricular(411, 65, 0, "Cientifica", "Ciências Aplicadas", 45, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(411, 431, 0, "Cientifica", "Ciências Aplicadas", 45, cargaCampoEstagio, 0)
                'TECNOLOGICA
                CriaMatrizEDistribuicaoCurricular(411, 100, 0, "Tecnológica", "Tecnologias Específicas", 250, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(411, 101, 0, "Tecnológica", "Tecnologias Específicas", 175, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(411, 102, 0, "Tecnológica", "Tecnologias Específicas", 150, cargaCampoEstagio, 0)
                CriaMatrizEDistribuicaoCurricular(411, 560, 0, "Tecnológica", "Tecnologias Específicas", 300, cargaCampoEstagio, 0)
            End If

            ' Runs after all five blocks, whatever CriaCurriculosCEF returned for each. The
            ' CursoOficial <> 0 filter leaves any listed course whose CursoOficial is 0 unchanged.
            SQL.X(BdItem.GalmelioGest, "UPDATE C_Curso SET AnoLectivoInicio = 2009, AnoLectivoFim = 2013, ModifiedOn = GETDATE(), ModifiedBy = @By WHERE Codigo_Interno IN (17, 18, 5, 6, 317) AND CursoOficial <> 0", 500, New List(Of SqlParameter) From {New SqlParameter("@By", By())})

        End Sub

        Public Overrides Function Version() As String
            ' The same number as the class-name suffix, with a dot after the first four digits.
            Return "2012.144"
        End Function

        ''' <summary>
        ''' Every step in this file targets the GalmelioGest database. Step 2012146 is the only one
        ''' that also reads from GalmelioMais.
        ''' </summary>
        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.GalmelioGest
            End Get
        End Property

        ''' <summary>
        ''' Returns a new constant value on every call. Across the four steps these timestamps rise
        ''' in the same order as their Version strings.
        ''' </summary>
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2014, 1, 30, 15, 0, 0)
            End Get
        End Property

        ''' <summary>
        ''' All the work is reached through MotherRun, which is given the school key unchanged.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

    End Class

    ''' <summary>
    ''' Replaces the single link from a non-teaching-activity summary to
    ''' P_ProfessorActividadesNaoLectivas with three direct columns, copied from that linked row.
    ''' </summary>
    Friend Class Regular_2012145
        Inherits RegularHelper
        Implements IUpdateBD

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Result ignored here, unlike in Regular_2012146. The UPDATE below needs all three
            ' columns to exist.
            CriaCampo("FK_ActividadeNaoLectiva", "P_SumariosActividadesNaoLectivas", BDs.DataType.INT, Nothing)
            CriaCampo("FK_Professor", "P_SumariosActividadesNaoLectivas", BDs.DataType.INT, Nothing)
            CriaCampo("FK_Turma", "P_SumariosActividadesNaoLectivas", BDs.DataType.INT, Nothing)

            ' The inner join fills only summaries whose old link matches a
            ' P_ProfessorActividadesNaoLectivas row; the rest keep NULL in all three columns. The
            ' IS NULL test on all three columns means a rerun does not overwrite rows already
            ' filled.
            SQL.X(BdItem.GalmelioGest, "UPDATE P_SumariosActividadesNaoLectivas SET FK_ActividadeNaoLectiva = PANL.FK_ActividadeNaoLectiva, FK_Professor = PANL.FK_Professor, FK_Turma = PANL.FK_Turma, ModifiedBy = @By, ModifiedOn = GETDATE() FROM P_SumariosActividadesNaoLectivas SANL JOIN P_ProfessorActividadesNaoLectivas PANL ON FK_ProfessorActividadeNaoLectiva = PK_ProfessorActividadeNaoLectiva WHERE SANL.FK_ActividadeNaoLectiva IS NULL AND SANL.FK_Professor IS NULL AND SANL.FK_Turma IS NULL", 500, New List(Of SqlParameter) From {New SqlParameter("@By", By())})

            ' This must follow the UPDATE, which joins on this column by its old name. The column
            ' is renamed rather than dropped, so its values stay in the table.
            AlteraNomeCampoNaTabela("P_SumariosActividadesNaoLectivas", "FK_ProfessorActividadeNaoLectiva", "FK_ProfessorActividadeNaoLectiva_unused")
        End Sub

        Public Overrides Function Version() As String
            Return "2012.145"
        End Function

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.GalmelioGest
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2014, 1, 31, 9, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub
    End Class

    ''' <summary>
    ''' Adds a minutes-per-lesson column to each class's summary configuration and fills it from the
    ''' school's per-year setting in the GalmelioMais database.
    ''' </summary>
    Friend Class Regular_2012146
        Inherits RegularHelper
        Implements IUpdateBD

        Public Overrides Sub ChildRun(pkEscola As Integer)
            'Adiciona o número de minutos dum tempo lectivo
            If Not CriaCampo("MinutosTempoLectivo", "C_ConfiguracaoSumarioTurma", BDs.DataType.INT, Nothing) Then
                ' When CriaCampo returns False, the step ends before the table check and before
                ' any copy.
                Return
            End If

            ' The UPDATE joins D_EscolasAgrupamentoConfiguracoesAnoLectivo in the GalmelioMais
            ' database, so without that table the step stops and the new column stays empty.
            If Not New DBHelper(BdItem.GalmelioMais).VerificaExisteTabela("D_EscolasAgrupamentoConfiguracoesAnoLectivo", "") Then
                Return
            End If

            ' This database name fills the {0} placeholders, so the D_ tables are read across
            ' databases with three-part names while M_Turma and C_ConfiguracaoSumarioTurma resolve
            ' in GalmelioGest, where SQL.X runs.
            Dim bdm As String = SQL.GetBdName(BdItem.GalmelioMais)
            ' Chain of joins: school to its per-year configuration, then to each class of that
            ' school in the same AnoLectivo, then to that class's configuration row. A class with
            ' no configuration for its school year is left untouched. For example, a class in
            ' school 5 for a given year takes NumMinutosUmTempoLectivo from the EACAL row with
            ' FK_EscolaAgrupamento 5 and that AnoLectivo.
            Dim sqlToExecute As String = "UPDATE C_ConfiguracaoSumarioTurma SET MinutosTempoLectivo = EACAL.NumMinutosUmTempoLectivo, ModifiedBy = @By, ModifiedOn = GETDATE() FROM {0}.dbo.D_EscolasAgrupamento EA JOIN {0}.dbo.D_EscolasAgrupamentoConfiguracoesAnoLectivo EACAL ON EA.PK_EscolaAgrupamento = EACAL.FK_EscolaAgrupamento JOIN M_Turma T ON EACAL.AnoLectivo = T.AnoLectivo AND EA.PK_EscolaAgrupamento = T.FK_Escola JOIN C_ConfiguracaoSumarioTurma CST ON T.PK_Turma = CST.FK_Turma"
            ' FormatWith puts the database name into both {0} placeholders before the statement is
            ' sent.
            SQL.X(BdItem.GalmelioGest, sqlToExecute.FormatWith(bdm), 500, New List(Of SqlParameter) From {New SqlParameter("@By", By())})
        End Sub

        Public Overrides Function Version() As String
            Return "2012.146"
        End Function

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.GalmelioGest
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2014, 1, 31, 12, 1, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

    End Class

    ''' <summary>
    ''' Widens one description column. No data is changed.
    ''' </summary>
    Friend Class Regular_2012147
        Inherits RegularHelper
        Implements IUpdateBD

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Changes only the declared size of D_TabelaAvaliacaoAlineas.Descricao, to the
            ' VARCHAR_8000 type.
            AlterarTamanhoCampoNaTabela("D_TabelaAvaliacaoAlineas", "Descricao", BDs.DataType.VARCHAR_8000)
        End Sub

        Public Overrides Function Version() As String
            ' The Version string for this step.
            Return "2012.147"
        End Function

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.GalmelioGest
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2014, 2, 14, 10, 17, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            ' Runs through MotherRun like the other three steps.
            MotherRun(pkEscola)
        End Sub

    End Class
End Namespace

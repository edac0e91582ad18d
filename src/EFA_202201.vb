Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
''' <summary>
''' Upgrade step for the Efa database. It adds six B1, B2 and B3 courses, levels 10 to 13, and five
''' disciplines with their modules. It then links each module to the courses of its level.
''' </summary>
Friend Class EFA_202201
    Inherits EFAHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Names the target database as a constant, so every read returns BdItem.Efa. ChildRun does not
    ''' read this property; it passes BdItem.Efa directly to each SQL.X and SQL.Q call. Pointing
    ''' this step at another database therefore means changing this getter and every one of those
    ''' calls together. Otherwise the step would report one database while writing to another.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            ' The same enum member is repeated in the batch call, the course query, the module
            ' query and each link insert below, and all of them must stay in step with this value.
            Return BdItem.Efa
        End Get
    End Property
    ''' <summary>
    ''' The timestamp is built from literal components rather than the clock, so it is identical on
    ''' every call and every machine, and it does not depend on when the step actually runs. A Date
    ''' built this way has Kind Unspecified, so no time zone is attached to it.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' Changing any component here changes what this step reports through
            ' IUpdateBD.CreatedOn. Nothing inside this class reads the value; ChildRun and Version
            ' do not depend on it.
            Return New Date(2022, 3, 30, 15, 35, 00)
        End Get
    End Property

    ''' <summary>
    ''' Run only forwards to MotherRun; the changes this step makes are written in ChildRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' pkEscola is passed on unchanged. ChildRun also receives a pkEscola but never uses it:
        ' the batch, the course query and every link insert run against the whole Efa database
        ' with no school filter. A given call therefore produces the same catalogue rows and links
        ' whatever school key is supplied.
        MotherRun(pkEscola)
    End Sub
    ''' <summary>
    ''' Two phases run in order: the catalogue batch, then the links in C_MatrizModularCurso. The
    ''' links are built from the rows now in the tables, not from keys the batch produced.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Any error raised by the batch is caught and dropped, so the linking loop below still
        ' runs over whatever rows c_curso and C_Modulo hold at that point.
        Try
            ' The first statement appends ' Port230' to the ten listed courses, and each further
            ' run appends it again. Everything goes as one batch because the @clc, @cd, @mct, @ce
            ' and @cpsa variables exist only inside it; splitting it with GO or into separate
            ' calls would leave the module inserts without their discipline key. Levels 10 to 13
            ' get explicit keys under IDENTITY_INSERT because the new courses' niveis strings and
            ' every module's fk_nivel use those literal numbers. SQL Server allows IDENTITY_INSERT
            ' on only one table per session at a time, so it is switched off straight after. Each
            ' discipline key is read back by its codigointerno (12 to 16), so those codes must be
            ' unique in c_disciplina for the modules to land on the new discipline. Modules on
            ' levels 10 and 11 carry 25 hours and those on level 12 carry 50. The four CPSA
            ' modules sit on level 13, and CPSA itself has an empty niveis.
            SQL.X(BdItem.Efa, "update c_curso set designacao = designacao + ' Port230' where pk_curso in (1,2,3,4,6,7,8,9,17,18) " & Environment.NewLine & Environment.NewLine &
                  "insert into c_curso (designacao, niveis, profissional, opcoes, nomedisciplinaextra, CargaHorariaDisciplinaExtra) values ('B1 (Escolar)','10',0,	4,'', 0)" & Environment.NewLine &
                  "insert into c_curso (designacao, niveis, profissional, opcoes, nomedisciplinaextra, CargaHorariaDisciplinaExtra) values ('B1 (Profissional)','10',1,4,'', 0)" & Environment.NewLine &
                  "insert into c_curso (designacao, niveis, profissional, opcoes, nomedisciplinaextra, CargaHorariaDisciplinaExtra) values ('B2 (Escolar)','11',0,	4,'', 0)" & Environment.NewLine &
                  "insert into c_curso (designacao, niveis, profissional, opcoes, nomedisciplinaextra, CargaHorariaDisciplinaExtra) values ('B2 (Profissional)','11',1,4,'', 0)" & Environment.NewLine &
                  "insert into c_curso (designacao, niveis, profissional, opcoes, nomedisciplinaextra, CargaHorariaDisciplinaExtra) values ('B3 (Escolar)','12',0,	4,'', 0)" & Environment.NewLine &
                  "insert into c_curso (designacao, niveis, profissional, opcoes, nomedisciplinaextra, CargaHorariaDisciplinaExtra) values ('B3 (Profissional)','12',1,4,'', 0)" & Environment.NewLine &
                  Environment.NewLine &
                  "SET IDENTITY_INSERT c_nivel ON" & Environment.NewLine &
                  "insert into c_nivel (pk_nivel, designacao) values (10, 'B1 Port86')" & Environment.NewLine &
                  "insert into c_nivel (pk_nivel, designacao) values (11, 'B2 Port86')" & Environment.NewLine &
                  "insert into c_nivel (pk_nivel, designacao) values (12, 'B3 Port86')" & Environment.NewLine &
                  "insert into c_nivel (pk_nivel, designacao) values (13, 'Port86 Extra')" & Environment.NewLine &
                  "SET IDENTITY_INSERT c_nivel OFF" & Environment.NewLine &
                  Environment.NewLine &
                  "insert into C_Disciplina (designacao, abreviatura, niveis, codigointerno) values ('Cultura, Língua e Comunicação', '(CLC)', '10 11 12', 12)" & Environment.NewLine &
                  "DECLARE @clc int SELECT @clc = Pk_Disciplina from c_disciplina where codigointerno = 12" & Environment.NewLine &
                  "-- 16" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "10, @clc, 'CLC_B1_A', 'Interpretar e produzir discursos orais de carácter lúdico e informativo-funcional', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "10, @clc, 'CLC_B1_B', 'Interpretar textos simples de interesse para a vida quotidiana', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "10, @clc, 'CLC_B1_C', 'Produzir textos escritos com finalidades informativofuncionais do quotidiano', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "10, @clc, 'CLC_B1_D', 'Interpretar e produzir as principais linguagens não verbais utilizadas no quotidiano', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "11, @clc, 'CLC_B2_A', 'Interpretar e produzir discursos orais adequados a diferentes contextos', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "11, @clc, 'CLC_B2_B', 'Interpretar textos de carácter informativo e reflexivo', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "11, @clc, 'CLC_B2_C', 'Produzir textos escritos com finalidades específicas', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "11, @clc, 'CLC_B2_D', 'Interpretar e produzir linguagem não verbal adequada a finalidades variadas', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "11, @clc, 'CLC_B2_LE_A', 'Compreender e usar oralmente e por escrito, expressões familiares e quotidianas do universo pessoal', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "11, @clc, 'CLC_B2_LE_B', 'Compreender e usar oralmente e por escrito, expressões frequentes relacionadas com a comunidade envolvente', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "12, @clc, 'CLC_B3_A', 'Interpretar e produzir discursos orais adequados a diferentes contextos, fundamentando opiniões', 50)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "12, @clc, 'CLC_B3_B', 'Interpretar textos de carácter informativo, reflexivo, argumentativo e literário', 50)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "12, @clc, 'CLC_B3_C', 'Produzir textos escritos informativos, reflexivos e persuasivos', 50)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "12, @clc, 'CLC_B3_D', 'Interpretar e produzir linguagem não verbal adequada a contextos diversificados, de caráter restrito ou universal', 50)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "12, @clc, 'CLC_B3_LE_A', 'Compreender e usar oralmente e por escrito, frases e expressões frequentes relacionadas com o mundo do trabalho', 50)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "12, @clc, 'CLC_B3_LE_B', 'Compreender e usar oralmente e por escrito, frases e expressões frequentes relacionadas com atividades de lazer', 50)" & Environment.NewLine &
                  Environment.NewLine &
                  Environment.NewLine &
                  "insert into C_Disciplina (designacao, abreviatura, niveis, codigointerno) values ('Competência Digital', '(CD)', '10 11 12', 13)" & Environment.NewLine &
                  "DECLARE @cd int SELECT @cd = Pk_Disciplina from c_disciplina where codigointerno = 13" & Environment.NewLine &
                  "-- 17" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "10, @cd, 'CD_B1_A', 'Pesquisar e armazenar conteúdos digitais', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "10, @cd, 'CD_B1_B', 'Comunicar através de tecnologias digitais', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "10, @cd, 'CD_B1_C', 'Criar conteúdos digitais simples', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "10, @cd, 'CD_B1_D', 'Identificar riscos e ameaças em ambientes digitais', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "11, @cd, 'CD_B2_A', 'Pesquisar, analisar e organizar conteúdos digitais', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "11, @cd, 'CD_B2_B', 'Comunicar e interagir através de tecnologias digitais', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "11, @cd, 'CD_B2_C', 'Criar e editar conteúdos digitais', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "11, @cd, 'CD_B2_D', 'Proteger dispositivos e dados pessoais e identificar riscos para a saúde e meio ambiente', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "12, @cd, 'CD_B3_A', 'Analisar, organizar e recuperar conteúdos digitais', 50)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "12, @cd, 'CD_B3_B', 'Comunicar e colaborar através de tecnologias digitais', 50)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "12, @cd, 'CD_B3_C', 'Criar e editar conteúdos digitais em diferentes formatos', 50)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "12, @cd, 'CD_B3_D', 'Proteger dispositivos, dados pessoais, saúde e meio ambiente', 50)" & Environment.NewLine &
                  Environment.NewLine &
                  Environment.NewLine &
                  "insert into C_Disciplina (designacao, abreviatura, niveis, codigointerno) values ('Matemática, Ciências e Tecnologias', '(MCT)', '10 11 12', 14)" & Environment.NewLine &
                  "DECLARE @mct int SELECT @mct = Pk_Disciplina from c_disciplina where codigointerno = 14" & Environment.NewLine &
                  "-- 18" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "10, @mct, 'MCT_B1_A', 'Executar cálculos com números naturais em diversos contextos', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "10, @mct, 'MCT_B1_B', 'Resolver problemas aritméticos em contextos de vida', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "10, @mct, 'MCT_B1_C', 'Identificar e relacionar grandezas e respetivas unidades de medida em contextos de vida', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "10, @mct, 'MCT_B1_D', 'Organizar e tratar informação e dados em contextos de vida', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "11, @mct, 'MCT_B2_A', 'Executar cálculos com números inteiros em diversos contextos', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "11, @mct, 'MCT_B2_B', 'Utilizar conexões matemáticas para resolver problemas em contextos de vida', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "11, @mct, 'MCT_B2_C', 'Utilizar conceitos geométricos em contextos de vida', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "11, @mct, 'MCT_B2_D', 'Organizar e comparar informação e dados em contextos de vida', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "12, @mct, 'MCT_B3_A', 'Executar cálculos com números reais em diversos contextos', 50)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "12, @mct, 'MCT_B3_B', 'Utilizar conexões matemáticas e científicas para resolver problemas em contextos de vida', 50)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "12, @mct, 'MCT_B3_C', 'Utilizar conceitos geométricos e trigonométricos em contextos de vida', 50)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "12, @mct, 'MCT_B3_D', 'Interpretar, processar e comunicar informação e dados em contextos de vida', 50)" & Environment.NewLine &
                  Environment.NewLine &
                  Environment.NewLine &
                  "insert into C_Disciplina (designacao, abreviatura, niveis, codigointerno) values ('Cidadania e Empregabilidade', '(CE)', '10 11 12', 15)" & Environment.NewLine &
                  "DECLARE @ce int SELECT @ce = Pk_Disciplina from c_disciplina where codigointerno = 15" & Environment.NewLine &
                  "-- 19" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "10, @ce, 'CE_B1_A', 'Identificar direitos e deveres fundamentais dos cidadãos', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "10, @ce, 'CE_B1_B', 'Identificar direitos e deveres económicos do cidadão', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "10, @ce, 'CE_B1_C', 'Colaborar em projetos profissionais e sociais', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "10, @ce, 'CE_B1_D', 'Reconhecer o direito à saúde e à preservação do ambiente e do património', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "11, @ce, 'CE_B2_A', 'Identificar direitos e deveres fundamentais dos cidadãos e o papel do Estado na sua garantia', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "11, @ce, 'CE_B2_B', 'Reconhecer serviços e organizações nacionais na defesa dos direitos e deveres económicos do cidadão', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "11, @ce, 'CE_B2_C', 'Colaborar no planeamento e na implementação de projetos pessoais, profissionais e sociais', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "11, @ce, 'CE_B2_D', 'Colaborar na promoção da saúde e na preservação do ambiente e do património', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "12, @ce, 'CE_B3_A', 'Identificar e promover os direitos e deveres fundamentais dos cidadãos', 50)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "12, @ce, 'CE_B3_B', 'Reconhecer serviços e organizações europeias na defesa dos direitos e deveres económicos do cidadão', 50)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "12, @ce, 'CE_B3_C', 'Planear, implementar e monitorizar projetos pessoais, profissionais e sociais', 50)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "12, @ce, 'CE_B3_D', 'Promover a saúde e a preservação do ambiente e do património', 50)" & Environment.NewLine &
                  Environment.NewLine &
                  "insert into C_Disciplina (designacao, abreviatura, niveis, codigointerno) values ('Competências Pessoais, Sociais e de Aprendizagem', '(CPSA)', '', 16)" & Environment.NewLine &
                  "DECLARE @cpsa int SELECT @cpsa = Pk_Disciplina from c_disciplina where codigointerno = 16" & Environment.NewLine &
                  "-- 20" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "13, @cpsa, 'CPSA_1', 'Agir com autonomia', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "13, @cpsa, 'CPSA_2', 'Interagir com os outros', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "13, @cpsa, 'CPSA_3', 'Resolver problemas', 25)" & Environment.NewLine &
                  "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, Designacao, CargaHoraria) values (" & Environment.NewLine &
                  "13, @cpsa, 'CPSA_4', 'Aprender ao longo da vida', 25)", SQL.EmptyParam)
        Catch

        End Try

        ' Associar os modulos aos cursos de nivel 10, 11, 12
        Dim dt = SQL.Q(BdItem.Efa, "select * from c_curso where niveis in ('10', '11', '12')", SQL.EmptyParam)
        ' Only courses whose niveis is exactly '10', '11' or '12' are picked: the six inserted
        ' above plus any earlier course stored with one of those single values. A course listing
        ' several levels, such as '10 11', does not match. Level 13 is outside the filter, so the
        ' CPSA modules are never linked by this step.
        For Each rowCurso As DataRow In dt.Rows
            ' The value is read without a fallback. The where clause above already restricts it to
            ' the strings '10', '11' or '12', and it is then concatenated unquoted into the module
            ' query. For a course stored with niveis '11', the next query becomes "select * from
            ' C_Modulo where Fk_Nivel = 11". Widening the course filter to multi-level strings
            ' such as '10 11' would produce "Fk_Nivel = 10 11", which is not a valid comparison,
            ' so that change would need the value split first.
            Dim nivel = rowCurso.Try("Niveis")
            ' The course key is fixed for the whole inner loop, so every link insert made for this
            ' row carries the same fk_curso. It is concatenated as text, so a key of 25 with a
            ' module key of 130 gives "values (25, 130)".
            Dim pkCurso = rowCurso.Try("pk_curso", 0)
            ' Niveis is joined straight into the SQL. The filter above limits it to 10, 11 or 12,
            ' and every module of that level is taken, including any that existed before this
            ' step.
            Dim dtModulos = SQL.Q(BdItem.Efa, "select * from C_Modulo where Fk_Nivel = " & nivel, SQL.EmptyParam)
            ' With only the modules inserted above, a B1 course gets 4 CLC + 4 CD + 4 MCT + 4 CE =
            ' 16 modules of 25 h (400 h). A B2 course gets 6 + 4 + 4 + 4 = 18 of 25 h (450 h), and
            ' a B3 course 18 of 50 h (900 h).
            For Each rowModulo As DataRow In dtModulos.Rows
                ' Each module row of the selected level yields one key. Modules are not filtered
                ' by discipline, so any module already stored on that level before this step is
                ' linked as well as the new CLC, CD, MCT and CE ones.
                Dim pkModulo = rowModulo.Try("pk_modulo", 0)
                ' The empty Catch discards the exception without recording it, exactly as the
                ' batch Try above does. When a link fails, nothing reports which course and module
                ' pair was lost. Each link is its own SQL.X call, so the pairs that succeeded stay
                ' written even if later ones fail. A course can therefore end up with only part of
                ' its level's modules linked, and this step leaves no sign of it.
                Try
                    ' Each link has its own Try, so a failing pair is skipped and the remaining
                    ' pairs are still attempted. For the six new courses that is 16 + 16 + 18 + 18
                    ' + 18 + 18 = 104 inserts.
                    SQL.X(BdItem.Efa, "insert into C_MatrizModularCurso (fk_curso, fk_modulo) values (" & pkCurso & ", " & pkModulo & ")", SQL.EmptyParam)
                Catch

                End Try
            Next
        Next

    End Sub

    ''' <summary>
    ''' This is an override of EFAHelper rather than an IUpdateBD member, unlike Bd and CreatedOn.
    ''' Its value is a fixed string and is not derived from CreatedOn.
    ''' </summary>
    Public Overrides Function Version() As String
         ' The literal is returned as is. Nothing in this class compares or parses it, so its
         ' format matters only to code outside this class.
         Return "2022.001"
    End Function
End Class
End Namespace

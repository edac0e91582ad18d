' Sets up a new discipline and level under the code CCD, thirteen modules and three courses. It
' inserts the C_Disciplina and C_Nivel rows first, reads their keys back with queries, and then
' builds each C_Modulo insert by concatenating those keys into the SQL text. The course rows added
' at the end carry no link to the discipline or level in these statements.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class EFA_202101
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 3, 8, 15, 35, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' CodigoInterno is written as the literal 11 and Niveis as an empty string; the
        ' Abreviatura '(CCD)' is what the lookup below uses to find this row again.
        SQL.X(BdItem.InovarMais, "insert into C_Disciplina (Designacao, Abreviatura, Niveis, CodigoInterno) values ('Certificado de Competências Digitais', '(CCD)', '', 11)", SQL.EmptyParam)
        SQL.X(BdItem.InovarMais, "insert into C_Nivel (Designacao) values ('CCD')", SQL.EmptyParam)
        ' The keys are found by matching the text just inserted, so if an older row already has
        ' Abreviatura '(CCD)' or Designacao 'CCD', the query returns several rows and the value
        ' read may belong to the older row instead of the new one.
        Dim pk_disciplina As Integer = SQL.Q(BdItem.InovarMais, "select pk_disciplina from C_Disciplina where Abreviatura = '(CCD)'", SQL.EmptyParam).FirstCell(Of Integer)(0)
        Dim pk_nivel As Integer = SQL.Q(BdItem.InovarMais, "select pk_nivel from C_Nivel where Designacao = 'CCD'", SQL.EmptyParam).FirstCell(Of Integer)(0)

        ' Both keys are Integers, so concatenation writes plain numbers into the SQL; with
        ' pk_nivel 12 and pk_disciplina 40, the values become (12, 40, 'CD_B2_A', 25, ...). The B2
        ' group has four modules at cargahoraria 25 each, 100 in total.
        SQL.X(BdItem.InovarMais, "insert into C_Modulo (fk_nivel, fk_disciplina, codigodesignativo, cargahoraria, designacao) values (" & pk_nivel & ", " & pk_disciplina & ", 'CD_B2_A', 25, 'Pesquisar, analisar e organizar conteúdos digitais')", SQL.EmptyParam)
        SQL.X(BdItem.InovarMais, "insert into C_Modulo (fk_nivel, fk_disciplina, codigodesignativo, cargahoraria, designacao) values (" & pk_nivel & ", " & pk_disciplina & ", 'CD_B2_B', 25, 'Comunicar e interagir através de tecnologias digitais')", SQL.EmptyParam)
        SQL.X(BdItem.InovarMais, "insert into C_Modulo (fk_nivel, fk_disciplina, codigodesignativo, cargahoraria, designacao) values (" & pk_nivel & ", " & pk_disciplina & ", 'CD_B2_C', 25, 'Criar e editar conteúdos digitais')", SQL.EmptyParam)
        SQL.X(BdItem.InovarMais, "insert into C_Modulo (fk_nivel, fk_disciplina, codigodesignativo, cargahoraria, designacao) values (" & pk_nivel & ", " & pk_disciplina & ", 'CD_B2_D', 25, 'Proteger dispositivos e dados pessoais e identificar riscos para a saúde e meio ambiente')", SQL.EmptyParam)

        ' The B3 group has four modules at cargahoraria 50 each, 200 in total, under the same
        ' level and discipline keys.
        SQL.X(BdItem.InovarMais, "insert into C_Modulo (fk_nivel, fk_disciplina, codigodesignativo, cargahoraria, designacao) values (" & pk_nivel & ", " & pk_disciplina & ", 'CD_B3_A', 50, 'Analisar, organizar e recuperar conteúdos digitais')", SQL.EmptyParam)
        SQL.X(BdItem.InovarMais, "insert into C_Modulo (fk_nivel, fk_disciplina, codigodesignativo, cargahoraria, designacao) values (" & pk_nivel & ", " & pk_disciplina & ", 'CD_B3_B', 50, 'Comunicar e colaborar através de tecnologias digitais')", SQL.EmptyParam)
        SQL.X(BdItem.InovarMais, "insert into C_Modulo (fk_nivel, fk_disciplina, codigodesignativo, cargahoraria, designacao) values (" & pk_nivel & ", " & pk_disciplina & ", 'CD_B3_C', 50, 'Criar e editar conteúdos digitais em diferentes formatos')", SQL.EmptyParam)
        SQL.X(BdItem.InovarMais, "insert into C_Modulo (fk_nivel, fk_disciplina, codigodesignativo, cargahoraria, designacao) values (" & pk_nivel & ", " & pk_disciplina & ", 'CD_B3_D', 50, 'Proteger dispositivos, dados pessoais, saúde e meio ambiente')", SQL.EmptyParam)

        ' The A group has five modules, with CD_A_3 at 50 and the rest at 25, summing to 150; all
        ' thirteen modules share the single level and discipline read above.
        SQL.X(BdItem.InovarMais, "insert into C_Modulo (fk_nivel, fk_disciplina, codigodesignativo, cargahoraria, designacao) values (" & pk_nivel & ", " & pk_disciplina & ", 'CD_A_1', 25, 'Filtrar, analisar e recuperar conteúdos digitais')", SQL.EmptyParam)
        SQL.X(BdItem.InovarMais, "insert into C_Modulo (fk_nivel, fk_disciplina, codigodesignativo, cargahoraria, designacao) values (" & pk_nivel & ", " & pk_disciplina & ", 'CD_A_2', 25, 'Comunicar, partilhar e colaborar através de tecnologias digitais')", SQL.EmptyParam)
        SQL.X(BdItem.InovarMais, "insert into C_Modulo (fk_nivel, fk_disciplina, codigodesignativo, cargahoraria, designacao) values (" & pk_nivel & ", " & pk_disciplina & ", 'CD_A_3', 50, 'Criar e integrar conteúdos digitais em diferentes formatos')", SQL.EmptyParam)
        SQL.X(BdItem.InovarMais, "insert into C_Modulo (fk_nivel, fk_disciplina, codigodesignativo, cargahoraria, designacao) values (" & pk_nivel & ", " & pk_disciplina & ", 'CD_A_4', 25, 'Promover a privacidade e a segurança em ambientes digitais')", SQL.EmptyParam)
        SQL.X(BdItem.InovarMais, "insert into C_Modulo (fk_nivel, fk_disciplina, codigodesignativo, cargahoraria, designacao) values (" & pk_nivel & ", " & pk_disciplina & ", 'CD_A_5', 25, 'Resolver problemas técnicos em ambientes digitais')", SQL.EmptyParam)

        ' Three c_curso rows follow, with empty Niveis and zero flags. Like every insert in this
        ' method they are unconditional, so a second run duplicates them and also makes the key
        ' lookups above ambiguous.
        SQL.X(BdItem.InovarMais, "insert into c_curso (Designacao, Niveis, Profissional, Opcoes, NomeDisciplinaExtra, CargaHorariaDisciplinaExtra) values ('CCD - nível básico', '', 0, 0, '', 0)", SQL.EmptyParam)
        SQL.X(BdItem.InovarMais, "insert into c_curso (Designacao, Niveis, Profissional, Opcoes, NomeDisciplinaExtra, CargaHorariaDisciplinaExtra) values ('CCD - nível intermédio', '', 0, 0, '', 0)", SQL.EmptyParam)
        SQL.X(BdItem.InovarMais, "insert into c_curso (Designacao, Niveis, Profissional, Opcoes, NomeDisciplinaExtra, CargaHorariaDisciplinaExtra) values ('CCD - nível avançado', '', 0, 0, '', 0)", SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2021.001"
    End Function

End Class
End Namespace

Namespace LorroTix
''' <summary>
''' Update script for the MISI database at version 2017.001. Every statement targets BdItem.MISI,
''' which matches the Bd property.
''' </summary>
Class Misi_2017001
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MISI
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 9, 19, 14, 40, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' The table changes are written in ChildRun. Run only passes the school key on to
        ' MotherRun.
        MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)

        'TABELAS INICIAIS

        '(1) - Áreas de Formação
        'N/A

        '(2) - UFCD
        InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.MISI, "update Cursos_UFCD set Area = 'Eletricidade e Energia', Referencial = 'Eletricista de Instalações' where CodigoReferencia = '522060'; ", InovarMais.Core.SQL.EmptyParam)
        ' One call sends ten semicolon-separated statements, each limited to a single CodigoUFCD.
        ' REPLACE leaves names without the old spelling untouched, so a second run changes
        ' nothing. For 6044 the singular 'eléctrica' is replaced, which also rewrites a plural in
        ' the same name. Unit 6771 gets a fixed name instead.
        InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.MISI, "update Cursos_UFCD set ufcd = replace(ufcd, 'eléctricas', 'elétricas') where CodigoUFCD = '1191'; update Cursos_UFCD set ufcd = replace(ufcd, 'eléctricas', 'elétricas') where CodigoUFCD = '1192'; update Cursos_UFCD set ufcd = replace(ufcd, 'eléctricas', 'elétricas') where CodigoUFCD = '1193'; update Cursos_UFCD set ufcd = replace(ufcd, 'eléctricas', 'elétricas') where CodigoUFCD = '1194'; update Cursos_UFCD set ufcd = replace(ufcd, 'eléctricas', 'elétricas') where CodigoUFCD = '1197'; update Cursos_UFCD set ufcd = replace(ufcd, 'Pára', 'Para') where CodigoUFCD = '1198'; update Cursos_UFCD set ufcd = replace(ufcd, 'eléctrica', 'elétrica') where CodigoUFCD = '6044'; update Cursos_UFCD set ufcd = replace(ufcd, 'eléctricas', 'elétricas') where CodigoUFCD = '1200'; update Cursos_UFCD set ufcd = replace(ufcd, 'eléctricas', 'elétricas') where CodigoUFCD = '6768'; update Cursos_UFCD set ufcd = 'CAD – projeto de esquemas elétricos' where CodigoUFCD = '6771';", InovarMais.Core.SQL.EmptyParam)
        ' The area and referential text match what the first update wrote for reference 522060, so
        ' both new units agree with the corrected rows.
        CriaUFCD("6091", "Domótica - generalidades", 25, "522060", "522", "Eletricidade e Energia", "Eletricista de Instalações", 2)
        CriaUFCD("6040", "Noções de higiene e segurança no trabalho - eletricidade e letrónica", 25, "522060", "522", "Eletricidade e Energia", "Eletricista de Instalações", 2)

        '(3) - Disciplinas
        'N/A

        'TABELAS ENSINO UNIVERSITÁRIO (Licenciatura, Mestrado, Doutoramento, CTESP)
        '(4) - Classificação Área de Especialidade (Ensino)
        'N/A

        '(5) - Graus de Ensino
        'N/A

        '(6) - Designação Cursos
        'N/A

        'TABELAS ENSINO NÃO UNIVERSITÁRIO (CET, CEF, EFA, S&D) - DGES
        '(7) - Designação Cursos
        'N/A

        '(8) - Disciplinas
        'N/A

        '(9) - Unidade Curso
        'N/A

        '(10) - Duração Curso
        'N/A

        '(11) - Modelo Formação
        'N/A

        '(12) - Modelo Coordenação
        'N/A

        '(13) - Objetivo Curso
        'N/A

        '(14) - Componentes Formação
        'N/A

        '(15) - Componentes Técnica
        'N/A

        '(16) - Componentes Socio-Cultural
        'N/A

        'TABELAS ENSINO NÃO UNIVERSITÁRIO - DGEstE
        '(17) - Grupos Recrutamento 
        'N/A

        '(18) - Horários Tipo 
        'N/A

        '(19) - Componentes Curriculares 
        'N/A

        '(20) - Correspondência de Disciplinas por Nível de Ensino 
        'N/A

        '(21) - Correspondência de Grupo de Recrutamento com Dispensa Horário Letivo 
        'N/A

        '(22) - Departamentos
        'N/A

        '(23) - Estruturas SNIP
        'N/A

        '(24) - Modalidades Educativas de Educação Pré-escolar
        'N/A

        '(25) - Tipos de Ensino
        'N/A

        '(26) - Quadro Nacional de Qualificações
        'N/A
    End Sub

    Public Overrides Function Version() As String
        Return "2017.001"
    End Function

End Class
End Namespace

Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports LorroTix.GRH

Namespace LorroTix
''' <summary>
''' Upgrade for the Aluno database. It creates five music subjects and the CEF music course
''' curriculum with id 709.
''' </summary>
Class Regular_2012456
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Properties"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Aluno
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.456"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2024, 10, 31, 12, 50, 0)
        End Get
    End Property

#End Region 'Properties

#Region "Methods"

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        'Decreto-Lei 138/2012 | Despacho Normativo nº 4-B/2016
        'Decreto-Lei 55-C/2010 | Despacho 16221/2014 
        'Decreto-Lei 176/2012 | Despacho Normativo nº 7-C/2014 | Retificação nº 8/2014
        'Decreto-Lei nº 91/2013 | Portaria nº 226-B/2015 

        Dim pkCurso As Integer = 709
        ' The list stays empty and the same instance goes to every matrix row. The per-row load is
        ' the sixth argument instead (330, 220, 165 ...).
        Dim aecs As New List(Of Double)

        Dim tituloCurso As String = "Curso de Educação e Formação de Jovens na Área da Música"
        Dim portaria As String = "Portaria n.º 203-B/2024/1"
        ' The empty mencao and zero horasFormacao are passed unchanged to CriaCurriculosCEF.
        Dim mencao = ""
        Dim horasFormacao As Integer = 0

        'Disciplinas que não existem
        CriaDisciplina(1350, "Tecnologias da Música", "TM", "T.M.", 1, False)
        ' Subjects 1350–1354 are created with False as the last argument, whereas the theatre
        ' subjects in 2012427 pass True.
        CriaDisciplina(1351, "Formação Musical e Auditiva", "FMA", "F.M.A.", 1, False)
        CriaDisciplina(1352, "Introdução à Composição", "IC", "I.C.", 1, False)
        CriaDisciplina(1353, "Prática de Conjunto", "PC", "P.C.", 1, False)
        CriaDisciplina(1354, "Prática individual e de Naipe", "PIN", "P.I.N.", 1, False)

        ' Matrix rows are written only when CriaCurriculosCEF returns True. Otherwise the new
        ' subjects stay unlinked.
        If CriaCurriculosCEF(tituloCurso, mencao, horasFormacao, pkCurso, 16, 0, 1, 0, False, portaria) Then
            Const tipoDisciplinaSoci As String = "Sociocultural"

            'Disciplinas Não inclusivas para o calculo de arredondamento.
            CriaMatrizEDistribuicaoCurricular(pkCurso, 168, 0, tipoDisciplinaSoci, "", 330, aecs, 0)           'Português - Obrigatória
            CriaMatrizEDistribuicaoCurricular(pkCurso, 379, 0, tipoDisciplinaSoci, "", 330, aecs, 0)           'Matemática - Obrigatória
            CriaMatrizEDistribuicaoCurricular(pkCurso, 1022, 0, tipoDisciplinaSoci, "", 330, aecs, 0)          'Projetos Transdisciplinares - Obrigatória
            CriaMatrizEDistribuicaoCurricular(pkCurso, 1019, 0, tipoDisciplinaSoci, "", 330, aecs, 0)          'Informação e Comunicação Twin Trans - Obrigatória 
            'Línguas Estrangeiras
            CriaMatrizEDistribuicaoCurricular(pkCurso, 13, 21, tipoDisciplinaSoci, "Línguas Estrangeiras", 220, aecs, 0)       'Inglês
            ' Inglês carries 220 and the other three languages 165. All four share group "Línguas
            ' Estrangeiras" and second argument 21.
            CriaMatrizEDistribuicaoCurricular(pkCurso, 14, 21, tipoDisciplinaSoci, "Línguas Estrangeiras", 165, aecs, 0)      'Francês
            CriaMatrizEDistribuicaoCurricular(pkCurso, 15, 21, tipoDisciplinaSoci, "Línguas Estrangeiras", 165, aecs, 0)      'Alemão
            CriaMatrizEDistribuicaoCurricular(pkCurso, 16, 21, tipoDisciplinaSoci, "Línguas Estrangeiras", 165, aecs, 0)      'Espanhol
            'Ciencias Sociais e Humanas
            CriaMatrizEDistribuicaoCurricular(pkCurso, 29, 0, tipoDisciplinaSoci, "Ciências Sociais e Humanas", 165, aecs, 0) 'Geografia
            CriaMatrizEDistribuicaoCurricular(pkCurso, 30, 0, tipoDisciplinaSoci, "Ciências Sociais e Humanas", 165, aecs, 0) 'Filosofia
            ' Subject 1006 carries 82, the smallest load in this group.
            CriaMatrizEDistribuicaoCurricular(pkCurso, 1006, 0, tipoDisciplinaSoci, "Ciências Sociais e Humanas", 82, aecs, 0) 'MSI - Obrigatória
            'Outras disciplinas socio-cultural
            CriaMatrizEDistribuicaoCurricular(pkCurso, 5, 0, tipoDisciplinaSoci, "", 330, aecs, 0)           'História - Obrigatória
            'Ciencias Fisicas e Naturas
            CriaMatrizEDistribuicaoCurricular(pkCurso, 31, 0, tipoDisciplinaSoci, "Ciências Físicas e Naturais", 165, aecs, 0)       'Biologia e Geologia                
            CriaMatrizEDistribuicaoCurricular(pkCurso, 32, 0, tipoDisciplinaSoci, "Ciências Físicas e Naturais", 193, aecs, 0)       'Física e Química A                
            'Caberá ao IGEFE, na preparação dos percursos de dupla certificação, definir se qualquer das disciplinas do 3º ciclo do Ensino Básico terá a possibilidade de ser opcional ou obrigatória (pelo aluno, pela Escola)
            CriaMatrizEDistribuicaoCurricular(pkCurso, 20, 0, tipoDisciplinaSoci, "", 165, aecs, 0)                                   '[História da Cultura e das Artes]      Disciplina de Livre Opção da Escola - Leccionada em alguns anos.
            ' Type strings are passed verbatim ("Cientifica" without accent, "Técnico-artística"
            ' with). Keep the exact spelling when adding rows of the same type.
            CriaMatrizEDistribuicaoCurricular(pkCurso, 1350, 0, "Cientifica", "", 16, aecs, 0)                                        'Tecnologias da Música
            CriaMatrizEDistribuicaoCurricular(pkCurso, 1351, 0, "Cientifica", "", 187, aecs, 0)                                       'Formação Musical e Auditiva
            CriaMatrizEDistribuicaoCurricular(pkCurso, 1352, 0, "Cientifica", "", 17, aecs, 0)                                        'Introdução à Composição
            ' Subject 56 is reused here as Instrumento. It is not among the subjects created
            ' above.
            CriaMatrizEDistribuicaoCurricular(pkCurso, 56, 0, "Técnico-artística", "", 208, aecs, 0)                                  'Instrumento
            CriaMatrizEDistribuicaoCurricular(pkCurso, 1353, 0, "Técnico-artística", "", 297, aecs, 0)                                'Prática de Conjunto. | LECCIONADO POR UM GRUPO DE ALUNOS PARTILHANDO O MESMO INSTRUMENTO MUSICAL ou TIPO DE VOZ.
            CriaMatrizEDistribuicaoCurricular(pkCurso, 1354, 0, "Técnico-artística", "", 165, aecs, 0)                                'Prática individual e de Naipe.
            'Outras Disciplinas protegidas pela escola
            CriaMatrizEDistribuicaoCurricular(pkCurso, 12, 0, "", "", 108, aecs, 0)                                                     'Moral e Cidadania
        End If

    End Sub

#End Region 'Methods

End Class
End Namespace

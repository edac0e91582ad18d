Imports InovarMais.Core.Shared

Namespace LorroTix
''' <summary>
''' Adds the CEF course "Eletromecânico/a de Refrigeração e Climatização" in curricula A and B. Its
''' fixed keys 601 and 602 must not repeat keys used by other steps.
''' </summary>
Class Regular_2012259
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' The pkEscola argument is not used here. Every call gives the same rows whatever school key
    ''' arrives, and all the work happens in the single course routine below.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        Curso_EletromecanicoRefrigeracao()
    End Sub

    'Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais
    Private Sub Curso_EletromecanicoRefrigeracao()
        Dim pkPcaA As Integer = 601
        ' Curriculum B uses key 602 and passes 17 to CriaCurriculosCEF where A passes 16. All
        ' other arguments to that call match A's, so the two curricula differ only in those values
        ' and in the hours given to each row.
        Dim pkPcaB As Integer = 602

        ' Subjects 984–987 are created before either curriculum because both reference all four in
        ' their technological block.
        CriaDisciplina(984, "Equipamentos de Frio Doméstico e Desumidificadores", "Equip. Frio Dom. Desum.", "E.F.D.D.", 1, True)
        ' Each subject gets a full name, a short name and an abbreviation. The trailing 1 and True
        ' are the same for all four, so only the key and the text set one subject apart from
        ' another.
        CriaDisciplina(985, "Instalações de Frio Comercial", "Inst. Frio Com.", "I.F.C.", 1, True)
        CriaDisciplina(986, "Quadros Elétricos de Instalações de Frio", "Qua. Ele. Inst. Frio", "Q.E.I.F.", 1, True)
        CriaDisciplina(987, "Equipamentos de Ar Condicionado e Climatização", "Equip. Ar Cond. Clim.", "E.A.C.C.", 1, True)

        'PCA A 
        If CriaCurriculosCEF("Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", "Eletricidade e Energia", 12, pkPcaA, 16, 522062, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' One list instance goes to every call in this block, so anything a call adds to it is
            ' visible to the later calls.
            Dim disciplinaPredecessora As New List(Of Double)
            ' Rows for curriculum A are written only when CriaCurriculosCEF returns True. If it
            ' returns False, the whole block is skipped, but subjects 984–987 above have already
            ' been created anyway.
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinaPredecessora, 0)
            ' Subjects 13 to 16 are the only rows that pass 21 as the third argument. Every other
            ' row in both curricula passes 0 there, so a new row should copy whichever pattern
            ' matches its subject.
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinaPredecessora, 0)

            CriaMatrizEDistribuicaoCurricular(pkPcaA, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, disciplinaPredecessora, 0)
            ' Cidadania e Sociedade in A totals 192 + 30 + 96 = 318 hours across subjects 72, 73
            ' and 20.
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, disciplinaPredecessora, 0)
            ' Subject 73 is the only sociocultural row with the same hours, 30, in both curricula.
            ' Every other sociocultural subject has fewer hours in B.
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, disciplinaPredecessora, 0)

            CriaMatrizEDistribuicaoCurricular(pkPcaA, 65, 0, "Cientifica", "Ciências Aplicadas", 210, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 431, 0, "Cientifica", "Ciências Aplicadas", 123, disciplinaPredecessora, 0)

            ' Technological hours in A are 150 + 250 + 175 + 250 = 825.
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 984, 0, "Tecnológica", "Tecnologias Específicas", 150, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 985, 0, "Tecnológica", "Tecnologias Específicas", 250, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 986, 0, "Tecnológica", "Tecnologias Específicas", 175, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaA, 987, 0, "Tecnológica", "Tecnologias Específicas", 250, disciplinaPredecessora, 0)
        End If

        'PCA B
        If CriaCurriculosCEF("Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", "Eletricidade e Energia", 12, pkPcaB, 17, 522062, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' This is a new list for B, so nothing added during curriculum A carries over.
            Dim disciplinaPredecessora As New List(Of Double)
            ' B lists the same subjects as A in the same order, blocks and areas; only the hours
            ' change. For example, subject 4 drops from 192 in A to 45 here, and so do 13 to 16.
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinaPredecessora, 0)

            CriaMatrizEDistribuicaoCurricular(pkPcaB, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, disciplinaPredecessora, 0)
            ' Cidadania e Sociedade in B totals 21 + 30 + 30 = 81 hours, against 318 in A.
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, disciplinaPredecessora, 0)

            ' Scientific hours are 45 + 21 = 66 here, against 210 + 123 = 333 in A.
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 65, 0, "Cientifica", "Ciências Aplicadas", 45, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 431, 0, "Cientifica", "Ciências Aplicadas", 21, disciplinaPredecessora, 0)

            ' Unlike the other courses in these steps, B's technological hours differ from A's:
            ' 227 + 175 + 175 + 155 = 732, against 825.
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 984, 0, "Tecnológica", "Tecnologias Específicas", 227, disciplinaPredecessora, 0)
            ' Subject 984 is the only one with more hours in B, 227 against 150. Subject 986 keeps
            ' 175, while 985 and 987 drop by 75 and 95 hours.
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 985, 0, "Tecnológica", "Tecnologias Específicas", 175, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 986, 0, "Tecnológica", "Tecnologias Específicas", 175, disciplinaPredecessora, 0)
            CriaMatrizEDistribuicaoCurricular(pkPcaB, 987, 0, "Tecnológica", "Tecnologias Específicas", 155, disciplinaPredecessora, 0)
        End If
    End Sub

    ''' <summary>
    ''' The version string is the class name's digits 2012259 split as 2012.259. Another step should
    ''' not return the same value.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.259"
    End Function

    ''' <summary>
    ''' The interface entry point passes the school key straight to the base class's MotherRun and
    ''' does nothing else itself.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Names the database this step targets. The getter always returns BdItem.Galmelio, so the
    ''' value is the same on every read.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Galmelio
        End Get
    End Property

    ''' <summary>
    ''' A fixed timestamp, rebuilt on each read from constant parts, so every call returns an equal
    ''' value.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 10, 10, 17, 24, 00)
        End Get
    End Property


End Class
End Namespace

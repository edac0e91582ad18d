' Adds the training units of one course as a versioned update of the Inovar database. The class
' identifies itself through Bd, Version and CreatedOn, which it exposes for the IUpdateBD
' contract. Run passes the school key straight to the inherited MotherRun. The content lives in
' ChildRun, an override of a MisiHelper member, which makes 37 CriaUFCD calls. Every call shares
' the same area code, area name, course name and final argument, and differs only in unit code,
' title and third argument.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix
    ''' <summary>
    ''' Friend limits the class to its own assembly, so other code reaches it through IUpdateBD or
    ''' the MisiHelper base type.
    ''' </summary>
    Friend Class Misi_2019007
        Inherits MisiHelper

        Implements IUpdateBD

        ''' <summary>
        ''' Returns a constant, so this update always reports the same target database.
        ''' </summary>
        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Inovar
            End Get
        End Property

        ''' <summary>
        ''' Keep this string in step with the class name suffix (2019007 matching 2019.007), since
        ''' both identify this one update.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2019.007"
        End Function

        ''' <summary>
        ''' Returns a fixed timestamp rather than the current time, so every read of CreatedOn gives
        ''' the same value.
        ''' </summary>
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2019, 9, 18, 15, 0, 0)
            End Get
        End Property

        ''' <summary>
        ''' Meets the interface by handing the school key to the inherited MotherRun, with no logic
        ''' of its own at this entry point.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            Me.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Unit codes are passed as strings so that codes with leading zeros keep them: 0349, 0403
        ''' and 0704 would become 349, 403 and 704 if passed as numbers.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Every call repeats "727366", "727", the area name, the course name and the final 4.
            ' A change to any of these must be made on every line, or the units will be split
            ' across different values.
            CriaUFCD("10145", "Enquadramento do sector farmacêutico", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("10146", "O medicamento – formas farmacêuticas, vias de administração e o seu percurso no organismo", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("10147", "Reações adversas a medicamentos – farmacovigilância", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("10148", "Sistema imunitário – imunidade e defesas do organismo", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("10149", "Noções básicas do sistema nervoso e o aconselhamento na farmácia", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            ' This is one of three calls that pass 50 as the third argument instead of 25; the
            ' others are 3492 and 10166. Across all 37 calls that argument totals 34 × 25 + 3 × 50
            ' = 1000.
            CriaUFCD("10150", "Noções básicas do sistema respiratório e o aconselhamento na farmácia", 50, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("10151", "Noções básicas do sistema gastrointestinal e o aconselhamento na farmácia", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("10152", "Noções básicas do sistema cardiovascular e o aconselhamento na farmácia", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("10153", "Noções básicas do sistema reprodutor e o aconselhamento na farmácia", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("10154", "Noções básicas da pele e o aconselhamento na farmácia", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("10155", "Noções básicas sobre as principais alterações metabólicas e o aconselhamento na farmácia", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("10156", "Noções básicas sobre antibioterapia e o aconselhamento na farmácia", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("10157", "Procedimentos de receção, conferência e armazenamento de medicamentos e produtos de saúde", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("10158", "Procedimentos de controlo de existências e prazos de validade de medicamentos e produtos de saúde", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("10159", "Gestão do processo de encomendas de medicamentos e produtos de saúde", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("10160", "Gestão do processo de devoluções de medicamentos e produtos de saúde", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("10161", "Gestão de stocks da farmácia", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("10162", "Procedimentos de conferência de receituário", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            ' The title is built by concatenation with ChrW(&HAD) between the words, so the stored
            ' name holds that character rather than a typed dash. Any code that compares titles
            ' against this one must use the same character. 0704 and 3492 follow the same pattern.
            CriaUFCD("0349", "Ambiente, Segurança, Higiene e Saúde no Trabalho " & ChrW(&HAD) & " conceitos básicos", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("10163", "Boas práticas de segurança e saúde na farmácia", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("6570", "Abordagem geral de noções básicas de primeiros socorros", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("9832", "Fundamentos do marketing", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("2677", "Estratégias de marketing", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("0403", "Relacionamento interpessoal", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("5440", "Comunicação interpessoal e assertividade", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("4365", "Técnicas de venda", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("0704", "Atendimento " & ChrW(&HAD) & " técnicas de comunicação", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("5897", "Atendimento e venda presencial", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("3492", "Atendimento " & ChrW(&HAD) & " inglês técnico", 50, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("7266", "Gestão e tratamento de reclamações", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            ' The 10xxx series picks up again here after the general units, so codes are not in
            ' ascending order. The calls simply run in the written sequence, and nothing in this
            ' method relies on sorting.
            CriaUFCD("10164", "Protocolos de dispensa de medicamentos não sujeitos a receita médica", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("10165", "Técnicas de execução de determinações de parâmetros na farmácia", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("10166", "Sistemas Informáticos aplicados à atividade comercial na farmácia", 50, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("4651", "Gestão de stress e gestão de conflitos", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("6538", "Trabalho em equipa", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            CriaUFCD("4793", "Introdução à gestão da qualidade", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 
            ' This is the last unit of the batch. A new unit for this course needs the same
            ' trailing arguments to land in the same area and course.
            CriaUFCD("10167", "Boas práticas em farmácia", 25, "727366", "727", "Ciências Farmacêuticas", "Tècnico/a Auxiliar de Farmácia", 4) 'Tecnico Auxiliar de farmácia 

        End Sub

    End Class

End Namespace

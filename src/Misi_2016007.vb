' Registers a batch of curriculum rows by passing literal arguments to CriaUFCD inside ChildRun,
' while Run hands the school key to the inherited MotherRun. Version, Bd and CreatedOn satisfy
' IUpdateBD and return constants, so each read yields the same values. Every row has the same
' shape: a unit given by a four-digit code, a title and a 50 or 25 figure. It is paired with one
' qualification given by a six-digit code, a three-digit area code, an area name, a qualification
' name and a final 2 or 4.
Namespace LorroTix
Friend Class Misi_2016007
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Returns the class-name suffix written with a dot after the first four digits, as a fixed
    ''' string.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2016.007"
    End Function

    ''' <summary>
    ''' Reads the shared member BdItem.Bd, as the other Misi_ classes in this namespace also do.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Bd
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 9, 29, 14, 20, 0)
        End Get
    End Property

    ''' <summary>
    ''' Entry point required by IUpdateBD; it only forwards pkEscola to the base class's MotherRun
    ''' and issues no rows itself.
    ''' </summary>
    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    Overrides Sub ChildRun(pkEscola As Integer)

        ' Unit 7842 is attached here to ten different qualifications, one call per qualification.
        ' The fifth argument is always the first three digits of the fourth, e.g. "213005" gives
        ' "213".
        CriaUFCD("7842", "Técnicas de atendimento", 50, "213005", "213", "Áudiovisuais e Produção dos Media", "Operador/a de Fotografia", 2)

        CriaUFCD("7842", "Técnicas de atendimento", 50, "341024", "341", "Comércio", "Técnico/a Comercial", 4)

        CriaUFCD("7842", "Técnicas de atendimento", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("7842", "Técnicas de atendimento", 50, "341340", "341", "Comércio", "Técnico/a de Distribuição", 4)

        CriaUFCD("7842", "Técnicas de atendimento", 50, "541096", "541", "Indústrias Alimentares", "Operador/a de Preparação e Transformação de Produtos Cárneos", 2)

        CriaUFCD("7842", "Técnicas de atendimento", 50, "542265", "542", "Indústrias do Têxtil, Vestuário, Calçado e Couro", "Técnico/a de Fabrico Manual de Calçado", 4)

        CriaUFCD("7842", "Técnicas de atendimento", 50, "812185", "812", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)

        CriaUFCD("7842", "Técnicas de atendimento", 50, "812187", "812", "Turismo e Lazer", "Técnico/a de Agências de Viagens e Transportes", 4)

        CriaUFCD("7842", "Técnicas de atendimento", 50, "814250", "814", "Serviços Domésticos", "Técnico/a de Serviços Funerários", 4)

        CriaUFCD("7842", "Técnicas de atendimento", 50, "814251", "814", "Serviços Domésticos", "Agente Funerário", 2)

        ' From here the rows switch to other units. Qualification 341339 recurs for 8992, 8993,
        ' 8994, 8989 and 0415, so one qualification can receive several units and one unit several
        ' qualifications.
        CriaUFCD("8992", "Exposição/reposição", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("8993", "Serviço de apoio ao cliente", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("8994", "Marketing operacional", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("8994", "Marketing operacional", 25, "341340", "341", "Comércio", "Técnico/a de Distribuição", 4)

        CriaUFCD("8989", "Receção de mercadorias", 25, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("0415", "Prevenção de quebra das mercadorias", 50, "341026", "341", "Comércio", "Operador/a de Logística", 2)

        CriaUFCD("0415", "Prevenção de quebra das mercadorias", 50, "341029", "341", "Comércio", "Técnico/a de Logística", 4)

        CriaUFCD("0415", "Prevenção de quebra das mercadorias", 50, "341339", "341", "Comércio", "Operador/a de Distribuição", 2)

        CriaUFCD("0415", "Prevenção de quebra das mercadorias", 50, "341340", "341", "Comércio", "Técnico/a de Distribuição", 4)

    End Sub

End Class
End Namespace

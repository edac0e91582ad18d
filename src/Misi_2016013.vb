Imports InovarMais.Core


Namespace LorroTix
    ''' <summary>
    ''' Adds 33 occupation rows through one literal T-SQL batch rather than the CriaUFCD or
    ''' CriaNivelEnsino helpers, so the rows reach the table only as the text of that string, and
    ''' pkEscola plays no part in it. Names sit inside single quotes and none contains an
    ''' apostrophe. Any apostrophe added to a name must be written twice, as '', or it would end the
    ''' string early.
    ''' </summary>
    Friend Class Misi_2016013
        Inherits MisiHelper
        Implements IUpdateBD
        ''' <summary>
        ''' This is the same BdItem.Sdic that ChildRun passes to SQL.X, but ChildRun names the
        ''' member directly rather than reading this property, so the two must be changed together.
        ''' </summary>
        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Sdic
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2017, 1, 4, 18, 20, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            ' pkEscola goes to MotherRun unchanged. The batch in ChildRun is the same literal for
            ' any pkEscola.
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Each row keeps three links between its values. The third is the first two characters of
        ''' the code, as '13' for '1312' and '93' for '9321'. The fifth is the fourth written as
        ''' text, as 244 and '244'. The rows run in ascending code order. With no column list, every
        ''' VALUES tuple binds to the table's columns by position alone, so a change to the table's
        ''' column order changes which column each value lands in.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Unlike 2016.014, no existence check runs before this batch. The 33 INSERTs use the
            ' same positional five-column layout, for example '1312', name, '13', 244, '244'. The
            ' fourth value does not follow the code order: '3115' gets 358 while '3122' gets 4, so
            ' it cannot be derived from the code. Some names end with a space, such as 'Analista
            ' em gestão e organização ', and that space is stored as part of the name.
            Dim sqlText As String = "INSERT [dbo].[Profissao_MISI] VALUES ('1312', 'Directores de produção na pesca e aquicultura', '13', 244, '244');INSERT [dbo].[Profissao_MISI] VALUES ('2141', 'Engenheiro industrial e de produção', '21', 270, '270');INSERT [dbo].[Profissao_MISI] VALUES ('2143', 'Engenheiro do ambiente', '21', 272, '272');INSERT [dbo].[Profissao_MISI] VALUES ('2212', 'Médicos especializados', '22', 287, '287');INSERT [dbo].[Profissao_MISI] VALUES ('2222', 'Enfermeiro especialista em saúde materna e obstétrica', '22', 289, '289');INSERT [dbo].[Profissao_MISI] VALUES ('2320', 'Professor dos ensinos, tecnológico, artístico e profissional', '23', 302, '302');INSERT [dbo].[Profissao_MISI] VALUES ('2412', 'Consultor financeiro e de investimentos', '24', 314, '314');INSERT [dbo].[Profissao_MISI] VALUES ('2421', 'Analista em gestão e organização ', '24', 316, '316');INSERT [dbo].[Profissao_MISI] VALUES ('2431', 'Especialista em publicidade e marketing ', '24', 320, '320');INSERT [dbo].[Profissao_MISI] VALUES ('2432', 'Especialista em relações públicas', '24', 321, '321');INSERT [dbo].[Profissao_MISI] VALUES ('3115', 'Técnicos e inspectores de mecânica ', '31', 358, '358');INSERT [dbo].[Profissao_MISI] VALUES ('3122', 'Encarregado da indústria transformadora', '31', 4, '4');INSERT [dbo].[Profissao_MISI] VALUES ('3123', 'Encarregado da construção ', '31', 5, '5');INSERT [dbo].[Profissao_MISI] VALUES ('3132', 'Técnicos de operação de incineradores e de instalações de tratamento de água ', '31', 7, '7');INSERT [dbo].[Profissao_MISI] VALUES ('3133', 'Técnico de controlo de instalações da indústria química', '31', 8, '8');INSERT [dbo].[Profissao_MISI] VALUES ('3142', 'Técnicos da agricultura e da produção animal', '31', 13, '13');INSERT [dbo].[Profissao_MISI] VALUES ('3412', 'Técnico de nível intermédio de apoio social', '34', 62, '62');INSERT [dbo].[Profissao_MISI] VALUES ('3422', 'Treinadores, instrutores e árbitros, de desportos', '34', 65, '65');INSERT [dbo].[Profissao_MISI] VALUES ('3423', 'Instrutores e monitores de actividade física e recreação ', '34', 66, '66');INSERT [dbo].[Profissao_MISI] VALUES ('3432', 'Decorador', '34', 68, '68');INSERT [dbo].[Profissao_MISI] VALUES ('3433', 'Técnicos de galerias, bibliotecas, arquivos e museus', '34', 69, '69');INSERT [dbo].[Profissao_MISI] VALUES ('3434', 'Chefe de cozinha', '34', 70, '70');INSERT [dbo].[Profissao_MISI] VALUES ('4222', 'Empregado dos centros de chamadas', '42', 87, '87');INSERT [dbo].[Profissao_MISI] VALUES ('5132', 'Empregado de bar', '51', 112, '112');INSERT [dbo].[Profissao_MISI] VALUES ('5151', 'Encarregado de limpeza e de trabalhos domésticos em escritórios, hotéis e outros estabelecimentos', '51', 115, '115');INSERT [dbo].[Profissao_MISI] VALUES ('5162', 'Pessoal de companhia e ajudantes de quarto', '51', 119, '119');INSERT [dbo].[Profissao_MISI] VALUES ('7111', 'Construtor de casas rudimentares', '71', 165, '165');INSERT [dbo].[Profissao_MISI] VALUES ('7214', 'Preparador e montador de estruturas metálicas', '72', 184, '184');INSERT [dbo].[Profissao_MISI] VALUES ('8159', 'Outros operadores de máquinas para o fabrico de produtos têxteis, de pele com pêlo e couro', '81', 388, '388');INSERT [dbo].[Profissao_MISI] VALUES ('9212', 'Trabalhador não qualificado da produção animal', '92', 417, '417');INSERT [dbo].[Profissao_MISI] VALUES ('9213', 'Trabalhador não qualificado da agricultura e produção animal combinadas ', '92', 418, '418');INSERT [dbo].[Profissao_MISI] VALUES ('9313', 'Trabalhador não qualificado da construção de edifícios ', '93', 424, '424');INSERT [dbo].[Profissao_MISI] VALUES ('9321', 'Embalador manual da indústria transformadora', '93', 425, '425');"
            ' The statements are joined by semicolons into one string and sent in a single call,
            ' with no parameters.
            SQL.X([Shared].BdItem.Sdic, sqlText, SQL.EmptyParam)

        End Sub

        Public Overrides Function Version() As String
            ' The dotted form of the class-name suffix 2016013. This is the only file here whose
            ' rows are written as SQL text.
            Return "2016.013"
        End Function

    End Class
End Namespace

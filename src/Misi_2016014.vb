' Update step for the Sdic database, tagged version 2016.014, that adds 31 occupation rows to
' Profissao_MISI. ChildRun first queries for CodProf '3321' through SQL.Q and stops if any row
' comes back. Otherwise it sends one batch of INSERT statements to SQL.X. Run forwards the school
' key to the base class's MotherRun, and the inserts do not use that key.
Imports InovarMais.Core


Namespace LorroTix
    Friend Class Misi_2016014
        Inherits MisiHelper
        Implements IUpdateBD
        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Sdic
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2017, 2, 10, 18, 20, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' If CodProf '3321', the first code in the batch below, already exists, the whole
            ' update returns without inserting anything. Of the other 30 codes, only 3434, 5132 and
            ' 2212, which 2016.013 inserts too, are looked up, each by its own INSERT.
            Dim dt As DataTable = SQL.Q([Shared].BdItem.Sdic, "SELECT * FROM Profissao_MISI WHERE CodProf = '3321'", SQL.EmptyParam)
            ' An empty result means '3321' is absent, and then the 31 INSERTs below run together.
            If dt.Rows.Count > 0 Then
                ' Skipping on '3321' alone makes later runs of this step add nothing. The whole
                ' batch is sent only when that code is missing, so repeat runs cannot duplicate
                ' the rows through this path.
                Return
            End If

            ' Each VALUES list fills five columns by position: the code, the name, a two-character
            ' group equal to the code's first two digits, an integer, and that same integer as
            ' text. For example, '3321' gives '33', 42 and '42'. The integers rise along the list
            ' from 42 to 431. No column list is given, so the batch depends on the table's column
            ' order matching these positions.
            Dim sqlInsert As String = "INSERT dbo.Profissao_MISI VALUES ('3321', 'Agente de seguros', '33', 42, '42'); INSERT dbo.Profissao_MISI VALUES ('3353', 'Agente de serviços da segurança social', '33', 57, '57'); INSERT dbo.Profissao_MISI VALUES ('3431', 'Fotógrafo', '34', 67, '67'); IF NOT EXISTS (SELECT 1 FROM dbo.Profissao_MISI WHERE CodProf = '3434') INSERT dbo.Profissao_MISI VALUES ('3434', 'Chefe de cozinha', '34', 70, '70'); INSERT dbo.Profissao_MISI VALUES ('4132', 'Operador de registo de dados', '41', 81, '81'); IF NOT EXISTS (SELECT 1 FROM dbo.Profissao_MISI WHERE CodProf = '5132') INSERT dbo.Profissao_MISI VALUES ('5132', 'Empregado de bar', '51', 112, '112'); INSERT dbo.Profissao_MISI VALUES ('5142', 'Esteticistas e trabalhadores similares', '51', 114, '114'); INSERT dbo.Profissao_MISI VALUES ('5169', 'Outros trabalhadores dos serviços pessoais, n.e.', '51', 123, '123'); INSERT dbo.Profissao_MISI VALUES ('5222', 'Encarregado de loja (estabelecimento)', '52', 127, '127'); INSERT dbo.Profissao_MISI VALUES ('5230', 'Operadores de caixa e venda de bilhetes', '52', 129, '129'); INSERT dbo.Profissao_MISI VALUES ('5242', 'Demonstrador', '52', 131, '131'); INSERT dbo.Profissao_MISI VALUES ('7112', 'Pedreiro, calceteiro e assentador de refractários', '71', 166, '166'); INSERT dbo.Profissao_MISI VALUES ('7114', 'Trabalhadores de betão armado e similares', '71', 168, '168'); INSERT dbo.Profissao_MISI VALUES ('7124', 'Trabalhador qualificado em isolamentos acústicos e térmicos', '71', 174, '174'); INSERT dbo.Profissao_MISI VALUES ('7131', 'Pintores de construções e trabalhadores similares', '71', 178, '178'); INSERT dbo.Profissao_MISI VALUES ('7412', 'Electromecânico, electricista e instalador de máquinas e equipamentos eléctricos', '74', 207, '207'); INSERT dbo.Profissao_MISI VALUES ('7421', 'Mecânico e reparador de equipamentos electrónicos', '74', 209, '209'); INSERT dbo.Profissao_MISI VALUES ('1120', 'Director geral e gestor executivo, de empresas', '11', 235, '235'); INSERT dbo.Profissao_MISI VALUES ('1221', 'Directores de vendas e marketing', '12', 240, '240'); INSERT dbo.Profissao_MISI VALUES ('1222', 'Directores de publicidade e de relações públicas', '12', 241, '241'); INSERT dbo.Profissao_MISI VALUES ('1439', 'Director e gerente de outros serviços, n.e.', '14', 261, '261'); IF NOT EXISTS (SELECT 1 FROM dbo.Profissao_MISI WHERE CodProf = '2212') INSERT dbo.Profissao_MISI VALUES ('2212', 'Médicos especializados', '22', 287, '287'); INSERT dbo.Profissao_MISI VALUES ('2352', 'Professor do ensino especial', '23', 307, '307'); INSERT dbo.Profissao_MISI VALUES ('2422', 'Especialista em políticas da administração', '24', 317, '317'); INSERT dbo.Profissao_MISI VALUES ('2635', 'Especialista do trabalho social', '26', 342, '342'); INSERT dbo.Profissao_MISI VALUES ('8154', 'Operador de máquinas de branquear, tingir e limpar, tecidos e outros têxteis', '81', 384, '384'); INSERT dbo.Profissao_MISI VALUES ('8212', 'Montador de equipamentos eléctricos e electrónicos', '82', 397, '397'); INSERT dbo.Profissao_MISI VALUES ('8331', 'Motoristas de autocarros e guarda-freios de eléctricos', '83', 403, '403'); INSERT dbo.Profissao_MISI VALUES ('8332', 'Motorista de veículos pesados de mercadorias', '83', 404, '404'); INSERT dbo.Profissao_MISI VALUES ('9111', 'Trabalhador de limpeza em casas particulares', '91', 410, '410'); INSERT dbo.Profissao_MISI VALUES ('9411', 'Preparador de refeições rápidas', '94', 431, '431'); "
            ' The batch is a single string with statements separated by semicolons, sent with
            ' SQL.EmptyParam. Every value is a literal inside the text.
            SQL.X([Shared].BdItem.Sdic, sqlInsert, SQL.EmptyParam)

        End Sub

        ''' <summary>
        ''' The version string matches the digits in the class name: 2016014 becomes "2016.014". The
        ''' same holds for every step class in this set.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2016.014"
        End Function

    End Class
End Namespace

' Reworks V_LinhaMatriculaModuloVocacional in BD_2. Two new columns, Nota and DataNota, are added
' first, and then 36 per-period grade columns are dropped. No data is copied from the old columns
' to the new ones before the drops. Run defers to the inherited MotherRun, and every change goes
' through the inherited CriaCampo and EliminaCampo.
Imports InovarMais.Core.[Shared]

Namespace LorroTix

#Region "Atualizações para Cadeia Nacional"

#Region "Atualização 2013-10-21"

    Friend Class Regular_2012125
        Inherits RegularHelper : Implements IUpdateBD
        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BD_2
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2013, 10, 21, 18, 44, 0)
            End Get
        End Property

        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' The drops follow a fixed grid of periods 1P, 2P and 3P. Each period has four variants
        ''' (plain, Proposta, Intercalar, IntercalarProposta), and each variant has a grade, a
        ''' Descricao and a Positiva column, giving 3 × 4 × 3 = 36 calls.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            'Criar os novos campos na tabela de linhas matrícula modulo vocacional
            CriaCampo("Nota", "V_LinhaMatriculaModuloVocacional", BDs.DataType.VARCHAR_50, "''")
            ' Nota gets the text '' (an empty SQL string literal) as its last argument, while
            ' DataNota gets Nothing.
            CriaCampo("DataNota", "V_LinhaMatriculaModuloVocacional", BDs.DataType.DATETIME, Nothing)

            'Remover as configurações associadas ao planos modulares (36 campos)

            EliminaCampo("Nota1P", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota1PDescricao", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota1PPositiva", "V_LinhaMatriculaModuloVocacional")

            ' Each block of three shares one suffix. A name typed differently would leave that
            ' column in place, so edits must keep the grade, Descricao and Positiva names aligned.
            EliminaCampo("Nota1PProposta", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota1PDescricaoProposta", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota1PPositivaProposta", "V_LinhaMatriculaModuloVocacional")

            EliminaCampo("Nota1PIntercalar", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota1PDescricaoIntercalar", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota1PPositivaIntercalar", "V_LinhaMatriculaModuloVocacional")

            EliminaCampo("Nota1PIntercalarProposta", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota1PDescricaoIntercalarProposta", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota1PPositivaIntercalarProposta", "V_LinhaMatriculaModuloVocacional")

            ' Period 2 repeats the same four blocks as period 1, with 2P in place of 1P.
            EliminaCampo("Nota2P", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota2PDescricao", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota2PPositiva", "V_LinhaMatriculaModuloVocacional")

            EliminaCampo("Nota2PProposta", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota2PDescricaoProposta", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota2PPositivaProposta", "V_LinhaMatriculaModuloVocacional")

            EliminaCampo("Nota2PIntercalar", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota2PDescricaoIntercalar", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota2PPositivaIntercalar", "V_LinhaMatriculaModuloVocacional")

            EliminaCampo("Nota2PIntercalarProposta", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota2PDescricaoIntercalarProposta", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota2PPositivaIntercalarProposta", "V_LinhaMatriculaModuloVocacional")

            ' Period 3 closes the grid, and its IntercalarProposta block holds the last of the 36
            ' drops.
            EliminaCampo("Nota3P", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota3PDescricao", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota3PPositiva", "V_LinhaMatriculaModuloVocacional")

            EliminaCampo("Nota3PProposta", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota3PDescricaoProposta", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota3PPositivaProposta", "V_LinhaMatriculaModuloVocacional")

            EliminaCampo("Nota3PIntercalar", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota3PDescricaoIntercalar", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota3PPositivaIntercalar", "V_LinhaMatriculaModuloVocacional")

            EliminaCampo("Nota3PIntercalarProposta", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota3PDescricaoIntercalarProposta", "V_LinhaMatriculaModuloVocacional")
            EliminaCampo("Nota3PPositivaIntercalarProposta", "V_LinhaMatriculaModuloVocacional")

        End Sub

        Public Overrides Function Version() As String
            Return "2012.125"
        End Function
    End Class

#End Region

#End Region

End Namespace

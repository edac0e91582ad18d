' Defines update step 2012.112 for the Regular database. It describes four V_ tables as
' dictionaries from column name to SQL type string and passes each one to CriaTabela. It then
' passes one INT column for P_ProfessorSumario to CriaCampo. Next it calls CriaCurriculoOficial
' twice, and each call's block of CriaMatrizEDistribuicaoCurricular calls runs only when that call
' returns True. Run hands the school key to the inherited MotherRun, while ChildRun is this step's
' override holding the work itself.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions


Namespace LorroTix

    Friend Class Regular_2012112 : Inherits RegularHelper : Implements IUpdateBD


        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Regular
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                ' The timestamp is a fixed literal rather than the current time, so CreatedOn
                ' gives the same value on every run.
                Return New Date(2013, 9, 3, 20, 32, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Keys are column names and values are SQL type strings. A duplicate key in a
            ' collection initializer makes Dictionary throw ArgumentException when it is built.
            Dim ModuloVocacional As New Dictionary(Of String, String) From {
                {"Cod", "VARCHAR(50)"},
                {"Numero", "INT"},
                {"Descricao", "VARCHAR(250)"}
            }

            Dim MatrizModuloVocacional As New Dictionary(Of String, String) From {
                {"FK_ModuloVocacional", "INT"},
                {"FK_MatrizCurricular", "INT"}
            }

            Dim LinhaMatriculaModuloVocacional As New Dictionary(Of String, String) From {
                {"FK_LinhaMatricula", "INT"},
                {"FK_Situacao", "INT"},
                {"FK_ModuloVocacional", "INT"},
                {"DataSituacao", "DATETIME"}
            }
            ' Each pass of the loop adds thirteen columns with i put in place of {0}. For i = 2
            ' this gives Nota2P, FK_Alinea2P and so on, so the table ends with 4 + 3 × 13 = 43
            ' columns. The names differ from one pass to the next because of i, so Add never meets
            ' a key that is already there.
            For i = 1 To 3
                LinhaMatriculaModuloVocacional.Add("Nota{0}P".FormatWith(i), "VARCHAR(50)")
                LinhaMatriculaModuloVocacional.Add("Nota{0}PDescricao".FormatWith(i), "VARCHAR(250)")
                LinhaMatriculaModuloVocacional.Add("Nota{0}PPositiva".FormatWith(i), "BIT")
                LinhaMatriculaModuloVocacional.Add("FK_Alinea{0}P".FormatWith(i), "INT")
                LinhaMatriculaModuloVocacional.Add("Nota{0}PProposta".FormatWith(i), "VARCHAR(50)")
                LinhaMatriculaModuloVocacional.Add("Nota{0}PDescricaoProposta".FormatWith(i), "VARCHAR(250)")
                LinhaMatriculaModuloVocacional.Add("Nota{0}PPositivaProposta".FormatWith(i), "BIT")
                LinhaMatriculaModuloVocacional.Add("Nota{0}PIntercalar".FormatWith(i), "VARCHAR(50)")
                LinhaMatriculaModuloVocacional.Add("Nota{0}PDescricaoIntercalar".FormatWith(i), "VARCHAR(250)")
                LinhaMatriculaModuloVocacional.Add("Nota{0}PPositivaIntercalar".FormatWith(i), "BIT")
                LinhaMatriculaModuloVocacional.Add("Nota{0}PIntercalarProposta".FormatWith(i), "VARCHAR(50)")
                LinhaMatriculaModuloVocacional.Add("Nota{0}PDescricaoIntercalarProposta".FormatWith(i), "VARCHAR(250)")
                LinhaMatriculaModuloVocacional.Add("Nota{0}PPositivaIntercalarProposta".FormatWith(i), "BIT")
            Next

            ' Total1P to Total3P match the three i values used for the Nota columns above.
            Dim ContagemFaltaModuloVocacional As New Dictionary(Of String, String) From {
                {"FK_LinhaMatriculaModulo", "INT"},
                {"FK_TipoFalta", "INT"},
                {"Total1P", "INT"},
                {"Total2P", "INT"},
                {"Total3P", "INT"}
            }

            ' Every table is built from its dictionary in the same way, and each call passes an
            ' empty string as the third argument.
            CriaTabela("V_ModuloVocacional", ModuloVocacional, "")
            CriaTabela("V_MatrizModuloVocacional", MatrizModuloVocacional, "")
            CriaTabela("V_LinhaMatriculaModuloVocacional", LinhaMatriculaModuloVocacional, "")
            CriaTabela("V_ContagemFaltaModuloVocacional", ContagemFaltaModuloVocacional, "")

            ' The column is passed with Nothing as its last argument, while 2012119 passes a value
            ' in that position.
            CriaCampo("FK_ModuloVocacional", "P_ProfessorSumario", "INT", Nothing)

            ' The first argument of every call in this block repeats 374, the fifth argument of
            ' CriaCurriculoOficial. If that call returns False, the whole block is skipped and no
            ' matrix rows are added for 374.
            If CriaCurriculoOficial("Vocacional - 2º Ciclo", "Portaria n.º 292-A/2012", 28, 2, 374, False, 0, 0) Then
                ' In every call here the sixth argument and the single element of the array carry
                ' the same number, for example 135 and {135}.
                CriaMatrizEDistribuicaoCurricular(374, 168, 0, "Geral", "", 135, {135}, 2)
                CriaMatrizEDistribuicaoCurricular(374, 5, 0, "Geral", "", 135, {135}, 2)
                CriaMatrizEDistribuicaoCurricular(374, 13, 21, "Geral", "", 65, {65}, 2)
                CriaMatrizEDistribuicaoCurricular(374, 20, 0, "Geral", "", 65, {65}, 2)
                CriaMatrizEDistribuicaoCurricular(374, 29, 0, "Complementar", "", 130, {130}, 2)
                CriaMatrizEDistribuicaoCurricular(374, 30, 0, "Complementar", "", 130, {130}, 2)
                CriaMatrizEDistribuicaoCurricular(374, 31, 0, "Complementar", "", 130, {130}, 2)
            End If

            ' This block follows the same pattern for 375 with eleven disciplines. The disciplines
            ' passed with a nonzero third argument (22 or 24) differ from those used for 374.
            If CriaCurriculoOficial("Vocacional - 3º Ciclo", "Portaria n.º 292-A/2012", 29, 2, 375, False, 0, 0) Then
                CriaMatrizEDistribuicaoCurricular(375, 168, 0, "Geral", "", 110, {110}, 2)
                CriaMatrizEDistribuicaoCurricular(375, 5, 0, "Geral", "", 110, {110}, 2)
                CriaMatrizEDistribuicaoCurricular(375, 13, 22, "Geral", "", 65, {65}, 2)
                CriaMatrizEDistribuicaoCurricular(375, 20, 0, "Geral", "", 65, {65}, 2)
                CriaMatrizEDistribuicaoCurricular(375, 29, 0, "Complementar", "", 180, {180}, 2)
                CriaMatrizEDistribuicaoCurricular(375, 30, 0, "Complementar", "", 180, {180}, 2)
                CriaMatrizEDistribuicaoCurricular(375, 31, 0, "Complementar", "", 180, {180}, 2)
                CriaMatrizEDistribuicaoCurricular(375, 431, 0, "Complementar", "", 180, {180}, 2)
                CriaMatrizEDistribuicaoCurricular(375, 14, 24, "Complementar", "", 180, {180}, 2)
                CriaMatrizEDistribuicaoCurricular(375, 15, 24, "Complementar", "", 180, {180}, 2)
                CriaMatrizEDistribuicaoCurricular(375, 16, 24, "Complementar", "", 180, {180}, 2)
            End If
        End Sub

        ''' <summary>
        ''' Version returns this step's identifier, which matches the class name suffix.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2012.112"
        End Function
    End Class

End Namespace

' Four schema and data updates for the BdGiae database, each a class that inherits RegularHelper
' and implements IUpdateBD. Each class exposes its target database, a fixed creation timestamp and
' a version string. Its Run passes the school key straight to the inherited MotherRun. The actual
' changes sit in each ChildRun override, which is not called from this file. These overrides add
' columns through CriaCampo, create curriculum rows, or run raw SQL through Q. The classes share
' no state with one another, and their version strings rise from 2012.215 to 2012.218.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix

#Region "2012.215"

    ''' <summary>
    ''' Adds three BIT columns to M_Matricula; the version string 2012.215 matches the enclosing
    ''' region label.
    ''' </summary>
    Class Regular_2012215
        Inherits RegularHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Every class in this file returns this same database, but their ChildRun Q calls name
        ''' BdItem.BdGiae explicitly rather than reading this property.
        ''' </summary>
        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BdGiae ''//<- "aqui qual o bd deve ser corrido"
            End Get
        End Property

        ''' <summary>
        ''' Builds a new Date from fixed literals on each call, so the value is identical across
        ''' runs.
        ''' </summary>
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2015, 5, 25, 22, 19, 0) ''//<- "ENTER DATE AND TIME OF CREATION"
            End Get
        End Property

        ''' <summary>
        ''' No ChildRun in this file reads pkEscola; it is only forwarded to the base class.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Each call passes the column name, then the table, then the type, with Nothing as the
            ' fourth argument in every call of this file.
            CriaCampo("AutorizaSairAcompanhado", "M_Matricula", BDs.DataType.BIT, Nothing)
            CriaCampo("AutorizaSairFuros", "M_Matricula", BDs.DataType.BIT, Nothing)
            CriaCampo("AutorizaSairIntervalos", "M_Matricula", BDs.DataType.BIT, Nothing)
        End Sub

        Public Overrides Function Version() As String
            Return "2012.215" ''//<- "CORRECT VERSION"
        End Function
    End Class

#End Region

#Region "2012.216"

    ''' <summary>
    ''' Creates an official curriculum with its subject matrix, then narrows the year ranges of
    ''' existing courses.
    ''' </summary>
    Class Regular_2012216
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BdGiae ''//<- "aqui qual o bd deve ser corrido"
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2015, 6, 5, 9, 33, 0) ''//<- "ENTER DATE AND TIME OF CREATION"
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' The matrix rows are added only when CriaCurriculoOficial returns True. On False the
            ' whole block is skipped, while the UPDATE statements below still run. The fifth
            ' argument, 521, is the same value every following call passes as its first argument.
            If CriaCurriculoOficial("1º Ciclo Ensino Básico", "Decreto Lei Nº 176/2014", 2, 5, 521, False, 2015, 0) Then

                ' Each call passes a four-element array of values, and the 1.5 entries further
                ' down show the arrays may hold fractions. The last argument is 1 in the first
                ' three calls and False in the other five.
                CriaMatrizEDistribuicaoCurricular(521, 168, 0, "", "", 0, {7, 7, 7, 7}, 1)
                CriaMatrizEDistribuicaoCurricular(521, 13, 22, "", "", 0, {0, 0, 2, 2}, 1)
                CriaMatrizEDistribuicaoCurricular(521, 5, 0, "", "", 0, {7, 7, 7, 7}, 1)
                CriaMatrizEDistribuicaoCurricular(521, 6, 0, "", "", 0, {3, 3, 3, 3}, False)
                CriaMatrizEDistribuicaoCurricular(521, 521, 0, "", "", 0, {3, 3, 3, 3}, False)
                CriaMatrizEDistribuicaoCurricular(521, 381, 0, "", "", 0, {1.5, 1.5, 1.5, 1.5}, False)
                CriaMatrizEDistribuicaoCurricular(521, 522, 0, "", "", 0, {1, 1, 1, 1}, False)
                CriaMatrizEDistribuicaoCurricular(521, 12, 0, "", "", 0, {1, 1, 1, 1}, False)

            End If

            'corrigir os existentes
            Q(BdItem.BdGiae, "UPDATE C_Curso SET AnoLectivoInicio = 2012, AnoLectivoFim = 2014, ModifiedOn = GETDATE(), ModifiedBy = '" & Replace(By(), "'", "''") & "' WHERE Codigo_Interno = 275", EmptyParam)
            ' Like the statement above, these UPDATEs build SQL by concatenation. Replace doubles
            ' any single quote in By() so it stays inside the quoted ModifiedBy literal.
            ' EmptyParam is passed because the strings hold no parameters. The two statements
            ' differ only in Nome, catching courses stored under either name for the 6/2001
            ' decree. Both close the range at 2014, one below the 2015 passed to the new
            ' curriculum.
            Q(BdItem.BdGiae, "UPDATE C_Curso SET AnoLectivoInicio = 2001, AnoLectivoFim = 2014, ModifiedOn = GETDATE(), ModifiedBy = '" & Replace(By(), "'", "''") & "' WHERE Nome = '1º Ciclo Ensino Básico' AND DecretoLei = 'Decreto Lei Nº 6/2001' AND FK_NivelEnsino = 2 AND CursoOficial <> 0", EmptyParam)
            Q(BdItem.BdGiae, "UPDATE C_Curso SET AnoLectivoInicio = 2001, AnoLectivoFim = 2014, ModifiedOn = GETDATE(), ModifiedBy = '" & Replace(By(), "'", "''") & "' WHERE Nome = 'Curso 1º Ciclo Ensino Básico' AND DecretoLei = 'Decreto Lei Nº 6/2001' AND FK_NivelEnsino = 2 AND CursoOficial <> 0", EmptyParam)
        End Sub

        Public Overrides Function Version() As String
            Return "2012.216" ''//<- "CORRECT VERSION"
        End Function
    End Class

#End Region

#Region "2012.217"

    ''' <summary>
    ''' Sets the hour load of two disciplines within one course to 7.
    ''' </summary>
    Class Regular_2012217
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BdGiae ''//<- "aqui qual o bd deve ser corrido"
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2015, 6, 9, 9, 33, 0) ''//<- "ENTER DATE AND TIME OF CREATION"
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The UPDATE ... FROM joins course to matrix to distribution rows, keeping only course
            ' Codigo_Interno 278 and disciplines 203 or 186. The CargaHoraria <> 7 filter skips
            ' rows already at 7, so running it a second time changes nothing.
            Q(BdItem.BdGiae, "update C_DistribuicaoCurricular set CargaHoraria = 7 from C_Curso join C_MatrizCurricular on PK_Curso = FK_Curso join C_DistribuicaoCurricular on PK_MatrizCurricular = FK_MatrizCurricular where Codigo_Interno = 278 and FK_Disciplina in (203, 186) and CargaHoraria <> 7", EmptyParam)
        End Sub

        Public Overrides Function Version() As String
            Return "2012.217" ''//<- "CORRECT VERSION"
        End Function
    End Class

#End Region


#Region "2012.218"

    ''' <summary>
    ''' Adds the same sibling, intended-school and moral fields to four renewal tables.
    ''' </summary>
    Class Regular_2012218
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BdGiae ''//<- "aqui qual o bd deve ser corrido"
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2015, 6, 15, 12, 18, 0) ''//<- "ENTER DATE AND TIME OF CREATION"
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' M_RenovacaoMatricula gets ten columns: the shared set plus LEIEscolaPretendida and
            ' LEIIEscolaPretendida as INT, and no CursoPretendido.
            CriaCampo("TemIrmaosNasEscolasPretendidas", "M_RenovacaoMatricula", BDs.DataType.BIT, Nothing)
            CriaCampo("NomeEscolaIrmaoFrequenta", "M_RenovacaoMatricula", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("NomeIrmao", "M_RenovacaoMatricula", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("AnoEscolaridadeIrmao", "M_RenovacaoMatricula", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("IdadeIrmao", "M_RenovacaoMatricula", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("LEIEscolaPretendida", "M_RenovacaoMatricula", BDs.DataType.INT, Nothing)
            CriaCampo("LEIIEscolaPretendida", "M_RenovacaoMatricula", BDs.DataType.INT, Nothing)
            CriaCampo("MoralNaEscolaPretendida", "M_RenovacaoMatricula", BDs.DataType.BIT, Nothing)
            CriaCampo("NomeMoralNaEscolaPretendida", "M_RenovacaoMatricula", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("MudarEscola5", "M_RenovacaoMatricula", BDs.DataType.VARCHAR_255, Nothing)

            ' The 9ano, 10ano and 12ano tables each get the same nine columns, with
            ' CursoPretendido in place of the two INT fields. Keeping the four groups in step
            ' means editing each one separately.
            CriaCampo("TemIrmaosNasEscolasPretendidas", "M_RenovacaoMatricula9ano", BDs.DataType.BIT, Nothing)
            CriaCampo("NomeEscolaIrmaoFrequenta", "M_RenovacaoMatricula9ano", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("NomeIrmao", "M_RenovacaoMatricula9ano", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("AnoEscolaridadeIrmao", "M_RenovacaoMatricula9ano", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("IdadeIrmao", "M_RenovacaoMatricula9ano", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("CursoPretendido", "M_RenovacaoMatricula9ano", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("MoralNaEscolaPretendida", "M_RenovacaoMatricula9ano", BDs.DataType.BIT, Nothing)
            CriaCampo("NomeMoralNaEscolaPretendida", "M_RenovacaoMatricula9ano", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("MudarEscola5", "M_RenovacaoMatricula9ano", BDs.DataType.VARCHAR_255, Nothing)

            CriaCampo("TemIrmaosNasEscolasPretendidas", "M_RenovacaoMatricula10ano", BDs.DataType.BIT, Nothing)
            CriaCampo("NomeEscolaIrmaoFrequenta", "M_RenovacaoMatricula10ano", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("NomeIrmao", "M_RenovacaoMatricula10ano", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("AnoEscolaridadeIrmao", "M_RenovacaoMatricula10ano", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("IdadeIrmao", "M_RenovacaoMatricula10ano", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("CursoPretendido", "M_RenovacaoMatricula10ano", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("MoralNaEscolaPretendida", "M_RenovacaoMatricula10ano", BDs.DataType.BIT, Nothing)
            CriaCampo("NomeMoralNaEscolaPretendida", "M_RenovacaoMatricula10ano", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("MudarEscola5", "M_RenovacaoMatricula10ano", BDs.DataType.VARCHAR_255, Nothing)

            CriaCampo("TemIrmaosNasEscolasPretendidas", "M_RenovacaoMatricula12ano", BDs.DataType.BIT, Nothing)
            CriaCampo("NomeEscolaIrmaoFrequenta", "M_RenovacaoMatricula12ano", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("NomeIrmao", "M_RenovacaoMatricula12ano", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("AnoEscolaridadeIrmao", "M_RenovacaoMatricula12ano", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("IdadeIrmao", "M_RenovacaoMatricula12ano", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("CursoPretendido", "M_RenovacaoMatricula12ano", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("MoralNaEscolaPretendida", "M_RenovacaoMatricula12ano", BDs.DataType.BIT, Nothing)
            CriaCampo("NomeMoralNaEscolaPretendida", "M_RenovacaoMatricula12ano", BDs.DataType.VARCHAR_255, Nothing)
            CriaCampo("MudarEscola5", "M_RenovacaoMatricula12ano", BDs.DataType.VARCHAR_255, Nothing)
        End Sub

        ''' <summary>
        ''' The highest version string of the four classes in this file.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2012.218" ''//<- "CORRECT VERSION"
        End Function
    End Class

#End Region

End Namespace

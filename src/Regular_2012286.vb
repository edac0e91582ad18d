Imports InovarMais.Core

Namespace LorroTix
Friend Class Regular_2012286
    Inherits LorroTix.RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Like the other steps shown, this one reports BdItem.Secundario regardless of input.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Secundario
        End Get
    End Property
    ''' <summary>
    ''' A fixed timestamp rebuilt on every read.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 10, 4, 14, 20, 0)
        End Get
    End Property
    ''' <summary>
    ''' Run only forwards pkEscola to the inherited MotherRun.
    ''' </summary>
    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
    ''' <summary>
    ''' pkEscola is not used here; every value below is a literal.
    ''' </summary>
    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' idCurso is passed to CriaCurriculosCEF and is then the first argument of every
        ' curriculum row, so changing it here keeps all of them consistent.
        Dim idCurso As Integer = 622
        ' The curriculum rows are added only when CriaCurriculosCEF returns True.
        If CriaCurriculosCEF("Pasteleiro/a - Padeiro/a", "Indústrias Alimentares", 16, idCurso, 27, 541099, 1, 0, True, "Despacho Conjunto Nº 453/2004") = True Then
            ' ListaTemp is never filled, and the same empty list is passed to every call below.
            Dim ListaTemp As New List(Of Double)

            ' Each call takes idCurso, a subject number, a group number (0 where none is given),
            ' two text labels, an hour count, ListaTemp and a final 0.
            CriaMatrizEDistribuicaoCurricular(idCurso, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaTemp, 0) 'Português
            ' Subjects 13 to 16 are entered once each under group 21, each with 45 hours, while
            ' Português above has no group.
            CriaMatrizEDistribuicaoCurricular(idCurso, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaTemp, 0) 'Anos
            CriaMatrizEDistribuicaoCurricular(idCurso, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaTemp, 0) 'Anos
            CriaMatrizEDistribuicaoCurricular(idCurso, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaTemp, 0) 'Anos
            CriaMatrizEDistribuicaoCurricular(idCurso, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, ListaTemp, 0) 'Anos
            ' Subjects 71 and 340 each get 21 hours, though they sit under different second
            ' labels.
            CriaMatrizEDistribuicaoCurricular(idCurso, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, ListaTemp, 0)
            CriaMatrizEDistribuicaoCurricular(idCurso, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, ListaTemp, 0)
            ' Subjects 73 and 20 each get 30 hours under "Cidadania e Sociedade".
            CriaMatrizEDistribuicaoCurricular(idCurso, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaTemp, 0)
            CriaMatrizEDistribuicaoCurricular(idCurso, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, ListaTemp, 0)
            ' The last two rows switch the first label to "Cientifica" with 45 hours each, so the
            ' counts passed in total 45×5 + 21×2 + 30×2 + 45×2 = 417.
            CriaMatrizEDistribuicaoCurricular(idCurso, 65, 0, "Cientifica", "Ciências Aplicadas", 45, ListaTemp, 0)
            CriaMatrizEDistribuicaoCurricular(idCurso, 187, 0, "Cientifica", "Ciências Aplicadas", 45, ListaTemp, 0)

        End If


    End Sub
    ''' <summary>
    ''' The returned text matches the numeric suffix of the class name.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.286"
    End Function

End Class
End Namespace

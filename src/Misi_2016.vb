' Defines database update steps that add or correct rows of the cursos_ufcd table on the MySql
' database. Each step inherits MisiHelper and implements IUpdateBD. Each reports a version string,
' a Bd target and a fixed CreatedOn timestamp. Its IUpdateBD.Run forwards the school key to the
' inherited MotherRun rather than calling its own ChildRun. ChildRun holds the step's work: some
' steps fetch .sql text through EmbeddedResourceLoader and hand it to SQL.X, one builds statements
' inline, and one calls the inherited CriaUFCD once per unit.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix

    Friend Class Misi_2016001
        Inherits MisiHelper
        Implements IUpdateBD

        Public Overrides Function Version() As String
            Return "2016.001"
        End Function

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The script is fetched by resource name, so a resource with exactly that name must be
            ' available to EmbeddedResourceLoader. The pkEscola argument plays no part in this
            ' step.
            Dim script = EmbeddedResourceLoader.LoadEmbeddedText("CursoUFCD_20160225.sql")
            SQL.X([Shared].BdItem.MySql, script, SQL.EmptyParam)
        End Sub

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.MySql
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                ' The timestamp is a constant rather than the current time, so every call returns
                ' the same value.
                Return New Date(2016, 2, 25, 14, 20, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            ' Run passes pkEscola to the inherited MotherRun instead of calling ChildRun itself,
            ' so whatever MotherRun does around the step applies here. Every class in these files
            ' repeats this one-line pattern.
            MotherRun(pkEscola)
        End Sub

    End Class

    Friend Class Misi_2016002
        Inherits MisiHelper
        Implements IUpdateBD

        Public Overrides Function Version() As String
            Return "2016.002"
        End Function

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The column list and the values line up one to one, and the tabs between values are
            ' ordinary SQL whitespace. Unlike the CriaUFCD calls, this statement also sets
            ' CargaHorariaArea, Componente and Sigla.
            Dim script As String = "insert into cursos_ufcd (" +
               "CodigoUFCD,UFCD,CargaHorariaUnidade,CodigoReferencia,CodigoArea,Area,Referencial,Nivel,CargaHorariaArea,Componente,Sigla) values (" +
           "'0618','Aquisição de equipamento e serviços', 25, '345033',	'345',	'Gestão e Administração',	'Técnico/a de Apoio à Gestão',	4,	0,	'Tecnológica','')"
            SQL.X([Shared].BdItem.MySql, script, SQL.EmptyParam)

            ' The lookup matches code, reference and level together because a unit code can repeat
            ' under other references. For example, 8598 is passed with 522062, 541099 and 521051
            ' in the CriaUFCD calls here.
            Dim d = SQL.Q([Shared].BdItem.MySql, "select pk_curso_ufcd from cursos_ufcd where codigoufcd = '0580' and codigoreferencia = '345033' and nivel = 4", SQL.EmptyParam)
            ' Only a duplicate triggers a delete. With 2 matching rows, the pk from the first cell
            ' is deleted, leaving 1. With 0 or 1 rows nothing happens, and with 3 rows one run
            ' leaves 2.
            If d.Rows.Count > 1 Then
                Dim pk = d.FirstCell(Of Integer)(0)
                ' CStr turns the integer key into digits in the statement text. For example, pk 57
                ' gives delete from cursos_ufcd where pk_curso_ufcd = 57.
                SQL.X([Shared].BdItem.MySql, "delete from cursos_ufcd where pk_curso_ufcd = " + CStr(pk), SQL.EmptyParam)
            End If

            ' This is the same duplicate check for unit 6221 under the same reference and level.
            Dim d2 = SQL.Q([Shared].BdItem.MySql, "select pk_curso_ufcd from cursos_ufcd where codigoufcd = '6221' and codigoreferencia = '345033' and nivel = 4", SQL.EmptyParam)
            If d2.Rows.Count > 1 Then
                Dim pk = d2.FirstCell(Of Integer)(0)
                SQL.X([Shared].BdItem.MySql, "delete from cursos_ufcd where pk_curso_ufcd = " + CStr(pk), SQL.EmptyParam)
            End If
        End Sub

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.MySql
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2016, 2, 29, 14, 20, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

    End Class

    Friend Class Misi_2016003
        Inherits MisiHelper
        Implements IUpdateBD

        Public Overrides Function Version() As String
            Return "2016.003"
        End Function

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim script = EmbeddedResourceLoader.LoadEmbeddedText("000_CursosUFCD_Dados16.sql")
            SQL.X([Shared].BdItem.MySql, script, SQL.EmptyParam)
        End Sub

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.MySql
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2016, 7, 29, 14, 20, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

    End Class

    Friend Class Misi_2016004
        Inherits MisiHelper
        Implements IUpdateBD

        Public Overrides Function Version() As String
            Return "2016.004"
        End Function

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The four scripts are passed in sequence, each in its own SQL.X call. Reordering the
            ' loads changes the order in which their statements reach the database.
            Dim script = EmbeddedResourceLoader.LoadEmbeddedText("000_CursosUFCD_Dados17.sql")
            SQL.X([Shared].BdItem.MySql, script, SQL.EmptyParam)

            Dim script2 = EmbeddedResourceLoader.LoadEmbeddedText("000_CursosUFCD_Dados18.sql")
            SQL.X([Shared].BdItem.MySql, script2, SQL.EmptyParam)

            Dim script3 = EmbeddedResourceLoader.LoadEmbeddedText("000_CursosUFCD_Dados19.sql")
            SQL.X([Shared].BdItem.MySql, script3, SQL.EmptyParam)

            Dim script4 = EmbeddedResourceLoader.LoadEmbeddedText("000_CursosUFCD_Dados20.sql")
            SQL.X([Shared].BdItem.MySql, script4, SQL.EmptyParam)
        End Sub

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.MySql
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2016, 9, 2, 14, 20, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

    End Class

    Friend Class Misi_2016005
        Inherits MisiHelper
        Implements IUpdateBD

        Public Overrides Function Version() As String
            Return "2016.005"
        End Function

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim script = EmbeddedResourceLoader.LoadEmbeddedText("000_CursosUFCD_Dados21.sql")
            SQL.X([Shared].BdItem.MySql, script, SQL.EmptyParam)
        End Sub

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.MySql
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2016, 9, 19, 14, 20, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

    End Class

    Partial Friend Class Misi_2016006
        Inherits MisiHelper
        Implements IUpdateBD

        Public Overrides Function Version() As String
            Return "2016.006"
        End Function

    End Class

    Friend Class Misi_2016012
        Inherits MisiHelper
        Implements IUpdateBD

        Public Overrides Function Version() As String
            Return "2016.012"
        End Function

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The arguments follow the first eight cursos_ufcd columns of the insert in
            ' Misi_2016002: CodigoUFCD, UFCD, CargaHorariaUnidade, CodigoReferencia, CodigoArea,
            ' Area, Referencial, Nivel. The three units share reference 522062 and level 4.
            CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, "522062", "522", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
            CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "522062", "522", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
            CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, "522062", "522", "Turismo e Lazer", "Técnico/a de Informação e Animação Turística", 4)
        End Sub

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.MySql
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2016, 10, 26, 18, 20, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

    End Class
End Namespace

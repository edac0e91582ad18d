' Fills a new FK_Ano column on M_MatriculaAlunoCEFECT with the FK_Nivel of the linked enrolment,
' writing one update per CEFECT row. It reaches M_Matricula through FK_Matricula_unused, the name
' the 2012.223 step gives that link column, so it relies on that step having run first.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
    Friend Class Regular_2012224
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Regular
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2015, 8, 17, 11, 58, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            CriaCampo("FK_Ano", "M_MatriculaAlunoCEFECT", BDs.DataType.INT)
            ' Because of the inner join, CEFECT rows whose FK_Matricula_unused matches no
            ' M_Matricula row are not returned, and their FK_Ano is left untouched.
            Using dt = SQL.Q(BdItem.Regular, "select distinct PK_MatriculaAlunoCEFECT Id, M_Matricula.FK_Nivel from M_MatriculaAlunoCEFECT join M_Matricula on FK_Matricula_unused = PK_Matricula")
                For Each dr As DataRow In dt.Rows
                    Dim pkMaluno = dr.Try("Id", 0)
                    Dim fkNivel = dr.Try("FK_Nivel", 0) ' É a mesma coisa que o ano
                    SQL.X(BdItem.Regular, "update M_MatriculaAlunoCEFECT set FK_Ano = {0}, ModifiedBy = '{1}', ModifiedOn = getdate() where PK_MatriculaAlunoCEFECT = {2}".FormatWith(fkNivel, By(), pkMaluno))
                Next
            End Using
        End Sub

        Public Overrides Function Version() As String
            Return "2012.224"
        End Function
    End Class

End Namespace

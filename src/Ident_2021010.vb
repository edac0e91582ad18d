' Runs one raw UPDATE on the Ident database through SQL.X. It changes FK_TipoDisciplina from 24 to
' 25 on d_habilitacoessecundarionotas rows that match fixed discipline and course-code lists.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2021010
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The join links each grade row to its d_habilitacoessecundario parent through
        ' fk_habilitacoessecundario, so the filters can use columns from both tables. Only rows
        ' still at 24 match, so running it again changes nothing.
        SQL.X(BDs.Ident, "update d_habilitacoessecundarionotas set FK_TipoDisciplina = 25 from d_habilitacoessecundario join d_habilitacoessecundarionotas on pk_habilitacoessecundario = fk_habilitacoessecundario where fk_disciplina in (56, 49) and CodigoInternoCurso in (644,645,646) and FK_TipoDisciplina = 24", SQL.EmptyParam)

    End Sub


    Public Overrides Function Version() As String
        Return "2021.010"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 6, 29, 12, 50, 00)
        End Get
    End Property

End Class
End Namespace

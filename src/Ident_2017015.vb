' Data step that recomputes Peso and ComOutros in D_SumarioPlanificacao for each FK_Sumario picked
' by the HAVING test, in a single UPDATE against the school database.
Imports InovarMais.Core

Namespace LorroTix
Friend Class Ident_2017015
    Inherits IdentHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 11, 27, 17, 41, 00)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The inner query gives each picked sumario novoPeso = 1/count and ComOutros = count - 1,
        ' and the join writes both values to all of its rows. With 4 rows, each row gets Peso 0.25
        ' and ComOutros 3. Casting 1 to float keeps the division from being an integer one, which
        ' would give 0.
        Dim comando As String = "update yy  set peso = xx.novoPeso, ComOutros = xx.ComOutros  from D_SumarioPlanificacao yy        inner Join  (  " &
                             "select FK_Sumario, cast(cast(1 as float)/count(FK_PlanificacaoConteudos)  as float) 'novoPeso', count(FK_PlanificacaoConteudos)-1 'ComOutros'  " &
                             "from D_SumarioPlanificacao  group by FK_Sumario  " &
                             "having sum(peso) <> cast(1 as float)/count(fk_sumario) ) as XX on XX.fk_sumario = yy.fk_sumario "
        SQL.X(InovarMais.Core.Shared.BdItem.Escola, comando, SQL.EmptyParam)


    End Sub

    Public Overrides Function Version() As String
        Return "2017.015"
    End Function
End Class
End Namespace

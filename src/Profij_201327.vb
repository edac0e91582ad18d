' Moves courses with internal codes 625 and 626 from FK_CEFAreaFormacao 341339 to 346034. Run
' defers to the inherited MotherRun and ChildRun ignores pkEscola. Because the WHERE clause
' demands the old value, rows already moved or holding any other value are left alone on later
' runs.
Imports InovarMais.Core
Imports InovarMais.Core.SQL

Namespace LorroTix

    Friend Class Profij_201327 : Inherits ProfijHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.InovarDb
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2017, 12, 20, 12, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            SQL.X([Shared].BdItem.InovarDb, "update c_curso set fk_CEFAreaFormacao =346034 where codigo_interno in (625,626) and fk_CEFAreaFormacao =341339", SQL.EmptyParam)

        End Sub

        Public Overrides Function Version() As String
            Return "2013.27" ' Deve ter três algarismos caso tenha major menor que 10.
        End Function


    End Class

End Namespace

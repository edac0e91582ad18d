' Replaces the FK_CEFAreaFormacao value 811311 with 8113111 on courses with internal codes 583 and
' 584, the two variants Profij_201319 creates with codigoCef 811311. Run defers to the inherited
' MotherRun and ChildRun ignores pkEscola. Because the WHERE clause requires the old value, a
' second run matches no rows.
Imports InovarMais.Core
Imports InovarMais.Core.SQL

Namespace LorroTix

    Friend Class Profij_201323 : Inherits ProfijHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.InovarDb
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2016, 9, 2, 12, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim strSql As String
            strSql = "update c_curso set FK_CEFAreaFormacao = 8113111 where codigo_interno in (583,584) and FK_CEFAreaFormacao = 811311"
            SQL.X([Shared].BdItem.InovarDb, strSql, SQL.EmptyParam)
        End Sub


        Public Overrides Function Version() As String
            Return "2013.23" ' Deve ter três algarismos caso tenha major menor que 10.
        End Function


    End Class
End Namespace

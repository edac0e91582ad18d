' Deletes every D_PercursoEscolarAluno row whose AnoLectivo is 0 as an INOVAR_MAIS update. The
' statement has no other filter, so it applies across all schools. Run passes the school key to
' the inherited MotherRun, and ChildRun sends the fixed DELETE through SQL.X with no parameters.
Imports InovarMais.Core

Namespace LorroTix
    Class Ident_2014013
        Inherits IdentHelper
        Implements IUpdateBD


        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.INOVAR_MAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2014, 09, 26, 12, 44, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim query As String = "delete from D_PercursoEscolarAluno where AnoLectivo = 0"
            SQL.X([Shared].BdItem.INOVAR_MAIS, query, SQL.EmptyParam)
        End Sub

        Public Overrides Function Version() As String
            Return "2014.013"
        End Function
    End Class
End Namespace

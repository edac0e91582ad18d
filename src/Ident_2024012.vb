' Finds the D_AnoLectivo rows whose Ano is 2024 and, when there is more than one, marks each row
' that has neither a school nor a P1DataInicio by setting its Ano to -2024. The other 2024 rows
' stay as they are.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Namespace LorroTix
#Region "Directorio-Tecnico"
    Class Ident_2024012 : Inherits IdentHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Ident
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2024, 9, 17, 13, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2024.012"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim dt = SQL.Q(InovarMais.Core.Shared.BdItem.Ident, "select PK_AnoLectivo, Ano, FK_Escola, P1DataInicio from D_AnoLectivo where Ano = 2024;", SQL.EmptyParam)
            ' With zero or one 2024 row there is nothing to separate, so the method returns. With
            ' three rows, for example, where one has no school and no start date, only that one is
            ' changed.
            If dt Is Nothing OrElse dt.Rows.Count <= 1 Then Return
            For Each dr As DataRow In dt.Rows
                ' The fallbacks -1 and Nothing stand for an absent school and an absent start
                ' date, so only rows lacking both qualify.
                If dr.Try("FK_Escola", -1) = -1 AndAlso dr.Try(Of Date?)("P1DataInicio", Nothing) Is Nothing Then
                    Dim pk = dr.Try("PK_AnoLectivo", 0)
                    ' The WHERE clause repeats every condition, so the update touches the row only
                    ' if it still matches. The key is formatted into the SQL text instead of being
                    ' passed as a parameter.
                    SQL.X(InovarMais.Core.Shared.BdItem.Ident, "update D_AnoLectivo set Ano = -2024 where PK_AnoLectivo = {0} and Ano = 2024 and FK_Escola is null and P1DataInicio is null".FormatWith(pk), SQL.EmptyParam)
                End If
            Next
        End Sub

    End Class
#End Region
End Namespace

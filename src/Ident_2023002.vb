' Gives every row of d_anoscriteriosavaliacaosemestres that has a null CreatedOn one fixed value,
' using a single UPDATE on the own database. The empty Catch discards any error, so a failure here
' does not stop the step.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Ident_2023002
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 2, 10, 11, 40, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.002"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Try

            ' Rows that already have a CreatedOn are not touched, so a second run changes nothing
            ' more.
            Dim comando = "update d_anoscriteriosavaliacaosemestres set CreatedOn = '19000101' where CreatedOn is null"
            SQL.X(BDs.BdProprio, comando, SQL.EmptyParam)

        Catch

        End Try
    End Sub

End Class
End Namespace

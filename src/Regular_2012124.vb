' Creates a nonclustered index on M_LinhaMatricula over FK_OfertaTurno and then FK_Matricula in
' BD_2, trying a second spelling of the statement if the first throws.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix

#Region "Atualizações para Cadeia Nacional"

#Region "Atualização 2013-10-17"

    Friend Class Regular_2012124
        Inherits RegularHelper : Implements IUpdateBD
        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BD_2
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2013, 10, 17, 20, 0, 0)
            End Get
        End Property

        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The outer empty Catch swallows a failure of the second statement. If the index name
            ' already exists, both attempts fail and ChildRun still returns normally.
            Try
                Try
                    SQL.X(BdItem.BD_2, "CREATE NONCLUSTERED INDEX idx_linhamatricula_ofertaturno_matricula ON dbo.M_LinhaMatricula (FK_OfertaTurno, FK_Matricula)", SQL.EmptyParam)
                Catch
                    ' This uses the same columns in the same order with explicit ASC, which is SQL
                    ' Server's default direction, so either statement gives the same index.
                    SQL.X(BdItem.BD_2, "CREATE NONCLUSTERED INDEX idx_linhamatricula_ofertaturno_matricula ON dbo.M_LinhaMatricula (FK_OfertaTurno ASC, FK_Matricula ASC)", SQL.EmptyParam)
                End Try
            Catch : End Try
        End Sub

        Public Overrides Function Version() As String
            Return "2012.124"
        End Function
    End Class

#End Region

#End Region

End Namespace

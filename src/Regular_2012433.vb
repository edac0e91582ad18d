' Sets the CreatedBy and ModifiedBy columns of M_MatriculaFalta to BDs.DataType.VARCHAR_255 on the
' Galmelio database. Run passes the school key to the inherited MotherRun, and ChildRun holds the
' two column changes.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix
    Friend Class Regular_2012433
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Galmelio
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2012.433"
        End Function

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2023, 3, 16, 11, 44, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' Each call gives the table first and the column second, and both columns get the same
            ' type.
            AlterarTamanhoCampoNaTabela("M_MatriculaFalta", "CreatedBy", BDs.DataType.VARCHAR_255)
            AlterarTamanhoCampoNaTabela("M_MatriculaFalta", "ModifiedBy", BDs.DataType.VARCHAR_255)

        End Sub

    End Class
End Namespace

' Adds the CodigoPFEB column to D_Escola as an INOVAR_MAIS update. CriaCampo receives, as its
' fourth argument, the first CodigoEscola read from D_Escola, written as a quoted SQL literal. Run
' passes the school key to the inherited MotherRun, and ChildRun does both the read and the column
' call.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
    Class Ident_2014004
        Inherits IdentHelper
        Implements IUpdateBD


        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.INOVAR_MAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2014, 05, 06, 20, 44, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Using dt As DataTable = SQL.Q([Shared].BdItem.INOVAR_MAIS, "SELECT CodigoEscola FROM D_Escola", SQL.EmptyParam)
                ' FirstCell takes only the first row. Nothing becomes an empty string and each
                ' single quote is doubled, so AB'1 turns into 'AB''1'.
                CriaCampo("CodigoPFEB", "D_Escola", BDs.DataType.VARCHAR_50, "'{0}'".FormatWith(If(dt.FirstCell(Of String)(""), "").Replace("'", "''")))
            End Using
        End Sub

        Public Overrides Function Version() As String
            Return "2014.004"
        End Function
    End Class
End Namespace

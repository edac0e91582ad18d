' Changes the Observ column of I_IdentAluno to the VARCHAR_8000 type as an INOVAR_MAIS update. Run
' passes the school key to the inherited MotherRun. ChildRun passes the BDs.DataType value itself,
' whereas Ident_2014007 passes the GetDescription text to the same method.
Imports InovarMais.Core

Namespace LorroTix
    Class Ident_2015002
        Inherits IdentHelper
        Implements IUpdateBD


        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.INOVAR_MAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2015, 01, 13, 19, 13, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            AlterarTamanhoCampoNaTabela("I_IdentAluno", "Observ", BDs.DataType.VARCHAR_8000)
        End Sub

        Public Overrides Function Version() As String
            Return "2015.002"
        End Function
    End Class
End Namespace

' Resizes the Utilizador and IP columns of D_HabilitacoesSecundario_Log to the VARCHAR_255 type as
' an INOVAR_MAIS update. Run passes the school key to the inherited MotherRun. ChildRun holds both
' resize calls, and Bd, CreatedOn and Version identify the update.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions

Namespace LorroTix
    Class Ident_2014007
        Inherits IdentHelper
        Implements IUpdateBD

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Passes the text that GetDescription yields for the enum value, not the enum itself
            ' as Ident_2015002 does with the same method.
            AlterarTamanhoCampoNaTabela("D_HabilitacoesSecundario_Log", "Utilizador", BDs.DataType.VARCHAR_255.GetDescription())
            AlterarTamanhoCampoNaTabela("D_HabilitacoesSecundario_Log", "IP", BDs.DataType.VARCHAR_255.GetDescription())
        End Sub

        Public Overrides Function Version() As String
            Return "2014.007"
        End Function
        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.INOVAR_MAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2014, 06, 20, 18, 15, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub
    End Class
End Namespace

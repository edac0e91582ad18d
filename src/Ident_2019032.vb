' Extends the Ident database for this update. ChildRun creates the PedidoJustificaoFaltas and
' PedidoJustificaoFaltas_Falta tables when they are missing, adds an Extra column to D_Mensagens,
' and resizes the Mensagem column of M_MensagemAluno to VARCHAR_MAX.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports LorroTix
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2019032
    Inherits IdentHelper
    Implements IUpdateBD
    Shadows ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 12, 27, 18, 0, 0)
        End Get
    End Property
    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public Overrides Function Version() As String
        'Apenas 1 Update por dia!!
        Return "2019.032"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Overrides Sub ChildRun(pkEscola As Integer)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection()
            db.CreateTableIfNotExists(Of IdentOrmModel.PedidoJustificaoFaltas)()
            db.CreateTableIfNotExists(Of IdentOrmModel.PedidoJustificaoFaltas_Falta)()
        End Using

        ' These calls run after the connection above is disposed, because CriaCampo and
        ' AlterarTamanhoCampoNaTabela work through IdentHelper rather than that OrmLite
        ' connection.
        CriaCampo("Extra", "D_Mensagens", BDs.DataType.VARCHAR_MAX)
        AlterarTamanhoCampoNaTabela("M_MensagemAluno", "Mensagem", BDs.DataType.VARCHAR_MAX)
    End Sub
End Class
End Namespace

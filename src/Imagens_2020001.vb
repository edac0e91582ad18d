Imports ServiceStack.OrmLite
Imports LorroTix.ImagensOrmModel
Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
''' <summary>
''' Step 2020.001 for the Imagens database. Unlike the CriaCampo and CriaTabela steps, it builds its
''' table through OrmLite from the PedidosConsulta model class.
''' </summary>
Friend Class Imagens_2020001
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 3, 25, 15, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2020.001"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' The connection comes from the shared ImagensDataConnection factory. Using closes it even
        ' when table creation throws, so a failed step leaves no connection open.
        Using Db = ImagensDataConnection.DBFactory.OpenDbConnection()
            ' Creates PedidosConsulta only when it is missing. An existing table keeps its
            ' columns; step 2020.007 resizes its string columns separately.
            Db.CreateTableIfNotExists(Of PedidosConsulta)()
        End Using
    End Sub

End Class
End Namespace

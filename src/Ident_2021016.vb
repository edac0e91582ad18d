' Creates the S_SumarioSMSEnviado table in the Ident database with four columns through the
' inherited CriaTabela helper. Run forwards to MotherRun.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2021016
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The dictionary maps column name to BDs.DataType. FK_Sumario, FK_SmsEnviado and
        ' AplicacaoOrigem are INT, and ResultEnvio is VARCHAR_8000.
        Dim CampoTabelaSumarioSMSEnviado = New Dictionary(Of String, BDs.DataType)

        CampoTabelaSumarioSMSEnviado.Add("FK_Sumario", BDs.DataType.INT)
        CampoTabelaSumarioSMSEnviado.Add("FK_SmsEnviado", BDs.DataType.INT)
        CampoTabelaSumarioSMSEnviado.Add("AplicacaoOrigem", BDs.DataType.INT)
        CampoTabelaSumarioSMSEnviado.Add("ResultEnvio", BDs.DataType.VARCHAR_8000)

        ' No existence check comes before this call, unlike in Ident_2021015, so a repeat run
        ' depends on how CriaTabela treats a table that already exists.
        CriaTabela("S_SumarioSMSEnviado", CampoTabelaSumarioSMSEnviado, "")

    End Sub


    Public Overrides Function Version() As String
        Return "2021.016"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 9, 29, 15, 40, 00)
        End Get
    End Property

End Class
End Namespace

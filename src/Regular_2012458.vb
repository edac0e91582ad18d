' Points each D_Configuracao row whose SMTP server is the old mail host to the new host; rows with
' any other SMTP value are left alone.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports LorroTix.GRH

Namespace LorroTix
Class Regular_2012458
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Properties"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Aluno
        End Get
    End Property

    Public Overrides Function Version() As String

        Return "2012.458"

    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2024, 11, 20, 19, 0, 0)
        End Get
    End Property

#End Region 'Properties

#Region "Methods"

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The WHERE on the old value means a second run changes no rows.
        SQL.X(BdItem.Aluno, "Update D_Configuracao SET SMTP ='mail.vendor.example' WHERE SMTP = 'old-mail.example'", SQL.EmptyParam)

    End Sub


#End Region 'Methods

End Class
End Namespace

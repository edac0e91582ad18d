' Sets the decretolei text of the c_curso rows whose codigo_interno is 623 or 624 on the R
' database.
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix
Class Regular_2012316
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get

            Return InovarMais.Core.Shared.BdItem.R

        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 6, 12, 18, 20, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.316"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        ' The update is unconditional and writes a fixed value, so running it again leaves the
        ' same result; rows with other codes are untouched.
        X(BdItem.R, "update c_curso set decretolei = 'Portaria n.o 263/2013' where codigo_interno in (623,624)")

    End Sub

End Class
End Namespace

' Schema update step that uses the inherited CriaCampo to add an Observacoes column of type
' VARCHAR(500) to M_Encargo, with its default given as a quoted SQL literal. Run hands over to
' MotherRun, and Version, Bd and CreatedOn identify the step and its Galmelio2000b target.
Imports InovarMais.Core
Imports LorroTix
Imports InovarMais.Core.Extensions

Imports System.Data.SqlClient


Namespace LorroTix
Friend Class Gallerex_2009140
    Inherits GallerexHelper
    Implements IUpdateBD

    Public Sub New()
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("Observacoes", "M_Encargo", "VARCHAR(500)", "''")
    End Sub

    Public Overrides Function Version() As String
        Return "2009.140"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Galmelio2000b
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 6, 30, 17, 05, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

End Class
End Namespace

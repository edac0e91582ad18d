' Defines a database update that uses the inherited CriaTabela helper to create the
' ME_DistribuicaoManuaisPorEscaloes table. The table has an INT manual key, an INT school-year
' column and four BIT flags, one per escalão group (A, B, POPHA, POPHB). Run hands control to the
' inherited MotherRun. Version, CreatedOn and Bd identify the update and tie it to the Gallerex
' database.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions

Namespace LorroTix
Friend Class Gallerex_2009125
    Inherits GallerexHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        Dim cols As New Dictionary(Of String, String)
        cols.Add("FK_Manual", "INT")
        cols.Add("AnoLectivo", "INT")
        cols.Add("EscalaoA", "BIT")
        cols.Add("EscalaoB", "BIT")
        cols.Add("EscalaoPOPHA", "BIT")
        cols.Add("EscalaoPOPHB", "BIT")

        CriaTabela("ME_DistribuicaoManuaisPorEscaloes", cols, "")

    End Sub

    Public Overrides Function Version() As String
        Return "2009.125"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Gallerex
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 9, 16, 15, 40, 0)
        End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace

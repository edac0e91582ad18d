' A database update step for the Inovar database, identified by Version and CreatedOn, whose Run
' hands pkEscola to the inherited MotherRun while ChildRun holds its own work: two CriaUFCD calls,
' each with a code, a title, 25, four empty strings and 0.
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL
Namespace LorroTix
Class Misi_2021003
    Inherits MisiHelper
    Implements IUpdateBD
    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Inovar
        End Get
    End Property
    Public Overrides Function Version() As String
        Return "2021.003"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2021, 3, 15, 15, 0, 0)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' ChildRun does not use pkEscola, and the two calls differ only in code and title.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' -----------------------  2ºC -----------------------
        CriaUFCD("10005", "Gestão de equipas e de conflitos", 25, "", "", "", "", 0)
        CriaUFCD("10006", "Ética e deontologia na organização do trabalho em equipa", 25, "", "", "", "", 0)

    End Sub

End Class
End Namespace

Imports InovarMais.Core

Namespace LorroTix
Class Misi_2025004
    Inherits MisiHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.GEST
        End Get
    End Property

    Public Overrides Function Version() As String
        ' Same digits as the class name suffix, 2025004, with a dot after the year part.
        Return "2025.004"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' This stamp is later than the one in step 2025.003, which matches the order of their
            ' versions.
            Return New Date(2025, 2, 20, 12, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Level 2 unit. Reference 582143 falls under course 582, the first three digits of the
    ''' reference code.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Every value is an inline literal rather than a shared variable. If reference 582143 or
        ' course 582 changes, the other must change with it.
        CriaUFCD("10536", "Aplicação de sinalização rodoviária horizontal", 50, "582143", "582", "Construção Civil e Engenharia Civil", "Pintor/a de Construção Civil", 2)
    End Sub


End Class
End Namespace

' Renames the long name of discipline 342 in C_Disciplina of the Historico database, stamping
' ModifiedBy with By() and ModifiedOn with the server clock. Run passes the school key to the
' inherited MotherRun, and the update itself sits in the ChildRun override.
Imports InovarMais

Namespace LorroTix
''' <summary>
''' [C_Disciplina] Alterar o nome extenso da disciplina 342 para "Empreendedorismo e Organização da Empresa"
''' </summary>
Friend Class Regular_2012192
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Historico
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 12, 5, 17, 8, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Filtering on the primary key limits the change to one row, and a rerun writes the same
        ' name again.
        Core.SQL.X(Core.Shared.BdItem.Historico, "update C_Disciplina set NomeExtenso = 'Empreendedorismo e Organização da Empresa', ModifiedOn = getdate(), ModifiedBy = '" & By() & "' where PK_Disciplina = 342", Core.SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.192"
    End Function

End Class
End Namespace

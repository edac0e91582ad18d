' Adds two EFA tables, C_LigacaoDisciplinaCodigoMisi and M_CargaHorariaProfessor, and creates each
' one only when the name lookup reports it missing. ChildRun builds one dictionary per table that
' maps column names to SQL type clauses, then passes it to EFAHelper.CriaTabela. Version, Bd and
' CreatedOn identify the update, and Run passes the school key to the inherited MotherRun.
Imports InovarMais.Core
Namespace LorroTix
Friend Class EFA_201303
    Inherits EFAHelper
    Implements IUpdateBD


    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Keys are column names and values are the type clauses given to CriaTabela; assigning
        ' through the indexer means a repeated key would overwrite the column instead of adding
        ' one.
        Dim dCodigoMisi As New Dictionary(Of String, String)
        Dim dCargaHoraria As New Dictionary(Of String, String)

        dCodigoMisi("Fk_Turma") = "int NOT NULL"
        dCodigoMisi("Fk_Disciplina") = "int NOT NULL"
        dCodigoMisi("CodigoMisi") = "float NOT NULL"


        dCargaHoraria("Fk_Turma") = "int NOT NULL"
        dCargaHoraria("Fk_Disciplina") = "int NOT NULL"
        dCargaHoraria("Fk_Professor") = "int NOT NULL"
        dCargaHoraria("CargaHoraria") = "float not null"

        ' Because of the existence check, a second run skips creating either table instead of
        ' issuing a CREATE for a table that is already there.
        If Not EFAHelper.VerificaExisteTabela("C_LigacaoDisciplinaCodigoMisi") Then EFAHelper.CriaTabela("C_LigacaoDisciplinaCodigoMisi", dCodigoMisi, "")
        If Not EFAHelper.VerificaExisteTabela("M_CargaHorariaProfessor") Then EFAHelper.CriaTabela("M_CargaHorariaProfessor", dCargaHoraria, "")
    End Sub
    Public Overrides Function Version() As String
        Return "2013.003"
    End Function
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.EFA
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 9, 11, 12, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub


End Class
End Namespace

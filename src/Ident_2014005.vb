' Creates the P_ProfessorFalta table for the INOVAR_MAIS database from a dictionary that maps
' column names to types. Run passes the school key to the inherited MotherRun. ChildRun fills the
' dictionary and hands it to CriaTabela in one call.
Imports InovarMais.Core

Namespace LorroTix
    Class Ident_2014005
        Inherits IdentHelper
        Implements IUpdateBD


        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.INOVAR_MAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2014, 05, 08, 19, 48, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Keys are column names. Assigning through the indexer means a repeated name would
            ' silently overwrite its earlier type instead of raising an error.
            Dim dic As New Dictionary(Of String, BDs.DataType)
            dic("Dia") = BDs.DataType.DATETIME
            ' Start and end times are stored as 10-character text, not as DATETIME like Dia and
            ' DataMaximaRealizacaoSumario.
            dic("HoraInicio") = BDs.DataType.VARCHAR_10
            dic("HoraTermo") = BDs.DataType.VARCHAR_10
            dic("NumeroTurno") = BDs.DataType.INT
            dic("GrupoApoio") = BDs.DataType.VARCHAR_255
            dic("FK_Professor") = BDs.DataType.INT
            dic("FK_Turma") = BDs.DataType.INT
            dic("FK_Disciplina") = BDs.DataType.INT
            dic("FK_GrupoOpcaoDisciplinar") = BDs.DataType.INT
            dic("FK_ActividadeNaoLectiva") = BDs.DataType.INT
            dic("FK_TipoDisciplina") = BDs.DataType.INT
            dic("EFalta") = BDs.DataType.BIT
            dic("DataMaximaRealizacaoSumario") = BDs.DataType.DATETIME
            dic("Aplicacao") = BDs.DataType.VARCHAR_255
            dic("FK_Utilizador") = BDs.DataType.INT
            CriaTabela("P_ProfessorFalta", dic, "")
        End Sub

        Public Overrides Function Version() As String
            Return "2014.005"
        End Function
    End Class
End Namespace

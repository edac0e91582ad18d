' Adds ID_Freguesia_Residencia_Antiga to I_IdentAluno and copies each student's current
' ID_Freguesia_Residencia into it. ChildRun must add the column before the UPDATE, since SQL
' rejects an update of a column that does not exist.
Imports InovarMais.Core

Namespace LorroTix
    Class Ident_2014016
        Inherits IdentHelper
        Implements IUpdateBD


        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.INOVAR_MAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2014, 11, 07, 11, 10, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            CriaCampo("ID_Freguesia_Residencia_Antiga", "I_IdentAluno", BDs.DataType.INT, Nothing)
            ' The IS NULL filter makes a repeat run touch only rows that are still empty. A row
            ' with residence 12 and no old value gets 12, and Data_Alt and Hora_Alt both take the
            ' server's current time.
            Dim query = "update I_IdentAluno set ID_Freguesia_Residencia_Antiga = ID_Freguesia_Residencia, Data_Alt = getdate(), Hora_Alt = getdate() where ID_Freguesia_Residencia_Antiga is null"
            SQL.X([Shared].BdItem.INOVAR_MAIS, query, SQL.EmptyParam)
        End Sub

        Public Overrides Function Version() As String
            Return "2014.016"
        End Function
    End Class
End Namespace

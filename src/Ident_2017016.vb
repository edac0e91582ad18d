' Schema and seed step for D_MotivoJustificacaoFalta. It defines the Motivo, Activo and Inovar
' columns, and only when CriaTabela returns True does it insert 14 fixed motives, one
' parameterized INSERT per motive.
Imports InovarMais.Core

Namespace LorroTix
Friend Class Ident_2017016
    Inherits IdentHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 11, 29, 14, 00, 00)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim NomeTabela As String
        NomeTabela = "D_MotivoJustificacaoFalta"

        Dim coluna As New Dictionary(Of String, BDs.DataType)
        coluna("Motivo") = BDs.DataType.VARCHAR_255
        coluna("Activo") = BDs.DataType.BIT
        coluna("Inovar") = BDs.DataType.BIT

        ' When CriaTabela does not return True, nothing is inserted on this path.
        If CriaTabela(NomeTabela, coluna, "") Then

            ' CreatedOn and ModifiedOn share @On, and CreatedBy and ModifiedBy share @By. Activo
            ' and Inovar are fixed at 1 in the statement text.
            Dim Comando As String = "INSERT INTO " & NomeTabela & " (Motivo, Activo, Inovar, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (@Motivo, 1, 1, @On, @By, @On, @By)"
            ' Size 255 matches the VARCHAR_255 Motivo column defined above.
            Dim pMotivo As New SqlClient.SqlParameter("@Motivo", SqlDbType.VarChar, 255)
            Dim pBy As New SqlClient.SqlParameter("@By", SqlDbType.VarChar, 250) With {.Value = Me.By}
            ' pBy and pOn are built once, so every seeded row carries the same Me.By value and the
            ' single DateTime.Now taken here, not one per insert.
            Dim pOn As New SqlClient.SqlParameter("@On", SqlDbType.DateTime) With {.Value = DateTime.Now}
            Dim MotivosIniciais As List(Of String) = New String() {
            "Doença do aluno", "Isolamento profilático", "Falecimento de familiar", "Nascimento de irmão",
            "Realização de tratamento ambulatório", "Assistência na doença a membro do agregado familiar",
            "Comparência a consultas pré-natais, período de parto e amamentação", "Ato decorrente da religião professada pelo aluno",
            "Participação em atividades culturais, associativas e desportivas", "Preparação e participação em atividades desportivas de alta competição",
            "Cumprimento de obrigações legais", "Suspensão preventiva", "Participação em visita de estudo", "Outro"}.ToList

            For Each Motivo As String In MotivosIniciais
                ' Only the value of pMotivo changes between iterations, and the same three
                ' parameter objects are passed to each SQL.X call.
                pMotivo.Value = Motivo
                SQL.X(InovarMais.Core.Shared.BdItem.Escola, Comando, pMotivo, pBy, pOn)
            Next
        End If


    End Sub

    Public Overrides Function Version() As String
        Return "2017.016"
    End Function
End Class
End Namespace

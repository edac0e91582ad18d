' Rebuilds D_RenovacaoMatriculaVocPro when an existing copy lacks the TipoEE column: the table is
' dropped, then the usual existence check recreates it with the full twelve-column layout. A table
' that already has TipoEE skips both steps, and a missing one is simply created. Rows in a dropped
' table are not carried over.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports i9.Services
Imports ServiceStack.OrmLite

Namespace LorroTix
Partial Friend Class Ident_2016006

    Inherits LorroTix.IdentHelper
    Implements LorroTix.IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BD
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New DateTime(2016, 5, 12, 14, 50, 0)
        End Get
    End Property


    Sub Run(ByVal pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        ' This uses And, not AndAlso, so VerificaExisteCampoTabela runs even when the table is
        ' absent. The outcome is the same, because the first test is then False.
        If VerificaExisteTabela("D_RenovacaoMatriculaVocPro", "") And VerificaExisteCampoTabela("D_RenovacaoMatriculaVocPro", "TipoEE") = False Then

            SQL.Q(bd, "drop table D_RenovacaoMatriculaVocPro", SQL.EmptyParam)

        End If

        ' The table is checked again after the drop, so this one test covers both the just-dropped
        ' table and a database that never had it.
        If VerificaExisteTabela("D_RenovacaoMatriculaVocPro", "") = False Then

            Dim d As New Dictionary(Of String, BDs.DataType)

            d("FK_Aluno") = BDs.DataType.INT
            d("AnoLetivo") = BDs.DataType.INT
            d("Curso") = BDs.DataType.VARCHAR_500
            d("FK_TurmaDestino") = BDs.DataType.INT
            d("Profissional") = BDs.DataType.BIT
            d("Observacoes") = BDs.DataType.VARCHAR_8000
            d("TipoEE") = BDs.DataType.INT
            d("NomeEE") = BDs.DataType.VARCHAR_500
            d("TelefoneEE") = BDs.DataType.VARCHAR_50
            d("CodPostalEE") = BDs.DataType.VARCHAR_50
            d("MoradaEE") = BDs.DataType.VARCHAR_500
            d("LocalidadeEE") = BDs.DataType.VARCHAR_500

            CriaTabela("D_RenovacaoMatriculaVocPro", d, "")
        End If

    End Sub

    Public Overrides Function Version() As String
        Return "2016.006"
    End Function
End Class
End Namespace

' Creates D_RenovacaoMatriculaVocPro, unless it already exists, with the same twelve columns that
' Ident_2016002 defines for it. Run passes pkEscola to the inherited MotherRun; ChildRun makes the
' change and ignores pkEscola.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports i9.Services
Imports ServiceStack.OrmLite

Namespace LorroTix
Partial Friend Class Ident_2016004

    Inherits LorroTix.IdentHelper
    Implements LorroTix.IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BD
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New DateTime(2016, 4, 28, 10, 38, 0)
        End Get
    End Property


    Sub Run(ByVal pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        ' On a database where Ident_2016002 already created the table, this step does nothing, so
        ' the guard makes the repeated definition harmless.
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

            ' This column list is identical to the lists in Ident_2016002 and Ident_2016006.
            ' Ident_2016006 checks only for TipoEE, so a table built by any of them passes its
            ' test.
            CriaTabela("D_RenovacaoMatriculaVocPro", d, "")
        End If

    End Sub

    Public Overrides Function Version() As String
        Return "2016.004"
    End Function
End Class
End Namespace

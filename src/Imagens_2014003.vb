' Adds JustificacaoFaltas_Pessoal to the Imagens database, holding a FK_JustificacaoFalta key, an
' uploaded document as IMAGE, and the document's file name and description. Run passes control to
' the inherited MotherRun, and ChildRun holds the definition.
Namespace LorroTix
    Friend Class Imagens_2014003 : Inherits ImagensHelper : Implements IUpdateBD

#Region "Interface"

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Imagens
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2015, 4, 30, 11, 55, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

#End Region

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim dominio As New Dictionary(Of String, BDs.DataType)
            dominio("FK_JustificacaoFalta") = BDs.DataType.INT
            dominio("Documento") = BDs.DataType.IMAGE
            dominio("NomeFicheiro") = BDs.DataType.VARCHAR_255
            dominio("DescricaoFicheiro") = BDs.DataType.VARCHAR_255


            ' Unlike the other table steps, which pass an empty string, this call gives CriaTabela
            ' a non-empty third argument, PK_JustificacaoFaltaPessoal.
            Me.CriaTabela("JustificacaoFaltas_Pessoal", dominio, "PK_JustificacaoFaltaPessoal")
        End Sub

        Public Overrides Function Version() As String
            Return "2014.003"
        End Function

    End Class
End Namespace

' Adds a LogExportacoes table to the Imagens database, with columns for a type label, an exported
' file's contents, an IP address and the file's name. Run hands off to the inherited MotherRun,
' ChildRun holds the table definition, and Version tags the step 2014.001.
Namespace LorroTix
    Friend Class Imagens_2014001 : Inherits ImagensHelper : Implements IUpdateBD

#Region "Interface"

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Imagens
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2014, 7, 18, 19, 3, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

#End Region

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim dominio As New Dictionary(Of String, BDs.DataType)
            dominio("Tipo") = BDs.DataType.VARCHAR_500
            ' Ficheiro holds the file's bytes in an IMAGE column, while NomeFicheiro holds the
            ' file's name.
            dominio("Ficheiro") = BDs.DataType.IMAGE
            dominio("EnderecoIP") = BDs.DataType.VARCHAR_255
            dominio("NomeFicheiro") = BDs.DataType.VARCHAR_8000

            ' The empty third argument matches the other table-creating steps here, except
            ' 2014.003.
            Me.CriaTabela("LogExportacoes", dominio, "")
        End Sub

        Public Overrides Function Version() As String
            Return "2014.001"
        End Function

    End Class
End Namespace

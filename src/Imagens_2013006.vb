' Reuses one column map for both CriaTabela calls, so the two access-log tables get identical
' columns. Run passes control to the inherited MotherRun, and Version tags this step as 2013.006.
Namespace LorroTix
    ''' <summary>
    ''' Creates access-log tables for staff and for Gallerex users in the Imagens database, each with
    ''' user, user type, IP address and entry/exit times.
    ''' </summary>
    Friend Class Imagens_2013006 : Inherits ImagensHelper : Implements IUpdateBD

#Region "Interface"

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Imagens
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2014, 5, 29, 19, 3, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

#End Region

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Keys are column names and values are their types. The same dictionary instance goes
            ' to both calls, so a column added here appears in both tables.
            Dim dominio As New Dictionary(Of String, BDs.DataType)
            dominio("FK_Utilizador") = BDs.DataType.INT
            dominio("TipoUtilizador") = BDs.DataType.VARCHAR_255
            dominio("EnderecoIP") = BDs.DataType.VARCHAR_255
            dominio("DataEntrada") = BDs.DataType.DATETIME
            dominio("DataSaida") = BDs.DataType.DATETIME

            Me.CriaTabela("ControloAcessosPessoal", dominio, "")
            Me.CriaTabela("ControloAcessosGallerex", dominio, "")
        End Sub

        Public Overrides Function Version() As String
            Return "2013.006"
        End Function

    End Class
End Namespace

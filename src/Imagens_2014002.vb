' Registers a step against the Imagens database, labelled 2014.002, whose ChildRun defines one
' two-column table. Run passes control to the inherited MotherRun, and CreatedOn stamps the step
' with a fixed time.
Namespace LorroTix
    ''' <summary>
    ''' Adds LogotiposRelatoriosGallerex, which holds a logo image alongside a school key.
    ''' </summary>
    Friend Class Imagens_2014002 : Inherits ImagensHelper : Implements IUpdateBD

#Region "Interface"

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Imagens
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2014, 9, 25, 16, 30, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

#End Region

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim dominio As New Dictionary(Of String, BDs.DataType)
            ' The map is keyed by column name, so the image column and the FK_Escola integer key
            ' are the table's only columns besides whatever CriaTabela adds itself.
            dominio("LogoCamaraMunicipal") = BDs.DataType.IMAGE
            dominio("FK_Escola") = BDs.DataType.INT


            Me.CriaTabela("LogotiposRelatoriosGallerex", dominio, "")
        End Sub

        Public Overrides Function Version() As String
            Return "2014.002"
        End Function

    End Class
End Namespace

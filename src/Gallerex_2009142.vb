Imports LorroTix.DALSASE
Namespace LorroTix
''' <summary>
''' Update step for the Inovar database whose own work, in ChildRun, calls ActualizacaoService's
''' check of negative composite-product outputs; IUpdateBD.Run hands the school key to the inherited
''' MotherRun, and Version and CreatedOn return fixed values.
''' </summary>
Friend Class Gallerex_2009142
    Inherits GallerexHelper
    Implements IUpdateBD
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' pkEscola is not passed to the service, so nothing here narrows the check to the given
        ' school.
        Dim service As ActualizacaoService = New ActualizacaoService()
        service.CheckSaidasProdutosCompostosNegativos()
    End Sub

    Public Overrides Function Version() As String
        Return "2009.142"
    End Function


    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2014, 7, 12, 10, 5, 0)
        End Get
    End Property

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' The interface entry goes through the base class, not straight to ChildRun.
        MotherRun(pkEscola)
    End Sub
End Class
End Namespace

Imports InovarMais.Core.Shared

Namespace LorroTix.DALMISI
''' <summary>
''' The dated (old-style) update service of the MISI database, as BDsUpdater runs each database's.
''' The MISI database has no dated step: Datas is empty and Actualiza applies nothing; its updates
''' are the Misi_* steps. VerificaExisteTabela looks in the MISI database.
''' </summary>
Friend Class ActualizacaoService
    Inherits DBHelper

    Private ReadOnly _Datas As New List(Of Date)

    Sub New()
        MyBase.New(BdItem.MISI)
    End Sub

    Public ReadOnly Property Datas As List(Of Date)
        Get
            Return _Datas
        End Get
    End Property

    ''' <summary>Applies the step of this date, if the list has one; returns the errors (none here).</summary>
    Public Function Actualiza(pkEscola As Integer, data As Date) As List(Of String)
        Return New List(Of String)
    End Function
End Class
End Namespace

Imports LorroTix.IdentOrmModel.InstrumentosAvaliacao
Imports ServiceStack.OrmLite

Namespace LorroTix.DataAcessFactorys.InstrumentosAvaliacao
    Partial Public Class InstrumentosFactory
        ''' <summary>
        ''' The highest instrument code of the school year, 0 when it has none.
        ''' </summary>
        Public Shared Function GetLastCodigoInstrumentoByAnoLectivo(AnoLectivo As Integer) As Integer
            Dim instrumentos = GetInstrumentosByAnoLectivo(AnoLectivo)
            Return If(instrumentos.Count = 0, 0, instrumentos.Max(Function(x) x.CodigoInstrumento))
        End Function
    End Class
End Namespace

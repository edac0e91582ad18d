Imports LorroTix.IdentOrmModel.InstrumentosAvaliacao
Imports ServiceStack.OrmLite
Imports System.Data
Imports LorroTix.IdentDataConnection
Imports LorroTix

Namespace LorroTix.DataAcessFactorys.InstrumentosAvaliacao
    Partial Public Class InstrumentosFactory

        ''' <summary>
        ''' Método estático que recebe um ano lectivo e retorna uma lista com todos os instrumentos para esse ano lectivo
        ''' </summary>
        ''' <param name="AnoLectivo">Ano lectivo</param>
        ''' <returns>Lista de instrumentos</returns>
        Public Shared Function GetInstrumentosByAnoLectivo(AnoLectivo As Integer) As List(Of Instrumento)

            Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection

                Return db.Where(Of Instrumento)(Function(x) x.AnoLectivo = AnoLectivo).ToList()

            End Using

        End Function

        ''' <summary>
        ''' Obtém um instrumento de um ano lectivo específico
        ''' </summary>
        ''' <param name="AnoLectivo">Ano lectivo do instrumento</param>
        ''' <param name="codigo">identificador do instrumento</param>
        Public Shared Function GetInstrumentosByAnoLectivo(AnoLectivo As Integer, codigo As Integer) As Instrumento

            Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection

                ' Returns Nothing when no instrument matches.
                Return db.FirstOrDefault(Of Instrumento)(Function(x) x.AnoLectivo = AnoLectivo AndAlso x.CodigoInstrumento = codigo)

            End Using

        End Function

        ''' <summary>
        ''' Gravação de instrumentos
        ''' </summary>
        ''' <param name="instrumentos">Lista de instrumentos a gravar</param>
        ''' <param name="user">utilizador que executou a ação</param>
        Public Function Save(instrumentos As IEnumerable(Of Instrumento), user As String) As List(Of Instrumento)

            ' The list is built once, so codes set in the loop show on the returned items.
            Dim _instrumentos = instrumentos.ToList

            For Each itm In _instrumentos

                ' Items without a school year are skipped and not saved, but they are still
                ' returned in the list unchanged.
                If itm.AnoLectivo = 0 Then
                    Continue For
                End If

                ' A code is generated only for new items that have none yet. For example, if the
                ' last code for the year is 7, the item gets 8.
                If itm.Id = 0 AndAlso itm.CodigoInstrumento = 0 Then

                    itm.CodigoInstrumento = GetLastCodigoInstrumentoByAnoLectivo(itm.AnoLectivo) + 1

                End If

                ' Each item is saved before the next item's code is looked up, so that lookup can
                ' take this code into account.
                IdentDataConnection.Save(itm, user)

            Next

            Return _instrumentos


        End Function

        ''' <summary>
        ''' Elimina um instrumento pelo código
        ''' </summary>
        ''' <param name="CodigoInstrumento">codigo do instrumento</param>
        ''' <param name="AnoLectivo">Ano Lectivo</param>
        ''' <returns>Número de registos eliminados</returns>
        Public Function DeleteInstrumentoByCodigo(CodigoInstrumento As Integer, AnoLectivo As Integer) As Integer

            ' Code 0 deletes nothing and opens no connection.
            If CodigoInstrumento = 0 Then
                Return 0
            End If

            Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection()

                ' Codes are numbered per school year, so the year is needed to delete the right
                ' row.
                Return db.Delete(Of Instrumento)(Function(x) x.CodigoInstrumento = CodigoInstrumento AndAlso x.AnoLectivo = AnoLectivo)

            End Using
        End Function

    End Class

End Namespace

' Holds a requisition's id, date and number together with the list of Factura objects it owns, and
' derives its total from that list. Quantia sums the list, GravaFactura replaces the entry with
' the same Id, and ApagaFactura removes one by Id. All three walk Facturas, so the list must be
' set before any of them is used.
Namespace LorroTix.DALSASE
Public Class Requisicao_View
    Private _Id As Integer
    Private _Data As DateTime
    Private _Numero As Integer

    Private _Facturas As List(Of Factura)

    Public Property Id As Integer
        Get
            Return _Id
        End Get
        Set(value As Integer)
            _Id = value
        End Set
    End Property

    Public Property Data As DateTime
        Get
            Return _Data
        End Get
        Set(value As DateTime)
            _Data = value
        End Set
    End Property

    Public Property Numero As Integer
        Get
            Return _Numero
        End Get
        Set(value As Integer)
            _Numero = value
        End Set
    End Property

    Public ReadOnly Property Quantia As Decimal
        Get
            ' Assigning Nothing to a Decimal gives 0, so an empty list returns 0. Each
            ' QuantiaSolicitar is then added: for two facturas with 10.5 and 4.5, the result is
            ' 15.
            Dim result As Decimal = Nothing
            For Each f In Facturas
                result += f.QuantiaSolicitar
            Next

            Return result

        End Get
    End Property


    Public Property Facturas As List(Of Factura)
        Get
            Return _Facturas
        End Get
        Set(value As List(Of Factura))
            _Facturas = value
        End Set
    End Property

    Public WriteOnly Property GravaFactura As Factura
        Set(value As Factura)

            ' Replaces only an existing entry. The match is removed and the new value appended, so
            ' it moves to the end of the list. With no match, the list is left unchanged and value
            ' is not added. Leaving right after changing the list stops the For Each from
            ' advancing over a modified collection, which would throw InvalidOperationException.
            For Each f In Facturas
                If f.Id = value.Id Then
                    Facturas.Remove(f)
                    Facturas.Add(value)
                    Exit Property
                End If
            Next
        End Set
    End Property
    Public Sub ApagaFactura(idFactura As Integer)

        ' Removes the first Factura with this Id and stops at once, for the same reason as
        ' GravaFactura. An unknown id does nothing.
        For Each f In Facturas
            If f.Id = idFactura Then
                Facturas.Remove(f)
                Exit Sub
            End If
        Next
    End Sub


    Sub New(id As Integer, Data As Date, Numero As Integer, facturas As List(Of Factura))
        _Id = id
        _Data = Data
        _Numero = Numero
        ' The list reference is stored as given, so the caller and this object share it. Changes
        ' made through either one are seen by both.
        _Facturas = facturas
    End Sub


End Class
End Namespace

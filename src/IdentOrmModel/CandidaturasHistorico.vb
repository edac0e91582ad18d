' Maps one dbo-schema record through ServiceStack.OrmLite holding an identifier, a timestamp, two
' target integers, an integer Estado code and an optional IdSubEstado. The class only stores these
' values.
#Region " Imports "

Imports SubSonic.Schema
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports ServiceStack.DataAnnotations
Imports System.ComponentModel.DataAnnotations
Imports System.ComponentModel.DataAnnotations.Schema

#End Region
Namespace LorroTix.IdentOrmModel
    <ServiceStack.OrmLite.SchemaAttribute("dbo")>
    Public Class CandidaturasHistorico
        Inherits OrmBaseWithStatus

#Region " Constantes "
#End Region

#Region " Variáveis Internas "
#End Region

#Region " Construtores "

        Public Sub New()

        End Sub

#End Region

#Region " Propriedades "

        Public Property IdCandidatura() As Integer
        ''' <summary>
        ''' Data is a value-type DateTime, so an unset value is DateTime.MinValue rather than
        ''' Nothing.
        ''' </summary>
        Public Property Data() As DateTime
        Public Property AnoLetivoDestino() As Integer
        Public Property AnoEscolarDestino() As Integer
        Public Property Estado() As Integer
        ''' <summary>
        ''' This is the only nullable field, so Nothing marks a row with IdSubEstado left empty.
        ''' </summary>
        Public Property IdSubEstado() As Integer?

#End Region

    End Class
End Namespace

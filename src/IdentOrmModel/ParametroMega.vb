Imports System.ComponentModel.DataAnnotations
Imports Newtonsoft.Json
Imports ServiceStack
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite

Namespace LorroTix.IdentOrmModel

    ''' <summary>
    ''' [M_ParametroMega]
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("M_ParametroMega")>
    Public Class ParametroMega
        Inherits OrmBaseWithStatusAndDeletedBy

        ''' <summary>
        ''' [IdLinhaMatricula]
        ''' </summary>
        Public Property IdLinhaMatricula As Int32
        ''' <summary>
        ''' [App]
        ''' </summary>
        Public Property App As Int32
        ''' <summary>
        ''' [Parametro]
        ''' </summary>
        Public Property Parametro As String

    End Class

End Namespace

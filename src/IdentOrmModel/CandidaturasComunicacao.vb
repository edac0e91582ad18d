' OrmLite mapping for a dbo table recording a sent item with its DataEnvio, subject, year,
' IdCandidatura, Uid and integer Estado.
Imports ServiceStack.OrmLite
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    Public Class CandidaturasComunicacao
        Inherits LorroTix.OrmBaseWithStatus

        Public Sub New()
        End Sub

        Property DataEnvio As DateTime

        ''' <summary>
        ''' IdFormulario is nullable here, so a row need not name a form.
        ''' </summary>
        Property IdFormulario As Integer?

        <StringLength(250)>
        Property Assunto As String

        Property AnoLetivo As Integer

        Property IdCandidatura As Integer

        <StringLength(100)>
        Property Uid As String

        Property Estado As Integer


    End Class

End Namespace

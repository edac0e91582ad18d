' Plain data classes that carry Distrito, Concelho and Freguesia values. NaturalidadeResidencia
' holds the names with integer IDs, NaturalidadeResidenciaCods holds only string codes, and
' NaturalidadeResidenciaComCodigos inherits the names and IDs and adds the codes. Each class has
' shared Serialize and Deserialize methods that convert to and from JSON text through
' Newtonsoft.Json. A Nothing object serializes to empty text, and null, empty or blank text
' deserializes to Nothing.
Imports Newtonsoft.Json

Namespace LorroTix.QuestionariosCommonObjects

    Public Class NaturalidadeResidenciaComCodigos
        Inherits NaturalidadeResidencia

        Public CodDistrito As String
        Public CodConcelho As String
        Public CodFreguesia As String

        Public Sub New()

        End Sub
        ''' <summary>
        ''' Copies the six inherited fields from nat and leaves the three code fields as Nothing;
        ''' passing Nothing for nat throws NullReferenceException on the first field read.
        ''' </summary>
        Public Sub New(nat As NaturalidadeResidencia)
            Me.IdDistrito = nat.IdDistrito
            Me.IdConcelho = nat.IdConcelho
            Me.IdFreguesia = nat.IdFreguesia
            Me.Distrito = nat.Distrito
            Me.Concelho = nat.Concelho
            Me.Freguesia = nat.Freguesia
        End Sub

        ''' <summary>
        ''' The output includes the inherited names and IDs as well as the codes, since all of them
        ''' are public fields.
        ''' </summary>
        Public Shared Function Serialize(obj As NaturalidadeResidenciaComCodigos) As String
            If obj Is Nothing Then
                Return ""
            End If
            Return JsonConvert.SerializeObject(obj)
        End Function
        Public Shared Function Deserialize(obj As String) As NaturalidadeResidenciaComCodigos
            If String.IsNullOrWhiteSpace(obj) Then
                Return Nothing
            End If
            Return JsonConvert.DeserializeObject(Of NaturalidadeResidenciaComCodigos)(obj)
        End Function

    End Class
    Public Class NaturalidadeResidencia

        ''' <summary>
        ''' Names start as empty text rather than Nothing, and the IDs start at 0, so a newly
        ''' created instance serializes with those values.
        ''' </summary>
        Public Distrito As String = ""
        Public Concelho As String = ""
        Public Freguesia As String = ""

        Public IdDistrito As Integer
        Public IdConcelho As Integer
        Public IdFreguesia As Integer

        Public Shared Function Serialize(obj As NaturalidadeResidencia) As String
            If obj Is Nothing Then
                Return ""
            End If
            Return JsonConvert.SerializeObject(obj)
        End Function
        Public Shared Function Deserialize(obj As String) As NaturalidadeResidencia
            If String.IsNullOrWhiteSpace(obj) Then
                Return Nothing
            End If
            Return JsonConvert.DeserializeObject(Of NaturalidadeResidencia)(obj)
        End Function
    End Class
    ''' <summary>
    ''' Holds only the codes, with no names or IDs, unlike NaturalidadeResidenciaComCodigos, which
    ''' carries both.
    ''' </summary>
    Public Class NaturalidadeResidenciaCods

        Public CodDistrito As String
        Public CodConcelho As String
        Public CodFreguesia As String

        Public Shared Function Serialize(obj As NaturalidadeResidenciaCods) As String
            If obj Is Nothing Then
                Return ""
            End If
            Return JsonConvert.SerializeObject(obj)
        End Function
        Public Shared Function Deserialize(obj As String) As NaturalidadeResidenciaCods
            If String.IsNullOrWhiteSpace(obj) Then
                Return Nothing
            End If
            Return JsonConvert.DeserializeObject(Of NaturalidadeResidenciaCods)(obj)
        End Function
    End Class
End Namespace

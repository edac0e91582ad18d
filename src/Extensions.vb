Imports SubSonic
Imports InovarMais.Core.Extensions

Namespace LorroTix
Public Module Extensions

    ''' <summary>
    ''' Carrega a tabela dada com a info do xml desserializado
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> Public Sub FromXML(Of T As {RecordBase(Of T), New})(ByRef table As RecordBase(Of T), xml As String)
        ' ByRef replaces the caller's variable with a new record rather than filling the existing
        ' one.
        table = table.NewFromXML(xml)
    End Sub


    <System.Runtime.CompilerServices.Extension()>
    Public Function EscapeToHTML(text As String) As String
        ' Only CR+LF pairs become line breaks; a lone CR or LF is left as is.
        Return text.Replace(Chr(13) + Chr(10), "<br />")
    End Function
End Module
End Namespace

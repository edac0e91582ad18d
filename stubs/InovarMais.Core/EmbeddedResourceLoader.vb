' Stand-in for the maker's core library (InovarMais.Core.EmbeddedResourceLoader), written from this
' project's callers: reads a resource embedded in the calling assembly, found by the end of its name.
Imports System.IO
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Text

Namespace InovarMais.Core
    Public NotInheritable Class EmbeddedResourceLoader
        Private Sub New()
        End Sub

        ''' <summary>The resource's bytes, or Nothing when the calling assembly has no such resource.</summary>
        <MethodImpl(MethodImplOptions.NoInlining)>
        Public Shared Function LoadEmbeddedBytes(name As String) As Byte()
            Return Load(Assembly.GetCallingAssembly(), name)
        End Function

        ''' <summary>The resource's text (UTF-8 unless a byte-order mark says otherwise), or Nothing when missing.</summary>
        <MethodImpl(MethodImplOptions.NoInlining)>
        Public Shared Function LoadEmbeddedText(name As String) As String
            Dim bytes = Load(Assembly.GetCallingAssembly(), name)
            If bytes Is Nothing Then Return Nothing
            Using r As New StreamReader(New MemoryStream(bytes), Encoding.UTF8, True)
                Return r.ReadToEnd()
            End Using
        End Function

        Private Shared Function Load(asm As Assembly, name As String) As Byte()
            Dim res = asm.GetManifestResourceNames().FirstOrDefault(
                Function(n) n.Equals(name, StringComparison.OrdinalIgnoreCase) OrElse n.EndsWith("." & name, StringComparison.OrdinalIgnoreCase))
            If res Is Nothing Then Return Nothing
            Using s = asm.GetManifestResourceStream(res), ms As New MemoryStream()
                s.CopyTo(ms)
                Return ms.ToArray()
            End Using
        End Function
    End Class
End Namespace

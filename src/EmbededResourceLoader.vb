Namespace LorroTix
    Friend Class EmbededResourceLoader


        ''' <summary>
        ''' Lê um textfile con nome resourceName da Assembly com encoding UTF7
        ''' </summary>
        ''' <param name="resourceName"></param>
        Friend Shared Function LoadEmbeddedText(resourceName As String) As String
            ' UTF7 is the default. Use the other overload for files saved in a different encoding.
            Return EmbededResourceLoader.LoadEmbeddedText(resourceName, System.Text.Encoding.UTF7)
        End Function

        ''' <summary>
        ''' Lê um textfile con nome resourceName da Assembly com encoding resourceEncoding
        ''' </summary>
        ''' <param name="resourceName"></param>
        Friend Shared Function LoadEmbeddedText(resourceName As String, resourceEncoding As System.Text.Encoding) As String
            ' Manifest names carry this prefix. For example, "Escolas20112012.csv" is looked up as
            ' "LorroTix.Escolas20112012.csv".
            Dim prefix As String = "LorroTix."
            ' Resources are read from the immediate caller's assembly. Through the one-argument
            ' overload, that is this assembly.
            Dim _assembly As Reflection.Assembly = Reflection.Assembly.GetCallingAssembly()
            Using stream As IO.Stream = _assembly.GetManifestResourceStream(prefix & resourceName)
                ' A missing resource returns "" instead of throwing.
                If stream Is Nothing Then
                    Return ""
                End If
                Using reader As New IO.StreamReader(stream, resourceEncoding)
                    Return reader.ReadToEnd()
                End Using
            End Using
        End Function

    End Class

End Namespace

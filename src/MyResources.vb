' Maps a fixed set of embedded resources to their manifest names and loads them as bytes, as text
' or as a temporary file. Each enum member's Description attribute holds the resource name, which
' GetDescription reads and InovarMais.Core.EmbeddedResourceLoader loads. GetTempPath builds on
' GetBytes.
Imports System.ComponentModel
Imports InovarMais.Core.Extensions

Namespace LorroTix
    Friend Class MyResources

        Public Enum MyResourcesFiles
            <Description("FundoSocialEuropeu.png")>
            Images_FundoSocialEuropeu
            <Description("Agrupamentos20112012.csv")>
            MISI_Agrupamentos20112012
            <Description("Escolas20112012.csv")>
            MISI_Escolas20112012
            ''' <summary>
            ''' The Description text is passed to the loader unchanged, so these names without an
            ''' extension must match the embedded names exactly.
            ''' </summary>
            <Description("MISI_Escolas")>
            MISI_Escolas
            <Description("MISI_Agrupamentos")>
            MISI_Agrupamentos
            <Description("MISI_Tab_Completa_Disciplinas_Update")>
            MISI_Tab_Completa_Disciplinas_Update
        End Enum

        ''' <summary>
        '''  Procura o arquivo nos recursos e retorna os bytes
        ''' </summary>
        Public Shared Function GetBytes(file As MyResourcesFiles) As Byte()
            Return InovarMais.Core.EmbeddedResourceLoader.LoadEmbeddedBytes(file.GetDescription())
        End Function

        ''' <summary>
        '''  Procura o arquivo nos recursos e retorna o texto
        ''' </summary>
        Public Shared Function GetText(file As MyResourcesFiles) As String
            Return InovarMais.Core.EmbeddedResourceLoader.LoadEmbeddedText(file.GetDescription())
        End Function


        ''' <summary>
        ''' Escreve num ficheiro temporário
        ''' </summary>
        Public Shared Function GetTempPath(file As MyResourcesFiles) As String
            Try
                ' GetTempFileName creates an empty file, which the next line overwrites; nothing
                ' here deletes it afterwards.
                Dim tFileName As String = System.IO.Path.GetTempFileName()
                System.IO.File.WriteAllBytes(tFileName, MyResources.GetBytes(file))
                Return tFileName
            Catch ex As Exception
            End Try
            ' Any exception while creating or writing the file lands here, so callers get an empty
            ' path rather than an exception.
            Return ""
        End Function

    End Class

End Namespace

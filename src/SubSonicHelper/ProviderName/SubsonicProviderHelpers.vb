' Names the SubSonic provider for each database as compile-time constants. Members are named like
' the catalog fields in the DataBaseName module, so callers can pair a provider with its database
' by name.
Namespace LorroTix.SubSonicHelper.ProviderName
Public Module SubsonicProviderHelpers
    Public Const Basico As String = "SubSonicProviderEnsinoBasico"
    Public Const Efa As String = "SubSonicProviderEFA"
    Public Const FModulares As String = "SubSonicProviderFModulares"
    Public Const Ident As String = "SubSonicProviderIdentificacao"
    Public Const Imagens As String = "SubSonicProviderImagens"
    Public Const Misi As String = "SubSonicProviderMISI"
    Public Const Pessoal As String = "SubSonicProviderGalmelioPessoal"
    Public Const Gallerex As String = "SubSonicProviderGallerex"
    Public Const Sige As String = "SubSonicProviderSige"
    Public Const Profissional As String = "SubSonicProviderProfissional"
    ''' <summary>
    ''' ProfissionalOld has no counterpart in the DataBaseName module and coexists with Profissional
    ''' under a separate provider name.
    ''' </summary>
    Public Const ProfissionalOld As String = "SubSonicProvider"
    Public Const WinGA As String = "SubSonicProviderTruncaturaWinga"
    Public Const Recorrente As String = "SubSonicProviderGalmelioRecorrente"
End Module

End Namespace

' Gathers the SubSonic data provider names as shared strings, so code can refer to a provider
' through a field instead of retyping its name. The value of SubSonicProviderGestRec is the
' provider name that UtilVencimento uses to build and register its schema.
Namespace LorroTix
    Public Structure Databases
        Public x As Integer
        Public Shared SubSonicProviderEFA As String = "SubSonicProviderEFA"
        Public Shared SubSonicProviderImagens As String = "SubSonicProviderImagens"
        Public Shared SubSonicProviderIdentificacao As String = "SubSonicProviderIdentificacao"
        Public Shared SubSonicProviderTruncaturaWinga As String = "SubSonicProviderTruncaturaWinga"
        Public Shared SubSonicProviderInovarPessoal As String = "SubSonicProviderInovarPessoal"
        Public Shared SubSonicProviderGallerex As String = "SubSonicProviderGallerex"
        Public Shared SubSonicProviderMISI As String = "SubSonicProviderMISI"
        Public Shared SubSonicProviderGestRec As String = "SubSonicProviderGestRec"
        Public Shared SubSonicProviderEnsinoBasico As String = "SubSonicProviderEnsinoBasico"
        Public Shared SubSonicProviderFModulares As String = "SubSonicProviderFModulares"
    End Structure
End Namespace

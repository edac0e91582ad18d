' Exposes named SubSonic data providers and the connection strings they use. The Provider module
' fetches each provider from DataService by its configured name. The ConnString module reads each
' provider's default connection string and replaces the token cnninovaraz with a value decrypted
' by AESEncryption using the ConnectionStrings settings. It then writes the result back as that
' provider's default, so reading a ConnString field also changes how the matching provider
' connects. Two further functions build the users and accounting connection strings the same way
' from configuration, but update no provider.
Imports System.Configuration
Imports System.Runtime.CompilerServices
Imports i9.Services.Encryption
Imports System.Security.Cryptography
Imports SubSonic
Imports Newtonsoft.Json

Namespace LorroTix.SubSonicHelper.Provider
    Public Module SubsonicProviderHelpers
        ''' <summary>
        ''' Each provider is fetched once, when the module is first used; every name must match a
        ''' provider that DataService can resolve.
        ''' </summary>
        Public ReadOnly Basico As DataProvider = DataService.GetInstance("SubSonicProviderEnsinoBasico")
        Public ReadOnly Efa As DataProvider = DataService.GetInstance("SubSonicProviderEFA")
        Public ReadOnly FModulares As DataProvider = DataService.GetInstance("SubSonicProviderFModulares")
        Public ReadOnly Ident As DataProvider = DataService.GetInstance("SubSonicProviderIdentificacao")
        Public ReadOnly Imagens As DataProvider = DataService.GetInstance("SubSonicProviderImagens")
        Public ReadOnly Misi As DataProvider = DataService.GetInstance("SubSonicProviderMISI")
        Public ReadOnly Pessoal As DataProvider = DataService.GetInstance("SubSonicProviderInovarPessoal")
        Public ReadOnly Gallerex As DataProvider = DataService.GetInstance("SubSonicProviderGallerex")
        Public ReadOnly Sige As DataProvider = DataService.GetInstance("SubSonicProviderSige")
        Public ReadOnly Profissional As DataProvider = DataService.GetInstance("SubSonicProviderProfissional")
        Public ReadOnly ProfissionalOld As DataProvider = DataService.GetInstance("SubSonicProvider")
        Public ReadOnly WinGA As DataProvider = DataService.GetInstance("SubSonicProviderTruncaturaWinga")
        Public ReadOnly Recorrente As DataProvider = DataService.GetInstance("SubSonicProviderInovarRecorrente")
        Public ReadOnly VencimentosP As DataProvider = DataService.GetInstance("SubSonicProviderVencimentosP")
    End Module
End Namespace

Namespace LorroTix.SubSonicHelper.ConnString
    Public Module SubsonicProviderHelpers
        ''' <summary>
        ''' Reading any field of this module initializes all of them in declaration order. That
        ''' first touches the Provider module and then rewrites every provider's connection string,
        ''' decrypting once per field.
        ''' </summary>
        Public ReadOnly Basico As String = BuildConnection(Provider.SubsonicProviderHelpers.Basico.DefaultConnectionString, Provider.SubsonicProviderHelpers.Basico)
        Public ReadOnly Efa As String = BuildConnection(Provider.SubsonicProviderHelpers.Efa.DefaultConnectionString, Provider.SubsonicProviderHelpers.Efa)
        Public ReadOnly FModulares As String = BuildConnection(Provider.SubsonicProviderHelpers.FModulares.DefaultConnectionString, Provider.SubsonicProviderHelpers.FModulares)
        Public ReadOnly Ident As String = BuildConnection(Provider.SubsonicProviderHelpers.Ident.DefaultConnectionString, Provider.SubsonicProviderHelpers.Ident)
        Public ReadOnly Imagens As String = BuildConnection(Provider.SubsonicProviderHelpers.Imagens.DefaultConnectionString, Provider.SubsonicProviderHelpers.Imagens)
        Public ReadOnly Misi As String = BuildConnection(Provider.SubsonicProviderHelpers.Misi.DefaultConnectionString, Provider.SubsonicProviderHelpers.Misi)
        Public ReadOnly Pessoal As String = BuildConnection(Provider.SubsonicProviderHelpers.Pessoal.DefaultConnectionString, Provider.SubsonicProviderHelpers.Pessoal)
        Public ReadOnly Gallerex As String = BuildConnection(Provider.SubsonicProviderHelpers.Gallerex.DefaultConnectionString, Provider.SubsonicProviderHelpers.Gallerex)
        Public ReadOnly Sige As String = BuildConnection(Provider.SubsonicProviderHelpers.Sige.DefaultConnectionString, Provider.SubsonicProviderHelpers.Sige)
        Public ReadOnly Profissional As String = BuildConnection(Provider.SubsonicProviderHelpers.Profissional.DefaultConnectionString, Provider.SubsonicProviderHelpers.Profissional)
        Public ReadOnly ProfissionalOld As String = BuildConnection(Provider.SubsonicProviderHelpers.ProfissionalOld.DefaultConnectionString, Provider.SubsonicProviderHelpers.ProfissionalOld)
        Public ReadOnly WinGA As String = BuildConnection(Provider.SubsonicProviderHelpers.WinGA.DefaultConnectionString, Provider.SubsonicProviderHelpers.WinGA)
        Public ReadOnly Recorrente As String = BuildConnection(Provider.SubsonicProviderHelpers.Recorrente.DefaultConnectionString, Provider.SubsonicProviderHelpers.Recorrente)
        Public ReadOnly VencimentosP As String = BuildConnection(Provider.SubsonicProviderHelpers.VencimentosP.DefaultConnectionString, Provider.SubsonicProviderHelpers.VencimentosP)

        ''' <summary>
        ''' Replace uses binary, case-sensitive comparison, and the decryption runs even when Cnn
        ''' does not contain the token.
        ''' </summary>
        Private Function BuildConnection(Cnn As String, Prov As DataProvider) As String
            Dim s As String = Replace(Cnn, "cnninovaraz",
                                                New AESEncryption(ConnectionStrings.CipherKey, ConnectionStrings.CipherMode, ConnectionStrings.CipherLength, ConnectionStrings.BlocksSize, ConnectionStrings.CipherPadding).Decrypt(ConnectionStrings.CnnInovarAZ))

            ' From this point the provider uses the substituted string instead of the one it was
            ' configured with.
            Prov.SetDefaultConnectionString(s)

            Return s
        End Function


        Public Function BuildConnectionUtilizadores() As String
            ' The null-conditional yields Nothing when the connection string entry is missing;
            ' blank or missing values then fall back to the AppSettings key with the same name.
            Dim Cnn = ConfigurationManager.ConnectionStrings("ConexaoUtilizadores")?.ConnectionString
            If String.IsNullOrWhiteSpace(Cnn) Then Cnn = ConfigurationManager.AppSettings("ConexaoUtilizadores")

            Dim s As String = Replace(Cnn, "cnninovaraz",
                                                New AESEncryption(ConnectionStrings.CipherKey, ConnectionStrings.CipherMode, ConnectionStrings.CipherLength, ConnectionStrings.BlocksSize, ConnectionStrings.CipherPadding).Decrypt(ConnectionStrings.CnnInovarAZ))

            ' No provider is updated here, and each call decrypts again instead of caching the
            ' result.
            Return s
        End Function

        Public Function BuildConnectionContabilidade() As String
            ' The fallback AppSettings key differs from the connection string name, so both
            ' entries must be kept in step when configuration changes.
            Dim Cnn = ConfigurationManager.ConnectionStrings("ContabilidadeCnnStr")?.ConnectionString
            If String.IsNullOrWhiteSpace(Cnn) Then Cnn = ConfigurationManager.AppSettings("ConexaoInovarContabilidade")

            Dim s As String = Replace(Cnn, "cnninovaraz",
                                                New AESEncryption(ConnectionStrings.CipherKey, ConnectionStrings.CipherMode, ConnectionStrings.CipherLength, ConnectionStrings.BlocksSize, ConnectionStrings.CipherPadding).Decrypt(ConnectionStrings.CnnInovarAZ))

            Return s
        End Function
    End Module
End Namespace

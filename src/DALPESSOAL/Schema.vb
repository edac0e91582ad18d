Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Class that provides Query and Table objects to reference object from the Database
    ''' </summary>
    Public Class Schema

#Region " Variables and Properties "

#Region " Arquivo "
        ''' <summary>
        ''' Gets a Query object for the Arquivo object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Arquivo() As SubSonic.TableSchema.Table
            Get
                ' Every property in this class has the same shape: it is Shared, keeps no state of
                ' its own and calls SubSonic.DataService.GetSchema each time it is read, passing a
                ' table name and a provider name. Despite the summaries, what comes back is a
                ' SubSonic.TableSchema.Table, the table's definition, not a query. The lookup uses
                ' the first argument, never the property name. In many entries below the two
                ' differ, so renaming a property leaves the table untouched, and editing the
                ' string points the property at another table. The second argument must name a
                ' SubSonic provider configured for this program. The same literal is repeated in
                ' every getter, so moving these tables to another provider means changing each
                ' one.
                Return SubSonic.DataService.GetSchema("Arquivo", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Bp_Banco "
        ''' <summary>
        ''' Gets a Query object for the Bp_Banco object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Bp_Banco() As SubSonic.TableSchema.Table
            Get
                ' The property is Bp_Banco but the table passed is BP_Bancos, with an upper-case
                ' prefix and a trailing s. Search for BP_Bancos when tracing where this table is
                ' used in the database.
                Return SubSonic.DataService.GetSchema("BP_Bancos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Cae "
        ''' <summary>
        ''' Gets a Query object for the Cae object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Cae() As SubSonic.TableSchema.Table
            Get
                ' The property Cae passes the table name in capitals, CAE. The string, not the
                ' property name, decides which table is resolved.
                Return SubSonic.DataService.GetSchema("CAE", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " CategoriaProfissional "
        ''' <summary>
        ''' Gets a Query object for the CategoriaProfissional object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property CategoriaProfissional() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("CategoriaProfissional", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " CodigosGrupo "
        ''' <summary>
        ''' Gets a Query object for the CodigosGrupo object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property CodigosGrupo() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("CodigosGrupo", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " CodigosSituacaoCGA "
        ''' <summary>
        ''' Gets a Query object for the CodigosSituacaoCGA object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property CodigosSituacaoCGA() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("CodigosSituacaoCGA", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " ComunicacaoFaltaDisciplina "
        ''' <summary>
        ''' Gets a Query object for the ComunicacaoFaltaDisciplina object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property ComunicacaoFaltaDisciplina() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("ComunicacaoFaltaDisciplina", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " ComunicacaoFalta "
        ''' <summary>
        ''' Gets a Query object for the ComunicacaoFalta object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property ComunicacaoFalta() As SubSonic.TableSchema.Table
            Get
                ' The property is ComunicacaoFalta and the table is ComunicacaoFaltas. The
                ' neighbouring ComunicacaoFaltaDisciplina keeps Falta in both names, so the
                ' trailing s cannot be inferred from the property name.
                Return SubSonic.DataService.GetSchema("ComunicacaoFaltas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " ComunicacaoFaltasDocentesTempo "
        ''' <summary>
        ''' Gets a Query object for the ComunicacaoFaltasDocentesTempo object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property ComunicacaoFaltasDocentesTempo() As SubSonic.TableSchema.Table
            Get
                ' The property ends in Tempo while the table passed ends in Tempos. Keep the
                ' string as it is when renaming the property.
                Return SubSonic.DataService.GetSchema("ComunicacaoFaltasDocentesTempos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Config "
        ''' <summary>
        ''' Gets a Query object for the Config object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Config() As SubSonic.TableSchema.Table
            Get
                ' Config and ConfigLog, just below, are separate tables with matching property and
                ' table names.
                Return SubSonic.DataService.GetSchema("Config", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " ConfigLog "
        ''' <summary>
        ''' Gets a Query object for the ConfigLog object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property ConfigLog() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("ConfigLog", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " ConvencaoMedico "
        ''' <summary>
        ''' Gets a Query object for the ConvencaoMedico object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property ConvencaoMedico() As SubSonic.TableSchema.Table
            Get
                ' The property ConvencaoMedico resolves the table ConvencaoMedicos, with a
                ' trailing s.
                Return SubSonic.DataService.GetSchema("ConvencaoMedicos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_AtualizacaoDado "
        ''' <summary>
        ''' Gets a Query object for the D_AtualizacaoDado object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_AtualizacaoDado() As SubSonic.TableSchema.Table
            Get
                ' The property D_AtualizacaoDado resolves D_AtualizacaoDados. The detail table
                ' below keeps Dados in both its property and its table name.
                Return SubSonic.DataService.GetSchema("D_AtualizacaoDados", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_AtualizacaoDadosDetelhe "
        ''' <summary>
        ''' Gets a Query object for the D_AtualizacaoDadosDetelhe object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_AtualizacaoDadosDetelhe() As SubSonic.TableSchema.Table
            Get
                ' The property D_AtualizacaoDadosDetelhe resolves D_AtualizacaoDadosDetelhes,
                ' spelled as it stands. Changing the spelling in the string would look up a
                ' different table.
                Return SubSonic.DataService.GetSchema("D_AtualizacaoDadosDetelhes", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_ClassificacaoFaltum "
        ''' <summary>
        ''' Gets a Query object for the D_ClassificacaoFaltum object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_ClassificacaoFaltum() As SubSonic.TableSchema.Table
            Get
                ' The property is D_ClassificacaoFaltum but the table passed is
                ' D_ClassificacaoFalta. Search for the table name, not the property name, when
                ' tracing use in the database.
                Return SubSonic.DataService.GetSchema("D_ClassificacaoFalta", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_GrupoImpressao "
        ''' <summary>
        ''' Gets a Query object for the D_GrupoImpressao object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_GrupoImpressao() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("D_GrupoImpressao", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_LicencaWeb "
        ''' <summary>
        ''' Gets a Query object for the D_LicencaWeb object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_LicencaWeb() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("D_LicencaWeb", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_LigacaoFaltasAIRC "
        ''' <summary>
        ''' Gets a Query object for the D_LigacaoFaltasAIRC object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_LigacaoFaltasAIRC() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("D_LigacaoFaltasAIRC", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property
#End Region

#Region " D_Log "
        ''' <summary>
        ''' Gets a Query object for the D_Log object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_Log() As SubSonic.TableSchema.Table
            Get
                ' The property D_Log passes D_LOG, with the part after the prefix in capitals. The
                ' other D_Log* tables below are separate tables, each with its own name.
                Return SubSonic.DataService.GetSchema("D_LOG", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_LogCtr_AcessoEnvioSIGA "
        ''' <summary>
        ''' Gets a Query object for the D_LogCtr_AcessoEnvioSIGA object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_LogCtrAcessoEnvioSIGA() As SubSonic.TableSchema.Table
            Get
                ' The region and summary write D_LogCtr_AcessoEnvioSIGA with an underscore after
                ' LogCtr. The property and the table name have none, so callers must write
                ' D_LogCtrAcessoEnvioSIGA.
                Return SubSonic.DataService.GetSchema("D_LogCtrAcessoEnvioSIGA", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_LogCtr_AcessoSigE "
        ''' <summary>
        ''' Gets a Query object for the D_LogCtr_AcessoSigE object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_LogCtrAcessoSige() As SubSonic.TableSchema.Table
            Get
                ' The region label is D_LogCtr_AcessoSigE, but the property and the table are both
                ' D_LogCtrAcessoSige, with no underscore and a lower-case e. Code that refers to
                ' it must use the property name exactly.
                Return SubSonic.DataService.GetSchema("D_LogCtrAcessoSige", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_LogCtr_AcessoSigeDetail "
        ''' <summary>
        ''' Gets a Query object for the D_LogCtr_AcessoSigeDetail object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_LogCtrAcessoSigeDetail() As SubSonic.TableSchema.Table
            Get
                ' The property and the table are both D_LogCtrAcessoSigeDetail, without the
                ' underscore shown in the region label. This is a separate table from
                ' D_LogCtrAcessoSige above.
                Return SubSonic.DataService.GetSchema("D_LogCtrAcessoSigeDetail", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_LogCtrAcessoSIGETratado "
        ''' <summary>
        ''' Gets a Query object for the D_LogCtrAcessoSIGETratado object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_LogCtrAcessoSIGETratado() As SubSonic.TableSchema.Table
            Get
                ' This table writes SIGE in capitals, while the two entries above write Sige. It
                ' is a separate table, and the string passed here keeps its own casing.
                Return SubSonic.DataService.GetSchema("D_LogCtrAcessoSIGETratado", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_LogHorario "
        ''' <summary>
        ''' Gets a Query object for the D_LogHorario object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_LogHorario() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("D_LogHorario", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_LogIdentificacao "
        ''' <summary>
        ''' Gets a Query object for the D_LogIdentificacao object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_LogIdentificacao() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("D_LogIdentificacao", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_LogVersao "
        ''' <summary>
        ''' Gets a Query object for the D_LogVersao object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_LogVersao() As SubSonic.TableSchema.Table
            Get
                ' D_LogVersao is a different table from Versao at the end of this class and from
                ' TabelaIRSVersao. Each has its own property.
                Return SubSonic.DataService.GetSchema("D_LogVersao", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_MotivoCessacaoFuncao "
        ''' <summary>
        ''' Gets a Query object for the D_MotivoCessacaoFuncao object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_MotivoCessacaoFuncao() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("D_MotivoCessacaoFuncao", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_PedidoFeriasEstado "
        ''' <summary>
        ''' Gets a Query object for the D_PedidoFeriasEstado object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_PedidoFeriasEstado() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("D_PedidoFeriasEstado", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_PedidoTransferenciaFuncionario "
        ''' <summary>
        ''' Gets a Query object for the D_PedidoTransferenciaFuncionario object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_PedidoTransferenciaFuncionario() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("D_PedidoTransferenciaFuncionario", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_PostoAcessoSIGE "
        ''' <summary>
        ''' Gets a Query object for the D_PostoAcessoSIGE object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_PostoAcessoSIGE() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("D_PostoAcessoSIGE", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_ReactEixo "
        ''' <summary>
        ''' Gets a Query object for the D_ReactEixo object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_ReactEixo() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("D_ReactEixo", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_TipoCategoriaDocumento "
        ''' <summary>
        ''' Gets a Query object for the D_TipoCategoriaDocumento object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_TipoCategoriaDocumento() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("D_TipoCategoriaDocumento", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_TipoFiltro "
        ''' <summary>
        ''' Gets a Query object for the D_TipoFiltro object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_TipoFiltro() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("D_TipoFiltro", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_TipoFiltroValore "
        ''' <summary>
        ''' Gets a Query object for the D_TipoFiltroValore object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_TipoFiltroValore() As SubSonic.TableSchema.Table
            Get
                ' The property D_TipoFiltroValore resolves D_TipoFiltroValores, with a trailing s.
                ' The related D_TipoFiltro above has matching names.
                Return SubSonic.DataService.GetSchema("D_TipoFiltroValores", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_TransferenciaDocenteIGEFE "
        ''' <summary>
        ''' Gets a Query object for the D_TransferenciaDocenteIGEFE object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_TransferenciaDocenteIGEFE() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("D_TransferenciaDocenteIGEFE", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_TransferenciaFuncionario "
        ''' <summary>
        ''' Gets a Query object for the D_TransferenciaFuncionario object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_TransferenciaFuncionario() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("D_TransferenciaFuncionario", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_TransferenciaFuncionarioDetalhe "
        ''' <summary>
        ''' Gets a Query object for the D_TransferenciaFuncionarioDetalhe object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_TransferenciaFuncionarioDetalhe() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("D_TransferenciaFuncionarioDetalhe", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " D_UtilizadorAutorizaFaltum "
        ''' <summary>
        ''' Gets a Query object for the D_UtilizadorAutorizaFaltum object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property D_UtilizadorAutorizaFaltum() As SubSonic.TableSchema.Table
            Get
                ' The property is D_UtilizadorAutorizaFaltum but the table passed is
                ' D_UtilizadorAutorizaFalta. The lookup follows the string.
                Return SubSonic.DataService.GetSchema("D_UtilizadorAutorizaFalta", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Desconto "
        ''' <summary>
        ''' Gets a Query object for the Desconto object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Desconto() As SubSonic.TableSchema.Table
            Get
                ' The property Desconto resolves Descontos. PessoalDesconto,
                ' RubricasDescontaDesconto and VencimentosDesconto below resolve their own tables,
                ' each ending in Descontos.
                Return SubSonic.DataService.GetSchema("Descontos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Dre "
        ''' <summary>
        ''' Gets a Query object for the Dre object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Dre() As SubSonic.TableSchema.Table
            Get
                ' The property Dre passes the table name in capitals, DRE.
                Return SubSonic.DataService.GetSchema("DRE", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " E_EmailAniversario "
        ''' <summary>
        ''' Gets a Query object for the E_EmailAniversario object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property E_EmailAniversario() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("E_EmailAniversario", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " E_EmailApagado "
        ''' <summary>
        ''' Gets a Query object for the E_EmailApagado object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property E_EmailApagado() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("E_EmailApagado", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " E_EmailEnviado "
        ''' <summary>
        ''' Gets a Query object for the E_EmailEnviado object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property E_EmailEnviado() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("E_EmailEnviado", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " E_EmailEnviadoGuia "
        ''' <summary>
        ''' Gets a Query object for the E_EmailEnviadoGuia object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property E_EmailEnviadoGuia() As SubSonic.TableSchema.Table
            Get
                ' The property E_EmailEnviadoGuia resolves E_EmailEnviadoGuias, a separate table
                ' from E_EmailEnviado just above.
                Return SubSonic.DataService.GetSchema("E_EmailEnviadoGuias", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Escalo "
        ''' <summary>
        ''' Gets a Query object for the Escalo object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Escalo() As SubSonic.TableSchema.Table
            Get
                ' The property Escalo resolves the table Escaloes. Escalo alone is not the name
                ' looked up, so search for Escaloes when tracing this table.
                Return SubSonic.DataService.GetSchema("Escaloes", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Escola "
        ''' <summary>
        ''' Gets a Query object for the Escola object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Escola() As SubSonic.TableSchema.Table
            Get
                ' Escola is a separate table from ME_Escolas, which is reached through Me_Escola
                ' further down.
                Return SubSonic.DataService.GetSchema("Escola", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " EscolaExerceClassifOrg "
        ''' <summary>
        ''' Gets a Query object for the EscolaExerceClassifOrg object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property EscolaExerceClassifOrg() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("EscolaExerceClassifOrg", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " EstadosCivi "
        ''' <summary>
        ''' Gets a Query object for the EstadosCivi object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property EstadosCivi() As SubSonic.TableSchema.Table
            Get
                ' The property EstadosCivi resolves EstadosCivis, with a trailing s.
                Return SubSonic.DataService.GetSchema("EstadosCivis", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " ExpMinFinanca "
        ''' <summary>
        ''' Gets a Query object for the ExpMinFinanca object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property ExpMinFinanca() As SubSonic.TableSchema.Table
            Get
                ' The property ExpMinFinanca resolves ExpMinFinancas. The related tables that
                ' follow keep Financas in both their property and their table name.
                Return SubSonic.DataService.GetSchema("ExpMinFinancas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " ExpMinFinancasDesempenho "
        ''' <summary>
        ''' Gets a Query object for the ExpMinFinancasDesempenho object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property ExpMinFinancasDesempenho() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("ExpMinFinancasDesempenho", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " ExpMinFinancasLOG "
        ''' <summary>
        ''' Gets a Query object for the ExpMinFinancasLOG object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property ExpMinFinancasLOG() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("ExpMinFinancasLOG", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " ExpMinFinancasSuplemento "
        ''' <summary>
        ''' Gets a Query object for the ExpMinFinancasSuplemento object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property ExpMinFinancasSuplemento() As SubSonic.TableSchema.Table
            Get
                ' The property ExpMinFinancasSuplemento resolves ExpMinFinancasSuplementos, with a
                ' trailing s.
                Return SubSonic.DataService.GetSchema("ExpMinFinancasSuplementos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " ExportacaoIGEFE "
        ''' <summary>
        ''' Gets a Query object for the ExportacaoIGEFE object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property ExportacaoIGEFE() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("ExportacaoIGEFE", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " ExportacaoIGEFELog "
        ''' <summary>
        ''' Gets a Query object for the ExportacaoIGEFELog object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property ExportacaoIGEFELog() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("ExportacaoIGEFELog", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " ExportacaoIGEFELogPessoal "
        ''' <summary>
        ''' Gets a Query object for the ExportacaoIGEFELogPessoal object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property ExportacaoIGEFELogPessoal() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("ExportacaoIGEFELogPessoal", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " ExportacaoIGEFESEPA "
        ''' <summary>
        ''' Gets a Query object for the ExportacaoIGEFESEPA object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property ExportacaoIGEFESEPA() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("ExportacaoIGEFESEPA", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " ExportacaoIGEFESEPALog "
        ''' <summary>
        ''' Gets a Query object for the ExportacaoIGEFESEPALog object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property ExportacaoIGEFESEPALog() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("ExportacaoIGEFESEPALog", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " ExportacaoMISI "
        ''' <summary>
        ''' Gets a Query object for the ExportacaoMISI object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property ExportacaoMISI() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("ExportacaoMISI", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " ExportacaoMISILOG "
        ''' <summary>
        ''' Gets a Query object for the ExportacaoMISILOG object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property ExportacaoMISILOG() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("ExportacaoMISILOG", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " ExportacaoMISIPessoalNaoExportado "
        ''' <summary>
        ''' Gets a Query object for the ExportacaoMISIPessoalNaoExportado object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property ExportacaoMISIPessoalNaoExportado() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("ExportacaoMISIPessoalNaoExportado", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Falta "
        ''' <summary>
        ''' Gets a Query object for the Falta object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Falta() As SubSonic.TableSchema.Table
            Get
                ' The property Falta resolves the table Faltas. This is a separate table from
                ' ME_Faltas, reached through Me_Falta, and from FaltasFuncionarios.
                Return SubSonic.DataService.GetSchema("Faltas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FaltasApagada "
        ''' <summary>
        ''' Gets a Query object for the FaltasApagada object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FaltasApagada() As SubSonic.TableSchema.Table
            Get
                ' The property FaltasApagada resolves FaltasApagadas. FaltasApagadasExtra, just
                ' below, is a separate table.
                Return SubSonic.DataService.GetSchema("FaltasApagadas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FaltasApagadasExtra "
        ''' <summary>
        ''' Gets a Query object for the FaltasApagadasExtra object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FaltasApagadasExtra() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FaltasApagadasExtra", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FaltasDescontaTempoServico "
        ''' <summary>
        ''' Gets a Query object for the FaltasDescontaTempoServico object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FaltasDescontaTempoServico() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FaltasDescontaTempoServico", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FaltasDescontaVencimento "
        ''' <summary>
        ''' Gets a Query object for the FaltasDescontaVencimento object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FaltasDescontaVencimento() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FaltasDescontaVencimento", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FaltasFuncionario "
        ''' <summary>
        ''' Gets a Query object for the FaltasFuncionario object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FaltasFuncionario() As SubSonic.TableSchema.Table
            Get
                ' The property FaltasFuncionario resolves FaltasFuncionarios, with a trailing s.
                Return SubSonic.DataService.GetSchema("FaltasFuncionarios", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FeriasPorAno "
        ''' <summary>
        ''' Gets a Query object for the FeriasPorAno object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FeriasPorAno() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FeriasPorAno", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroADM "
        ''' <summary>
        ''' Gets a Query object for the FicheiroADM object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroADM() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FicheiroADM", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroADMValore "
        ''' <summary>
        ''' Gets a Query object for the FicheiroADMValore object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroADMValore() As SubSonic.TableSchema.Table
            Get
                ' The property FicheiroADMValore resolves FicheiroADMValores. The LOG table below
                ' keeps Valores in both names.
                Return SubSonic.DataService.GetSchema("FicheiroADMValores", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroADMValoresLog "
        ''' <summary>
        ''' Gets a Query object for the FicheiroADMValoresLog object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroADMValoresLog() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FicheiroADMValoresLog", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroADSE "
        ''' <summary>
        ''' Gets a Query object for the FicheiroADSE object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroADSE() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FicheiroADSE", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroADSEValore "
        ''' <summary>
        ''' Gets a Query object for the FicheiroADSEValore object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroADSEValore() As SubSonic.TableSchema.Table
            Get
                ' The property FicheiroADSEValore resolves FicheiroADSEValores, with a trailing s.
                Return SubSonic.DataService.GetSchema("FicheiroADSEValores", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroADSEValoresLOG "
        ''' <summary>
        ''' Gets a Query object for the FicheiroADSEValoresLOG object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroADSEValoresLOG() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FicheiroADSEValoresLOG", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroBanco "
        ''' <summary>
        ''' Gets a Query object for the FicheiroBanco object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroBanco() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FicheiroBanco", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroBancoDGT "
        ''' <summary>
        ''' Gets a Query object for the FicheiroBancoDGT object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroBancoDGT() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FicheiroBancoDGT", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroBancoMultiMoeda "
        ''' <summary>
        ''' Gets a Query object for the FicheiroBancoMultiMoeda object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroBancoMultiMoeda() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FicheiroBancoMultiMoeda", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroBancoValore "
        ''' <summary>
        ''' Gets a Query object for the FicheiroBancoValore object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroBancoValore() As SubSonic.TableSchema.Table
            Get
                ' The property FicheiroBancoValore resolves FicheiroBancoValores.
                ' FicheiroBancoValoresLOG below is a separate table.
                Return SubSonic.DataService.GetSchema("FicheiroBancoValores", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroBancoValoresLOG "
        ''' <summary>
        ''' Gets a Query object for the FicheiroBancoValoresLOG object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroBancoValoresLOG() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FicheiroBancoValoresLOG", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroCGA "
        ''' <summary>
        ''' Gets a Query object for the FicheiroCGA object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroCGA() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FicheiroCGA", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroCGAValore "
        ''' <summary>
        ''' Gets a Query object for the FicheiroCGAValore object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroCGAValore() As SubSonic.TableSchema.Table
            Get
                ' The property FicheiroCGAValore resolves FicheiroCGAValores, with a trailing s.
                Return SubSonic.DataService.GetSchema("FicheiroCGAValores", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroCGAValoresLOG "
        ''' <summary>
        ''' Gets a Query object for the FicheiroCGAValoresLOG object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroCGAValoresLOG() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FicheiroCGAValoresLOG", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroINss "
        ''' <summary>
        ''' Gets a Query object for the FicheiroINss object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroINss() As SubSonic.TableSchema.Table
            Get
                ' The property is FicheiroINss with a lower-case ss, but the table passed is
                ' FicheiroINSS in capitals.
                Return SubSonic.DataService.GetSchema("FicheiroINSS", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroINSSValore "
        ''' <summary>
        ''' Gets a Query object for the FicheiroINSSValore object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroINSSValore() As SubSonic.TableSchema.Table
            Get
                ' The property FicheiroINSSValore resolves FicheiroINSSValores, with a trailing s.
                Return SubSonic.DataService.GetSchema("FicheiroINSSValores", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroINSSValoresLog "
        ''' <summary>
        ''' Gets a Query object for the FicheiroINSSValoresLog object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroINSSValoresLog() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FicheiroINSSValoresLog", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroIR "
        ''' <summary>
        ''' Gets a Query object for the FicheiroIR object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroIR() As SubSonic.TableSchema.Table
            Get
                ' The property is FicheiroIR, but the table passed is FicheiroIRS, with a final S
                ' that the property name lacks. Search for FicheiroIRS when tracing this table.
                Return SubSonic.DataService.GetSchema("FicheiroIRS", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroIRSValore "
        ''' <summary>
        ''' Gets a Query object for the FicheiroIRSValore object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroIRSValore() As SubSonic.TableSchema.Table
            Get
                ' The property FicheiroIRSValore resolves FicheiroIRSValores, with a trailing s.
                Return SubSonic.DataService.GetSchema("FicheiroIRSValores", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroIRSValoresLOG "
        ''' <summary>
        ''' Gets a Query object for the FicheiroIRSValoresLOG object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroIRSValoresLOG() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FicheiroIRSValoresLOG", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Ficheiross "
        ''' <summary>
        ''' Gets a Query object for the Ficheiross object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Ficheiross() As SubSonic.TableSchema.Table
            Get
                ' The property is Ficheiross, but the table passed is FicheiroSS, with the last
                ' two letters in capitals.
                Return SubSonic.DataService.GetSchema("FicheiroSS", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroSSValore "
        ''' <summary>
        ''' Gets a Query object for the FicheiroSSValore object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroSSValore() As SubSonic.TableSchema.Table
            Get
                ' The property FicheiroSSValore resolves FicheiroSSValores, with a trailing s.
                Return SubSonic.DataService.GetSchema("FicheiroSSValores", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FicheiroSSValoresLOG "
        ''' <summary>
        ''' Gets a Query object for the FicheiroSSValoresLOG object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FicheiroSSValoresLOG() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FicheiroSSValoresLOG", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FolhasVencimento "
        ''' <summary>
        ''' Gets a Query object for the FolhasVencimento object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FolhasVencimento() As SubSonic.TableSchema.Table
            Get
                ' The property FolhasVencimento resolves FolhasVencimentos. The related tables
                ' below keep Vencimentos in their property names as well.
                Return SubSonic.DataService.GetSchema("FolhasVencimentos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FolhasVencimentosDescricao "
        ''' <summary>
        ''' Gets a Query object for the FolhasVencimentosDescricao object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FolhasVencimentosDescricao() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FolhasVencimentosDescricao", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FolhasVencimentosDescricaoRubrica "
        ''' <summary>
        ''' Gets a Query object for the FolhasVencimentosDescricaoRubrica object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FolhasVencimentosDescricaoRubrica() As SubSonic.TableSchema.Table
            Get
                ' The property FolhasVencimentosDescricaoRubrica resolves
                ' FolhasVencimentosDescricaoRubricas, with a trailing s.
                Return SubSonic.DataService.GetSchema("FolhasVencimentosDescricaoRubricas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FolhasVencimentosLOG "
        ''' <summary>
        ''' Gets a Query object for the FolhasVencimentosLOG object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FolhasVencimentosLOG() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FolhasVencimentosLOG", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FolhaVencDescRubVencExtra "
        ''' <summary>
        ''' Gets a Query object for the FolhaVencDescRubVencExtra object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FolhaVencDescRubVencExtra() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FolhaVencDescRubVencExtra", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " FolhaVencimentosContabilidade "
        ''' <summary>
        ''' Gets a Query object for the FolhaVencimentosContabilidade object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property FolhaVencimentosContabilidade() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("FolhaVencimentosContabilidade", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " GrupoEscalao "
        ''' <summary>
        ''' Gets a Query object for the GrupoEscalao object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property GrupoEscalao() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("GrupoEscalao", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " GuiasVencimento "
        ''' <summary>
        ''' Gets a Query object for the GuiasVencimento object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property GuiasVencimento() As SubSonic.TableSchema.Table
            Get
                ' The property GuiasVencimento resolves GuiasVencimentos. GuiasVencimentosLOG
                ' below is a separate table.
                Return SubSonic.DataService.GetSchema("GuiasVencimentos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " GuiasVencimentosLOG "
        ''' <summary>
        ''' Gets a Query object for the GuiasVencimentosLOG object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property GuiasVencimentosLOG() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("GuiasVencimentosLOG", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " H_HorarioPessoal "
        ''' <summary>
        ''' Gets a Query object for the H_HorarioPessoal object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property H_HorarioPessoal() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("H_HorarioPessoal", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Igefe_HorasExtra "
        ''' <summary>
        ''' Gets a Query object for the Igefe_HorasExtra object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Igefe_HorasExtra() As SubSonic.TableSchema.Table
            Get
                ' The property Igefe_HorasExtra resolves IGEFE_HorasExtras, with the prefix in
                ' capitals and a trailing s.
                Return SubSonic.DataService.GetSchema("IGEFE_HorasExtras", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Igefe_HorasExtrasDetail "
        ''' <summary>
        ''' Gets a Query object for the Igefe_HorasExtrasDetail object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Igefe_HorasExtrasDetail() As SubSonic.TableSchema.Table
            Get
                ' The property uses Igefe_ while the table uses IGEFE_. The rest of the name
                ' matches.
                Return SubSonic.DataService.GetSchema("IGEFE_HorasExtrasDetail", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " IndicesNDContratado "
        ''' <summary>
        ''' Gets a Query object for the IndicesNDContratado object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property IndicesNDContratado() As SubSonic.TableSchema.Table
            Get
                ' The property IndicesNDContratado resolves IndicesNDContratados, with a trailing
                ' s.
                Return SubSonic.DataService.GetSchema("IndicesNDContratados", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " JustificacaoFalta "
        ''' <summary>
        ''' Gets a Query object for the JustificacaoFalta object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property JustificacaoFalta() As SubSonic.TableSchema.Table
            Get
                ' The property JustificacaoFalta resolves JustificacaoFaltas. JustificacoesWeb
                ' below is a separate table.
                Return SubSonic.DataService.GetSchema("JustificacaoFaltas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " JustificacoesWeb "
        ''' <summary>
        ''' Gets a Query object for the JustificacoesWeb object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property JustificacoesWeb() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("JustificacoesWeb", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Me_Acesso "
        ''' <summary>
        ''' Gets a Query object for the Me_Acesso object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_Acesso() As SubSonic.TableSchema.Table
            Get
                ' The Me_ properties from here on resolve tables whose prefix is written ME_. This
                ' one also adds a trailing s, so Me_Acesso resolves ME_Acessos.
                Return SubSonic.DataService.GetSchema("ME_Acessos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Me_Agrupamento "
        ''' <summary>
        ''' Gets a Query object for the Me_Agrupamento object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_Agrupamento() As SubSonic.TableSchema.Table
            Get
                ' The property Me_Agrupamento resolves ME_Agrupamentos, with a capital prefix and
                ' a trailing s.
                Return SubSonic.DataService.GetSchema("ME_Agrupamentos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Me_CargoSituacao_Pd "
        ''' <summary>
        ''' Gets a Query object for the Me_CargoSituacao_Pd object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_CargoSituacao_Pd() As SubSonic.TableSchema.Table
            Get
                ' The property ends in _Pd, but the table passed ends in _PD. Both the prefix and
                ' the suffix differ in case from the property name.
                Return SubSonic.DataService.GetSchema("ME_CargoSituacao_PD", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Me_Concelho "
        ''' <summary>
        ''' Gets a Query object for the Me_Concelho object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_Concelho() As SubSonic.TableSchema.Table
            Get
                ' The property Me_Concelho resolves ME_Concelhos.
                Return SubSonic.DataService.GetSchema("ME_Concelhos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Me_CursosSuperiore "
        ''' <summary>
        ''' Gets a Query object for the Me_CursosSuperiore object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_CursosSuperiore() As SubSonic.TableSchema.Table
            Get
                ' The property Me_CursosSuperiore resolves ME_CursosSuperiores, with a trailing s.
                Return SubSonic.DataService.GetSchema("ME_CursosSuperiores", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Me_Distrito "
        ''' <summary>
        ''' Gets a Query object for the Me_Distrito object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_Distrito() As SubSonic.TableSchema.Table
            Get
                ' The property Me_Distrito resolves ME_Distritos.
                Return SubSonic.DataService.GetSchema("ME_Distritos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Me_Escola "
        ''' <summary>
        ''' Gets a Query object for the Me_Escola object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_Escola() As SubSonic.TableSchema.Table
            Get
                ' The property Me_Escola resolves ME_Escolas. This is a separate table from
                ' Escola, near the top of this class.
                Return SubSonic.DataService.GetSchema("ME_Escolas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Me_Falta "
        ''' <summary>
        ''' Gets a Query object for the Me_Falta object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_Falta() As SubSonic.TableSchema.Table
            Get
                ' The property Me_Falta resolves ME_Faltas. This is a separate table from Faltas,
                ' reached through the Falta property.
                Return SubSonic.DataService.GetSchema("ME_Faltas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Me_FormacaoAcademica "
        ''' <summary>
        ''' Gets a Query object for the Me_FormacaoAcademica object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_FormacaoAcademica() As SubSonic.TableSchema.Table
            Get
                ' Only the prefix differs here: the property uses Me_ and the table ME_.
                Return SubSonic.DataService.GetSchema("ME_FormacaoAcademica", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Me_Freguesia "
        ''' <summary>
        ''' Gets a Query object for the Me_Freguesia object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_Freguesia() As SubSonic.TableSchema.Table
            Get
                ' The property Me_Freguesia resolves ME_Freguesias.
                Return SubSonic.DataService.GetSchema("ME_Freguesias", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Me_GrupoDocencium "
        ''' <summary>
        ''' Gets a Query object for the Me_GrupoDocencium object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_GrupoDocencium() As SubSonic.TableSchema.Table
            Get
                ' The property is Me_GrupoDocencium, but the table passed is ME_GrupoDocencia. The
                ' Danca and Musica tables below keep Docencia in their property names.
                Return SubSonic.DataService.GetSchema("ME_GrupoDocencia", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Me_GrupoDocenciaDanca "
        ''' <summary>
        ''' Gets a Query object for the Me_GrupoDocenciaDanca object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_GrupoDocenciaDanca() As SubSonic.TableSchema.Table
            Get
                ' Only the prefix case differs between the property and ME_GrupoDocenciaDanca.
                Return SubSonic.DataService.GetSchema("ME_GrupoDocenciaDanca", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Me_GrupoDocenciaMusica "
        ''' <summary>
        ''' Gets a Query object for the Me_GrupoDocenciaMusica object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_GrupoDocenciaMusica() As SubSonic.TableSchema.Table
            Get
                ' Only the prefix case differs between the property and ME_GrupoDocenciaMusica.
                Return SubSonic.DataService.GetSchema("ME_GrupoDocenciaMusica", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Me_Indice_Pd "
        ''' <summary>
        ''' Gets a Query object for the Me_Indice_Pd object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_Indice_Pd() As SubSonic.TableSchema.Table
            Get
                ' The property ends in _Pd, but the table passed ends in _PD.
                Return SubSonic.DataService.GetSchema("ME_Indice_PD", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Me_Indice_Pnd "
        ''' <summary>
        ''' Gets a Query object for the Me_Indice_Pnd object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_Indice_Pnd() As SubSonic.TableSchema.Table
            Get
                ' The property ends in _Pnd, but the table passed ends in _PND. This is a separate
                ' table from ME_Indice_PD above.
                Return SubSonic.DataService.GetSchema("ME_Indice_PND", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region
        Shared ReadOnly Property Me_Nacionalidade() As SubSonic.TableSchema.Table
            Get
                ' The property is Me_Nacionalidade and the table is ME_Nacionalidade. Like the
                ' other Me_ entries, it passes the same provider name as the rest of this class.
                Return SubSonic.DataService.GetSchema("ME_Nacionalidade", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property
#Region " Me_Qzp "
        ''' <summary>
        ''' Gets a Query object for the Me_Qzp object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_Qzp() As SubSonic.TableSchema.Table
            Get
                ' The property Me_Qzp resolves ME_QZP, written in capitals after the prefix.
                Return SubSonic.DataService.GetSchema("ME_QZP", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region
        Shared ReadOnly Property Me_QZP2024() As SubSonic.TableSchema.Table
            Get
                ' ME_QZP2024 is resolved as its own table, separate from ME_QZP just above.
                ' Callers choose between the two by which property they read.
                Return SubSonic.DataService.GetSchema("ME_QZP2024", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property
#Region " Me_Situacao_Pd "
        ''' <summary>
        ''' Gets a Query object for the Me_Situacao_Pd object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_Situacao_Pd() As SubSonic.TableSchema.Table
            Get
                ' The property ends in _Pd, but the table passed ends in _PD. This is a separate
                ' table from ME_CargoSituacao_PD.
                Return SubSonic.DataService.GetSchema("ME_Situacao_PD", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Me_TipoEstagio "
        ''' <summary>
        ''' Gets a Query object for the Me_TipoEstagio object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_TipoEstagio() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("ME_TipoEstagio", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Me_TipoIdentificacao "
        ''' <summary>
        ''' Gets a Query object for the Me_TipoIdentificacao object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_TipoIdentificacao() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("ME_TipoIdentificacao", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Me_Tipologia_Univ "
        ''' <summary>
        ''' Gets a Query object for the Me_Tipologia_Univ object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_Tipologia_Univ() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("ME_Tipologia_Univ", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Me_Universidade "
        ''' <summary>
        ''' Gets a Query object for the Me_Universidade object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_Universidade() As SubSonic.TableSchema.Table
            Get
                ' The property Me_Universidade resolves ME_Universidades. The related
                ' ME_Tipologia_Univ above keeps its own name.
                Return SubSonic.DataService.GetSchema("ME_Universidades", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Me_VinculoEntidade "
        ''' <summary>
        ''' Gets a Query object for the Me_VinculoEntidade object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Me_VinculoEntidade() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("ME_VinculoEntidade", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " MunicipioExpFaltasLOG "
        ''' <summary>
        ''' Gets a Query object for the MunicipioExpFaltasLOG object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property MunicipioExpFaltasLOG() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("MunicipioExpFaltasLOG", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " MunicipioExpVencimentoLOG "
        ''' <summary>
        ''' Gets a Query object for the MunicipioExpVencimentoLOG object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property MunicipioExpVencimentoLOG() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("MunicipioExpVencimentoLOG", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " NotasMensai "
        ''' <summary>
        ''' Gets a Query object for the NotasMensai object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property NotasMensai() As SubSonic.TableSchema.Table
            Get
                ' The property NotasMensai resolves NotasMensais, with a trailing s.
                Return SubSonic.DataService.GetSchema("NotasMensais", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Orgao "
        ''' <summary>
        ''' Gets a Query object for the Orgao object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Orgao() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("Orgao", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " OutrasEscolasEscolhida "
        ''' <summary>
        ''' Gets a Query object for the OutrasEscolasEscolhida object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property OutrasEscolasEscolhida() As SubSonic.TableSchema.Table
            Get
                ' The property OutrasEscolasEscolhida resolves OutrasEscolasEscolhidas.
                Return SubSonic.DataService.GetSchema("OutrasEscolasEscolhidas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PermissoesExtraUtilizador "
        ''' <summary>
        ''' Gets a Query object for the PermissoesExtraUtilizador object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PermissoesExtraUtilizador() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("PermissoesExtraUtilizador", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Pessoal "
        ''' <summary>
        ''' Gets a Query object for the Pessoal object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Pessoal() As SubSonic.TableSchema.Table
            Get
                ' Pessoal is the table that the many Pessoal* entries below are named after. Each
                ' of them is a separate table with its own lookup.
                Return SubSonic.DataService.GetSchema("Pessoal", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalAccaoFormacaoIndex "
        ''' <summary>
        ''' Gets a Query object for the PessoalAccaoFormacaoIndex object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalAccaoFormacaoIndex() As SubSonic.TableSchema.Table
            Get
                ' The property ends in Index, but the table passed ends in Indices, so the two
                ' names share only the stem.
                Return SubSonic.DataService.GetSchema("PessoalAccaoFormacaoIndices", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalAulasObservada "
        ''' <summary>
        ''' Gets a Query object for the PessoalAulasObservada object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalAulasObservada() As SubSonic.TableSchema.Table
            Get
                ' The property PessoalAulasObservada resolves PessoalAulasObservadas, with a
                ' trailing s.
                Return SubSonic.DataService.GetSchema("PessoalAulasObservadas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalAvalDesempenhoMobilizaEsc "
        ''' <summary>
        ''' Gets a Query object for the PessoalAvalDesempenhoMobilizaEsc object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalAvalDesempenhoMobilizaEsc() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("PessoalAvalDesempenhoMobilizaEsc", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalAvaliacaoDesempenho "
        ''' <summary>
        ''' Gets a Query object for the PessoalAvaliacaoDesempenho object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalAvaliacaoDesempenho() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("PessoalAvaliacaoDesempenho", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalCargo "
        ''' <summary>
        ''' Gets a Query object for the PessoalCargo object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalCargo() As SubSonic.TableSchema.Table
            Get
                ' The property PessoalCargo resolves PessoalCargos.
                Return SubSonic.DataService.GetSchema("PessoalCargos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalDescendente "
        ''' <summary>
        ''' Gets a Query object for the PessoalDescendente object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalDescendente() As SubSonic.TableSchema.Table
            Get
                ' The property PessoalDescendente resolves PessoalDescendentes.
                Return SubSonic.DataService.GetSchema("PessoalDescendentes", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalDesconto "
        ''' <summary>
        ''' Gets a Query object for the PessoalDesconto object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalDesconto() As SubSonic.TableSchema.Table
            Get
                ' The property PessoalDesconto resolves PessoalDescontos. This is a separate table
                ' from Descontos and VencimentosDescontos.
                Return SubSonic.DataService.GetSchema("PessoalDescontos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalDiasSemanaSubRefeicao "
        ''' <summary>
        ''' Gets a Query object for the PessoalDiasSemanaSubRefeicao object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalDiasSemanaSubRefeicao() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("PessoalDiasSemanaSubRefeicao", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalDuplicacaoFicha "
        ''' <summary>
        ''' Gets a Query object for the PessoalDuplicacaoFicha object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalDuplicacaoFicha() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("PessoalDuplicacaoFicha", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalEscalo "
        ''' <summary>
        ''' Gets a Query object for the PessoalEscalo object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalEscalo() As SubSonic.TableSchema.Table
            Get
                ' The property PessoalEscalo resolves PessoalEscaloes, the same pattern as Escalo
                ' and Escaloes above.
                Return SubSonic.DataService.GetSchema("PessoalEscaloes", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalEstagio "
        ''' <summary>
        ''' Gets a Query object for the PessoalEstagio object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalEstagio() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("PessoalEstagio", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalFormacaoHorasEscalao "
        ''' <summary>
        ''' Gets a Query object for the PessoalFormacaoHorasEscalao object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalFormacaoHorasEscalao() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("PessoalFormacaoHorasEscalao", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalHabilitaco "
        ''' <summary>
        ''' Gets a Query object for the PessoalHabilitaco object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalHabilitaco() As SubSonic.TableSchema.Table
            Get
                ' The property is PessoalHabilitaco, but the table passed is PessoalHabilitacoes.
                ' Search for the full table name when tracing this table.
                Return SubSonic.DataService.GetSchema("PessoalHabilitacoes", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalHorasExtraordinaria "
        ''' <summary>
        ''' Gets a Query object for the PessoalHorasExtraordinaria object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalHorasExtraordinaria() As SubSonic.TableSchema.Table
            Get
                ' The property PessoalHorasExtraordinaria resolves PessoalHorasExtraordinarias.
                ' This is a separate table from VencimentosHorasExtraordinarias.
                Return SubSonic.DataService.GetSchema("PessoalHorasExtraordinarias", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalMaterialEscola "
        ''' <summary>
        ''' Gets a Query object for the PessoalMaterialEscola object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalMaterialEscola() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("PessoalMaterialEscola", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalPenhora "
        ''' <summary>
        ''' Gets a Query object for the PessoalPenhora object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalPenhora() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("PessoalPenhora", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalPenhoraAbono "
        ''' <summary>
        ''' Gets a Query object for the PessoalPenhoraAbono object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalPenhoraAbono() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("PessoalPenhoraAbono", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalPenhoraDescontadoManual "
        ''' <summary>
        ''' Gets a Query object for the PessoalPenhoraDescontadoManual object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalPenhoraDescontadoManual() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("PessoalPenhoraDescontadoManual", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalProfessorEstagiario "
        ''' <summary>
        ''' Gets a Query object for the PessoalProfessorEstagiario object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalProfessorEstagiario() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("PessoalProfessorEstagiario", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalProgressaoCarreira "
        ''' <summary>
        ''' Gets a Query object for the PessoalProgressaoCarreira object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalProgressaoCarreira() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("PessoalProgressaoCarreira", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalReact "
        ''' <summary>
        ''' Gets a Query object for the PessoalReact object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalReact() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("PessoalReact", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalReactFse03 "
        ''' <summary>
        ''' Gets a Query object for the PessoalReactFse03 object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalReactFSE03() As SubSonic.TableSchema.Table
            Get
                ' The region label writes Fse03, but the property and the table are both
                ' PessoalReactFSE03, so callers must use the capitalised form.
                Return SubSonic.DataService.GetSchema("PessoalReactFSE03", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalSubsidioFamiliar "
        ''' <summary>
        ''' Gets a Query object for the PessoalSubsidioFamiliar object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalSubsidioFamiliar() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("PessoalSubsidioFamiliar", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalSubstTemporarium "
        ''' <summary>
        ''' Gets a Query object for the PessoalSubstTemporarium object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalSubstTemporarium() As SubSonic.TableSchema.Table
            Get
                ' The property is PessoalSubstTemporarium, but the table passed is
                ' PessoalSubstTemporaria.
                Return SubSonic.DataService.GetSchema("PessoalSubstTemporaria", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalTempoServico "
        ''' <summary>
        ''' Gets a Query object for the PessoalTempoServico object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalTempoServico() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("PessoalTempoServico", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalTempoServicoFalta "
        ''' <summary>
        ''' Gets a Query object for the PessoalTempoServicoFalta object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalTempoServicoFalta() As SubSonic.TableSchema.Table
            Get
                ' The property PessoalTempoServicoFalta resolves PessoalTempoServicoFaltas. The
                ' Discriminacao table below keeps Faltas in its property name too.
                Return SubSonic.DataService.GetSchema("PessoalTempoServicoFaltas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PessoalTempoServicoFaltasDiscriminacao "
        ''' <summary>
        ''' Gets a Query object for the PessoalTempoServicoFaltasDiscriminacao object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PessoalTempoServicoFaltasDiscriminacao() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("PessoalTempoServicoFaltasDiscriminacao", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PlanoAplicacaoVerba "
        ''' <summary>
        ''' Gets a Query object for the PlanoAplicacaoVerba object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PlanoAplicacaoVerba() As SubSonic.TableSchema.Table
            Get
                ' The property PlanoAplicacaoVerba resolves PlanoAplicacaoVerbas. The LOG and
                ' Rubricas tables below keep Verbas in both names.
                Return SubSonic.DataService.GetSchema("PlanoAplicacaoVerbas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PlanoAplicacaoVerbasLOG "
        ''' <summary>
        ''' Gets a Query object for the PlanoAplicacaoVerbasLOG object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PlanoAplicacaoVerbasLOG() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("PlanoAplicacaoVerbasLOG", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " PlanoAplicacaoVerbasRubrica "
        ''' <summary>
        ''' Gets a Query object for the PlanoAplicacaoVerbasRubrica object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property PlanoAplicacaoVerbasRubrica() As SubSonic.TableSchema.Table
            Get
                ' The property PlanoAplicacaoVerbasRubrica resolves PlanoAplicacaoVerbasRubricas.
                Return SubSonic.DataService.GetSchema("PlanoAplicacaoVerbasRubricas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " RegBioAccaoFormacao "
        ''' <summary>
        ''' Gets a Query object for the RegBioAccaoFormacao object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property RegBioAccaoFormacao() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("RegBioAccaoFormacao", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " RequisicaoFundo "
        ''' <summary>
        ''' Gets a Query object for the RequisicaoFundo object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property RequisicaoFundo() As SubSonic.TableSchema.Table
            Get
                ' The property RequisicaoFundo resolves RequisicaoFundos. The LOG, Resumo and
                ' Rubricas tables below keep Fundos in both names.
                Return SubSonic.DataService.GetSchema("RequisicaoFundos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " RequisicaoFundosLOG "
        ''' <summary>
        ''' Gets a Query object for the RequisicaoFundosLOG object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property RequisicaoFundosLOG() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("RequisicaoFundosLOG", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " RequisicaoFundosResumo "
        ''' <summary>
        ''' Gets a Query object for the RequisicaoFundosResumo object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property RequisicaoFundosResumo() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("RequisicaoFundosResumo", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " RequisicaoFundosRubrica "
        ''' <summary>
        ''' Gets a Query object for the RequisicaoFundosRubrica object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property RequisicaoFundosRubrica() As SubSonic.TableSchema.Table
            Get
                ' The property RequisicaoFundosRubrica resolves RequisicaoFundosRubricas.
                Return SubSonic.DataService.GetSchema("RequisicaoFundosRubricas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " RubricasDescontaDesconto "
        ''' <summary>
        ''' Gets a Query object for the RubricasDescontaDesconto object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property RubricasDescontaDesconto() As SubSonic.TableSchema.Table
            Get
                ' The property RubricasDescontaDesconto resolves RubricasDescontaDescontos, with a
                ' trailing s.
                Return SubSonic.DataService.GetSchema("RubricasDescontaDescontos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Sae "
        ''' <summary>
        ''' Gets a Query object for the Sae object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Sae() As SubSonic.TableSchema.Table
            Get
                ' The property Sae passes the table name in capitals, SAE.
                Return SubSonic.DataService.GetSchema("SAE", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " TabelaActividade "
        ''' <summary>
        ''' Gets a Query object for the TabelaActividade object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property TabelaActividade() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("TabelaActividade", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " TabelaAvaliacaoDesempenho "
        ''' <summary>
        ''' Gets a Query object for the TabelaAvaliacaoDesempenho object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property TabelaAvaliacaoDesempenho() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("TabelaAvaliacaoDesempenho", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " TabelaBonificacoesDeficiencium "
        ''' <summary>
        ''' Gets a Query object for the TabelaBonificacoesDeficiencium object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property TabelaBonificacoesDeficiencium() As SubSonic.TableSchema.Table
            Get
                ' The property is TabelaBonificacoesDeficiencium, but the table passed is
                ' TabelaBonificacoesDeficiencia.
                Return SubSonic.DataService.GetSchema("TabelaBonificacoesDeficiencia", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " TabelaDadosGeraisVencimento "
        ''' <summary>
        ''' Gets a Query object for the TabelaDadosGeraisVencimento object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property TabelaDadosGeraisVencimento() As SubSonic.TableSchema.Table
            Get
                ' The property TabelaDadosGeraisVencimento resolves TabelaDadosGeraisVencimentos.
                Return SubSonic.DataService.GetSchema("TabelaDadosGeraisVencimentos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " TabelaIR "
        ''' <summary>
        ''' Gets a Query object for the TabelaIR object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property TabelaIR() As SubSonic.TableSchema.Table
            Get
                ' The property is TabelaIR, but the table passed is TabelaIRS, with a final S. The
                ' TabelaIRS* entries below and TabelaIRT are separate tables.
                Return SubSonic.DataService.GetSchema("TabelaIRS", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " TabelaIRSMutuoAcordo "
        ''' <summary>
        ''' Gets a Query object for the TabelaIRSMutuoAcordo object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property TabelaIRSMutuoAcordo() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("TabelaIRSMutuoAcordo", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " TabelaIRSVersao "
        ''' <summary>
        ''' Gets a Query object for the TabelaIRSVersao object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property TabelaIRSVersao() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("TabelaIRSVersao", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " TabelaIRT "
        ''' <summary>
        ''' Gets a Query object for the TabelaIRT object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property TabelaIRT() As SubSonic.TableSchema.Table
            Get
                ' TabelaIRT is a separate table from TabelaIRS, and the property name matches it
                ' exactly.
                Return SubSonic.DataService.GetSchema("TabelaIRT", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " TabelaRubrica "
        ''' <summary>
        ''' Gets a Query object for the TabelaRubrica object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property TabelaRubrica() As SubSonic.TableSchema.Table
            Get
                ' The property TabelaRubrica resolves TabelaRubricas.
                Return SubSonic.DataService.GetSchema("TabelaRubricas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " TabelaSubsidioFamiliar "
        ''' <summary>
        ''' Gets a Query object for the TabelaSubsidioFamiliar object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property TabelaSubsidioFamiliar() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("TabelaSubsidioFamiliar", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " TabFeriado "
        ''' <summary>
        ''' Gets a Query object for the TabFeriado object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property TabFeriado() As SubSonic.TableSchema.Table
            Get
                ' The property TabFeriado resolves TabFeriados, with a trailing s.
                Return SubSonic.DataService.GetSchema("TabFeriados", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " TaxasSegurancaSocial "
        ''' <summary>
        ''' Gets a Query object for the TaxasSegurancaSocial object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property TaxasSegurancaSocial() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("TaxasSegurancaSocial", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " TempoServicoFaltaApagadaDC "
        ''' <summary>
        ''' Gets a Query object for the TempoServicoFaltaApagadaDC object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property TempoServicoFaltaApagadaDC() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("TempoServicoFaltaApagadaDC", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " TiposGratificacoesSuplemento "
        ''' <summary>
        ''' Gets a Query object for the TiposGratificacoesSuplemento object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property TiposGratificacoesSuplemento() As SubSonic.TableSchema.Table
            Get
                ' The property TiposGratificacoesSuplemento resolves
                ' TiposGratificacoesSuplementos.
                Return SubSonic.DataService.GetSchema("TiposGratificacoesSuplementos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentoOutraMoedaConfig "
        ''' <summary>
        ''' Gets a Query object for the VencimentoOutraMoedaConfig object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentoOutraMoedaConfig() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentoOutraMoedaConfig", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentoOutraMoedaValor "
        ''' <summary>
        ''' Gets a Query object for the VencimentoOutraMoedaValor object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentoOutraMoedaValor() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentoOutraMoedaValor", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Vencimento "
        ''' <summary>
        ''' Gets a Query object for the Vencimento object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Vencimento() As SubSonic.TableSchema.Table
            Get
                ' The property Vencimento resolves Vencimentos. The Vencimentos* entries that
                ' follow are separate tables, each with its own lookup.
                Return SubSonic.DataService.GetSchema("Vencimentos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosAbonoFalha "
        ''' <summary>
        ''' Gets a Query object for the VencimentosAbonoFalha object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosAbonoFalha() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosAbonoFalha resolves VencimentosAbonoFalhas.
                Return SubSonic.DataService.GetSchema("VencimentosAbonoFalhas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosAbonoGenerico "
        ''' <summary>
        ''' Gets a Query object for the VencimentosAbonoGenerico object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosAbonoGenerico() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosAbonoGenerico", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosAbono "
        ''' <summary>
        ''' Gets a Query object for the VencimentosAbono object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosAbono() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosAbono resolves VencimentosAbonos. This is a separate
                ' table from VencimentosAbonoGenerico just above and VencimentosOutrosAbonos
                ' further down.
                Return SubSonic.DataService.GetSchema("VencimentosAbonos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosAcidente "
        ''' <summary>
        ''' Gets a Query object for the VencimentosAcidente object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosAcidente() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosAcidente resolves VencimentosAcidentes.
                Return SubSonic.DataService.GetSchema("VencimentosAcidentes", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosAcidentesFalta "
        ''' <summary>
        ''' Gets a Query object for the VencimentosAcidentesFalta object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosAcidentesFalta() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosAcidentesFalta resolves VencimentosAcidentesFaltas.
                Return SubSonic.DataService.GetSchema("VencimentosAcidentesFaltas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosAjudasCusto "
        ''' <summary>
        ''' Gets a Query object for the VencimentosAjudasCusto object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosAjudasCusto() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosAjudasCusto", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosAjudasCustoExame "
        ''' <summary>
        ''' Gets a Query object for the VencimentosAjudasCustoExame object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosAjudasCustoExame() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosAjudasCustoExame resolves VencimentosAjudasCustoExames.
                Return SubSonic.DataService.GetSchema("VencimentosAjudasCustoExames", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosAlteraco "
        ''' <summary>
        ''' Gets a Query object for the VencimentosAlteraco object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosAlteraco() As SubSonic.TableSchema.Table
            Get
                ' The property is VencimentosAlteraco, but the table passed is
                ' VencimentosAlteracoes.
                Return SubSonic.DataService.GetSchema("VencimentosAlteracoes", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosAnoMesActivo "
        ''' <summary>
        ''' Gets a Query object for the VencimentosAnoMesActivo object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosAnoMesActivo() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosAnoMesActivo", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosAnosCivi "
        ''' <summary>
        ''' Gets a Query object for the VencimentosAnosCivi object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosAnosCivi() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosAnosCivi resolves VencimentosAnosCivis.
                Return SubSonic.DataService.GetSchema("VencimentosAnosCivis", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosApagado "
        ''' <summary>
        ''' Gets a Query object for the VencimentosApagado object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosApagado() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosApagado resolves VencimentosApagados.
                Return SubSonic.DataService.GetSchema("VencimentosApagados", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosBase "
        ''' <summary>
        ''' Gets a Query object for the VencimentosBase object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosBase() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosBase", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosBaseFaltasGreve "
        ''' <summary>
        ''' Gets a Query object for the VencimentosBaseFaltasGreve object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosBaseFaltasGreve() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosBaseFaltasGreve", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosBaseFaltasInjustificada "
        ''' <summary>
        ''' Gets a Query object for the VencimentosBaseFaltasInjustificada object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosBaseFaltasInjustificada() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosBaseFaltasInjustificada resolves
                ' VencimentosBaseFaltasInjustificadas.
                Return SubSonic.DataService.GetSchema("VencimentosBaseFaltasInjustificadas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosBaseFaltasJustificada "
        ''' <summary>
        ''' Gets a Query object for the VencimentosBaseFaltasJustificada object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosBaseFaltasJustificada() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosBaseFaltasJustificada resolves
                ' VencimentosBaseFaltasJustificadas. This is a separate table from the unjustified
                ' one above.
                Return SubSonic.DataService.GetSchema("VencimentosBaseFaltasJustificadas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosBaseRetroactivo "
        ''' <summary>
        ''' Gets a Query object for the VencimentosBaseRetroactivo object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosBaseRetroactivo() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosBaseRetroactivo resolves VencimentosBaseRetroactivos.
                ' The AA table below is a separate one.
                Return SubSonic.DataService.GetSchema("VencimentosBaseRetroactivos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosBaseRetroactivosAa "
        ''' <summary>
        ''' Gets a Query object for the VencimentosBaseRetroactivosAa object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosBaseRetroactivosAA() As SubSonic.TableSchema.Table
            Get
                ' The region label writes Aa, but the property and the table both end in AA.
                Return SubSonic.DataService.GetSchema("VencimentosBaseRetroactivosAA", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosBaseRetroAltPosRemun "
        ''' <summary>
        ''' Gets a Query object for the VencimentosBaseRetroAltPosRemun object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosBaseRetroAltPosRemun() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosBaseRetroAltPosRemun", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosBaseTipoFalta "
        ''' <summary>
        ''' Gets a Query object for the VencimentosBaseTipoFalta object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosBaseTipoFalta() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosBaseTipoFalta resolves VencimentosBaseTipoFaltas.
                Return SubSonic.DataService.GetSchema("VencimentosBaseTipoFaltas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosBolsaEstudo "
        ''' <summary>
        ''' Gets a Query object for the VencimentosBolsaEstudo object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosBolsaEstudo() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosBolsaEstudo", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosCessacaoFunco "
        ''' <summary>
        ''' Gets a Query object for the VencimentosCessacaoFunco object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosCessacaoFunco() As SubSonic.TableSchema.Table
            Get
                ' The property is VencimentosCessacaoFunco, but the table passed is
                ' VencimentosCessacaoFuncoes.
                Return SubSonic.DataService.GetSchema("VencimentosCessacaoFuncoes", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosColaboracaoTecnica "
        ''' <summary>
        ''' Gets a Query object for the VencimentosColaboracaoTecnica object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosColaboracaoTecnica() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosColaboracaoTecnica", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosDesconto "
        ''' <summary>
        ''' Gets a Query object for the VencimentosDesconto object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosDesconto() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosDesconto resolves VencimentosDescontos. The ADSE, CGA,
                ' IRS and SegSocial tables below are separate tables.
                Return SubSonic.DataService.GetSchema("VencimentosDescontos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosDescontosAdse "
        ''' <summary>
        ''' Gets a Query object for the VencimentosDescontosAdse object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosDescontosADSE() As SubSonic.TableSchema.Table
            Get
                ' The region label writes Adse, but the property and the table both end in ADSE.
                Return SubSonic.DataService.GetSchema("VencimentosDescontosADSE", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosDescontosCga "
        ''' <summary>
        ''' Gets a Query object for the VencimentosDescontosCga object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosDescontosCGA() As SubSonic.TableSchema.Table
            Get
                ' The region label writes Cga, but the property and the table both end in CGA.
                Return SubSonic.DataService.GetSchema("VencimentosDescontosCGA", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosDescontosIr "
        ''' <summary>
        ''' Gets a Query object for the VencimentosDescontosIr object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosDescontosIR() As SubSonic.TableSchema.Table
            Get
                ' The property ends in IR, but the table passed is VencimentosDescontosIRS, with a
                ' final S. The entries below keep IRS in their property names.
                Return SubSonic.DataService.GetSchema("VencimentosDescontosIRS", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosDescontosIrsRetroDetalhe "
        ''' <summary>
        ''' Gets a Query object for the VencimentosDescontosIrsRetroDetalhe object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosDescontosIRSRetroDetalhe() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosDescontosIRSRetroDetalhe resolves
                ' VencimentosDescontosIRSRetroDetalhes.
                Return SubSonic.DataService.GetSchema("VencimentosDescontosIRSRetroDetalhes", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosDescontosIrsSupl "
        ''' <summary>
        ''' Gets a Query object for the VencimentosDescontosIrsSupl object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosDescontosIRSSupl() As SubSonic.TableSchema.Table
            Get
                ' The region label writes Irs, but the property and the table are both
                ' VencimentosDescontosIRSSupl.
                Return SubSonic.DataService.GetSchema("VencimentosDescontosIRSSupl", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosDescontosIrsSuplRetroDetalhe "
        ''' <summary>
        ''' Gets a Query object for the VencimentosDescontosIrsSuplRetroDetalhe object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosDescontosIRSSuplRetroDetalhe() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosDescontosIRSSuplRetroDetalhe resolves
                ' VencimentosDescontosIRSSuplRetroDetalhes.
                Return SubSonic.DataService.GetSchema("VencimentosDescontosIRSSuplRetroDetalhes", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosDescontosSegSocial "
        ''' <summary>
        ''' Gets a Query object for the VencimentosDescontosSegSocial object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosDescontosSegSocial() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosDescontosSegSocial", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosDoenca "
        ''' <summary>
        ''' Gets a Query object for the VencimentosDoenca object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosDoenca() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosDoenca", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosDoencaFalta "
        ''' <summary>
        ''' Gets a Query object for the VencimentosDoencaFalta object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosDoencaFalta() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosDoencaFalta resolves VencimentosDoencaFaltas.
                Return SubSonic.DataService.GetSchema("VencimentosDoencaFaltas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosDoencaFaltasPerdaVencs "
        ''' <summary>
        ''' Gets a Query object for the VencimentosDoencaFaltasPerdaVencs object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosDoencaFaltasPerdaVenc() As SubSonic.TableSchema.Table
            Get
                ' The region label ends in PerdaVencs, but the property and the table both end in
                ' PerdaVenc, so callers must use the name without the s.
                Return SubSonic.DataService.GetSchema("VencimentosDoencaFaltasPerdaVenc", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosEmpregoInsercao "
        ''' <summary>
        ''' Gets a Query object for the VencimentosEmpregoInsercao object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosEmpregoInsercao() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosEmpregoInsercao", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosGratificaco "
        ''' <summary>
        ''' Gets a Query object for the VencimentosGratificaco object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosGratificaco() As SubSonic.TableSchema.Table
            Get
                ' The property is VencimentosGratificaco, but the table passed is
                ' VencimentosGratificacoes.
                Return SubSonic.DataService.GetSchema("VencimentosGratificacoes", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosHorasExtraordinaria "
        ''' <summary>
        ''' Gets a Query object for the VencimentosHorasExtraordinaria object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosHorasExtraordinaria() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosHorasExtraordinaria resolves
                ' VencimentosHorasExtraordinarias.
                Return SubSonic.DataService.GetSchema("VencimentosHorasExtraordinarias", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosIsencaoHorario "
        ''' <summary>
        ''' Gets a Query object for the VencimentosIsencaoHorario object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosIsencaoHorario() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosIsencaoHorario", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosOrgaosSociai "
        ''' <summary>
        ''' Gets a Query object for the VencimentosOrgaosSociai object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosOrgaosSociai() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosOrgaosSociai resolves VencimentosOrgaosSociais.
                Return SubSonic.DataService.GetSchema("VencimentosOrgaosSociais", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosOutrasPenso "
        ''' <summary>
        ''' Gets a Query object for the VencimentosOutrasPenso object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosOutrasPenso() As SubSonic.TableSchema.Table
            Get
                ' The property is VencimentosOutrasPenso, but the table passed is
                ' VencimentosOutrasPensoes.
                Return SubSonic.DataService.GetSchema("VencimentosOutrasPensoes", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosOutrosAbono "
        ''' <summary>
        ''' Gets a Query object for the VencimentosOutrosAbono object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosOutrosAbono() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosOutrosAbono resolves VencimentosOutrosAbonos.
                Return SubSonic.DataService.GetSchema("VencimentosOutrosAbonos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosParentalidade "
        ''' <summary>
        ''' Gets a Query object for the VencimentosParentalidade object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosParentalidade() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosParentalidade", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosParentalidadeDia "
        ''' <summary>
        ''' Gets a Query object for the VencimentosParentalidadeDia object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosParentalidadeDia() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosParentalidadeDia resolves VencimentosParentalidadeDias.
                Return SubSonic.DataService.GetSchema("VencimentosParentalidadeDias", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosParentalidadeFalta "
        ''' <summary>
        ''' Gets a Query object for the VencimentosParentalidadeFalta object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosParentalidadeFalta() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosParentalidadeFalta resolves
                ' VencimentosParentalidadeFaltas.
                Return SubSonic.DataService.GetSchema("VencimentosParentalidadeFaltas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosParentalidadeMese "
        ''' <summary>
        ''' Gets a Query object for the VencimentosParentalidadeMese object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosParentalidadeMese() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosParentalidadeMese resolves
                ' VencimentosParentalidadeMeses.
                Return SubSonic.DataService.GetSchema("VencimentosParentalidadeMeses", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosPessoalLimpeza "
        ''' <summary>
        ''' Gets a Query object for the VencimentosPessoalLimpeza object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosPessoalLimpeza() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosPessoalLimpeza", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosPremioDesempenho "
        ''' <summary>
        ''' Gets a Query object for the VencimentosPremioDesempenho object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosPremioDesempenho() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosPremioDesempenho", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosPrestacoesFamiliare "
        ''' <summary>
        ''' Gets a Query object for the VencimentosPrestacoesFamiliare object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosPrestacoesFamiliare() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosPrestacoesFamiliare resolves
                ' VencimentosPrestacoesFamiliares.
                Return SubSonic.DataService.GetSchema("VencimentosPrestacoesFamiliares", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosSubFeriasNatal "
        ''' <summary>
        ''' Gets a Query object for the VencimentosSubFeriasNatal object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosSubFeriasNatal() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosSubFeriasNatal", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosSubRepresentacao "
        ''' <summary>
        ''' Gets a Query object for the VencimentosSubRepresentacao object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosSubRepresentacao() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosSubRepresentacao", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosSubResidencium "
        ''' <summary>
        ''' Gets a Query object for the VencimentosSubResidencium object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosSubResidencium() As SubSonic.TableSchema.Table
            Get
                ' The property is VencimentosSubResidencium, but the table passed is
                ' VencimentosSubResidencia.
                Return SubSonic.DataService.GetSchema("VencimentosSubResidencia", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosSubsidioDesemprego "
        ''' <summary>
        ''' Gets a Query object for the VencimentosSubsidioDesemprego object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosSubsidioDesemprego() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosSubsidioDesemprego", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosSubsidioFamiliar "
        ''' <summary>
        ''' Gets a Query object for the VencimentosSubsidioFamiliar object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosSubsidioFamiliar() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosSubsidioFamiliar", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosSubsidioRefeicao "
        ''' <summary>
        ''' Gets a Query object for the VencimentosSubsidioRefeicao object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosSubsidioRefeicao() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosSubsidioRefeicao", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosSubsidioRefeicaoFalta "
        ''' <summary>
        ''' Gets a Query object for the VencimentosSubsidioRefeicaoFalta object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosSubsidioRefeicaoFalta() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosSubsidioRefeicaoFalta resolves
                ' VencimentosSubsidioRefeicaoFaltas.
                Return SubSonic.DataService.GetSchema("VencimentosSubsidioRefeicaoFaltas", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosSubTurno "
        ''' <summary>
        ''' Gets a Query object for the VencimentosSubTurno object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosSubTurno() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosSubTurno", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosSuplemento "
        ''' <summary>
        ''' Gets a Query object for the VencimentosSuplemento object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosSuplemento() As SubSonic.TableSchema.Table
            Get
                ' The property VencimentosSuplemento resolves VencimentosSuplementos.
                Return SubSonic.DataService.GetSchema("VencimentosSuplementos", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " VencimentosTrabalhoNocturno "
        ''' <summary>
        ''' Gets a Query object for the VencimentosTrabalhoNocturno object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property VencimentosTrabalhoNocturno() As SubSonic.TableSchema.Table
            Get
                Return SubSonic.DataService.GetSchema("VencimentosTrabalhoNocturno", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region

#Region " Versao "
        ''' <summary>
        ''' Gets a Query object for the Versao object in the database that you can use to build queries
        ''' </summary>
        Shared ReadOnly Property Versao() As SubSonic.TableSchema.Table
            Get
                ' Versao is a separate table from D_LogVersao and TabelaIRSVersao. Its property
                ' and table names match exactly.
                Return SubSonic.DataService.GetSchema("Versao", "SubSonicProviderGalmelioPessoal")
            End Get
        End Property

#End Region
#End Region

    End Class
End Namespace

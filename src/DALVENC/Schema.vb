Imports SubSonic.DataService
Imports SubSonic

Namespace LorroTix.DALVENC
''' <summary>
''' One shared read-only property per table. Every getter passes a table name and the provider name
''' "SubSonicProviderVencimentosP" to SubSonic's GetSchema, so all of these tables are resolved
''' through that one configured provider. The class has no fields and stores nothing. Each read of a
''' property calls GetSchema again, so any reuse of the returned TableSchema.Table is up to
''' GetSchema. The property name plays no part in the lookup; only the string literal does. Renaming
''' a property leaves database access unchanged, while editing a literal points that property at a
''' different table.
''' </summary>
Public Class Schema
    
    ''' <summary>
    ''' The property and the table share the name "_NomeBdPessoal", leading underscore included.
    ''' </summary>
    Public Shared ReadOnly Property _NomeBdPessoal() As TableSchema.Table
        Get
            ' The provider name is repeated as a literal in every getter. A change to the
            ' configured provider name has to be made in each of them. A getter left with the old
            ' name would resolve its table through a different or absent provider while the rest
            ' keep working.
            Return GetSchema("_NomeBdPessoal", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' From here on most property names are the table name with a trailing "s" removed; this one
    ''' reads table "AbonosFaltasDescontos". To find the property that serves a given table, search
    ''' for the quoted table name rather than guessing the property name.
    ''' </summary>
    Public Shared ReadOnly Property AbonosFaltasDesconto() As TableSchema.Table
        Get
            ' GetSchema is written without a qualifier. It compiles because the file imports
            ' SubSonic.DataService, and Visual Basic lets a type's shared members be called by
            ' simple name once that type is imported. A member named GetSchema added to this class
            ' would be found before the imported one and would change every getter at once.
            Return GetSchema("AbonosFaltasDescontos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This is a sibling of AbonosFaltasDesconto. Both literals end in "Descontos" and both
    ''' property names drop that final "s", yet they name two separate tables and share nothing in
    ''' this class.
    ''' </summary>
    Public Shared ReadOnly Property AbonosVinculoDesconto() As TableSchema.Table
        Get
            Return GetSchema("AbonosVinculoDescontos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The literal "AccoesFormacao" has no trailing "s" to drop, so the property name and the table
    ''' name are identical. Only the end of a name is ever shortened, and the plural "Accoes" sits
    ''' at the front.
    ''' </summary>
    Public Shared ReadOnly Property AccoesFormacao() As TableSchema.Table
        Get
            Return GetSchema("AccoesFormacao", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Acesso reads "Acessos"; Me_Acesso further down reads "ME_Acessos", a distinct table. The
    ''' same pairing holds for Concelho/Me_Concelho, Distrito/Me_Distrito, Escola/Me_Escola,
    ''' Falta/Me_Falta and Freguesium/Me_Freguesia.
    ''' </summary>
    Public Shared ReadOnly Property Acesso() As TableSchema.Table
        Get
            ' The literal differs from the one Me_Acesso passes only by the "ME_" prefix. A search
            ' for "Acessos" finds both getters, so check which one you are editing before changing
            ' a string.
            Return GetSchema("Acessos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The name is kept whole even though it starts with the plural "Actividades". The
    ''' trailing-letter trim touches only the last word, and here that word is "Curricular".
    ''' </summary>
    Public Shared ReadOnly Property ActividadesCompCurricular() As TableSchema.Table
        Get
            Return GetSchema("ActividadesCompCurricular", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This is a plain case of the trim: "Alineas" loses its last letter to give the property name
    ''' Alinea.
    ''' </summary>
    Public Shared ReadOnly Property Alinea() As TableSchema.Table
        Get
            Return GetSchema("Alineas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Name and literal are identical here. "Mes" sits in the middle of the name, so it is not
    ''' shortened the way FechaMe and Me_Me shorten a final "Mes".
    ''' </summary>
    Public Shared ReadOnly Property AnoMesActivo() As TableSchema.Table
        Get
            Return GetSchema("AnoMesActivo", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This getter reads the singular "Arquivo". ArquivosIdentificacaoCorrigido and
    ''' FalhaArquivosImportum read literals with the plural stem "Arquivos", so a search for
    ''' "Arquivo" without quotes matches all three getters.
    ''' </summary>
    Public Shared ReadOnly Property Arquivo() As TableSchema.Table
        Get
            Return GetSchema("Arquivo", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The trim applies to the last word only: "Corrigidos" becomes "Corrigido", while the leading
    ''' "Arquivos" stays plural.
    ''' </summary>
    Public Shared ReadOnly Property ArquivosIdentificacaoCorrigido() As TableSchema.Table
        Get
            Return GetSchema("ArquivosIdentificacaoCorrigidos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Worked trim: the literal "Avisos" minus its final "s" gives the property name Aviso.
    ''' </summary>
    Public Shared ReadOnly Property Aviso() As TableSchema.Table
        Get
            Return GetSchema("Avisos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Banco reads the plural "Bancos". The three FicheiroBanco getters use the singular stem
    ''' "FicheiroBanco" in their literals, so this table's name is not a prefix of theirs.
    ''' </summary>
    Public Shared ReadOnly Property Banco() As TableSchema.Table
        Get
            Return GetSchema("Bancos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Worked trim: "BlocoNotas" becomes BlocoNota, and the inner word "Bloco" is untouched.
    ''' </summary>
    Public Shared ReadOnly Property BlocoNota() As TableSchema.Table
        Get
            Return GetSchema("BlocoNotas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Bp_Banco reads "BP_Bancos", a table separate from "Bancos", which Banco reads just above.
    ''' </summary>
    Public Shared ReadOnly Property Bp_Banco() As TableSchema.Table
        Get
            ' The literal's prefix is upper-case "BP_", while the property writes "Bp_". Only the
            ' literal reaches GetSchema, so keep its casing exactly as written.
            Return GetSchema("BP_Bancos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Property Cae reads table "CAE", and the literal keeps the upper case. Dre ("DRE") and Sae
    ''' ("SAE") follow the same pattern.
    ''' </summary>
    Public Shared ReadOnly Property Cae() As TableSchema.Table
        Get
            ' Visual Basic identifiers are case-insensitive, so a second property spelled CAE
            ' could not sit beside Cae in this class. The literal's casing, by contrast, is passed
            ' to GetSchema unchanged.
            Return GetSchema("CAE", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This table is separate from SSEntPatronal and MexeuSSEntPatronal further down. Those two use
    ''' the shortened "SSEntPatronal" in their literals, so a search for "EntidadePatronal" finds
    ''' only this getter.
    ''' </summary>
    Public Shared ReadOnly Property CalculaSSEntidadePatronal() As TableSchema.Table
        Get
            Return GetSchema("CalculaSSEntidadePatronal", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The literal is singular, so name and table coincide. Me_Categoria_Pd and Me_Categoria_Pnd
    ''' read their own "ME_Categoria_" tables.
    ''' </summary>
    Public Shared ReadOnly Property CategoriaProfissional() As TableSchema.Table
        Get
            Return GetSchema("CategoriaProfissional", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Worked trim: "CentroCustos" becomes CentroCusto. PessoalCentroCusto further down applies the
    ''' same rule to "PessoalCentroCustos".
    ''' </summary>
    Public Shared ReadOnly Property CentroCusto() As TableSchema.Table
        Get
            Return GetSchema("CentroCustos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Only the final word "Educativos" loses its "s"; "Centros" and "Recursos" stay plural in the
    ''' property name.
    ''' </summary>
    Public Shared ReadOnly Property CentrosRecursosEducativo() As TableSchema.Table
        Get
            Return GetSchema("CentrosRecursosEducativos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The property is ClassX, but the table looked up is "Classes".
    ''' </summary>
    Public Shared ReadOnly Property ClassX() As TableSchema.Table
        Get
            ' Trimming "Classes" in the usual way would give "Classe", but the property is ClassX.
            ' The naming rule therefore cannot predict this name; search for the quoted literal
            ' instead.
            Return GetSchema("Classes", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Name and literal are identical. The plural "Codigos" is at the start, so nothing is trimmed;
    ''' CodigosSituacao below behaves the same way.
    ''' </summary>
    Public Shared ReadOnly Property CodigosGrupo() As TableSchema.Table
        Get
            Return GetSchema("CodigosGrupo", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' As with ArquivosIdentificacaoCorrigido, the trim hits only the final word: "Corrigidos"
    ''' becomes "Corrigido", and "CodigosPostais" keeps its plural.
    ''' </summary>
    Public Shared ReadOnly Property CodigosPostaisCorrigido() As TableSchema.Table
        Get
            Return GetSchema("CodigosPostaisCorrigidos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Nothing is trimmed here. DescontosCGACodSituacao uses the abbreviation "CodSituacao", so a
    ''' search for "CodigosSituacao" finds only this getter.
    ''' </summary>
    Public Shared ReadOnly Property CodigosSituacao() As TableSchema.Table
        Get
            Return GetSchema("CodigosSituacao", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This getter reads "ComunicacaoFaltas". D_TipoFaltaComunicacao reverses the word order and
    ''' reads a separate table.
    ''' </summary>
    Public Shared ReadOnly Property ComunicacaoFalta() As TableSchema.Table
        Get
            Return GetSchema("ComunicacaoFaltas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' "Concelhos" is trimmed to Concelho. Me_Concelho applies the same trim after its "ME_"
    ''' prefix.
    ''' </summary>
    Public Shared ReadOnly Property Concelho() As TableSchema.Table
        Get
            Return GetSchema("Concelhos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This is a short literal with nothing to trim. ConfigImportacaoDado and ConfigServidor share
    ''' the "Config" prefix, so search for "Config" with both quote marks to land on this getter
    ''' alone.
    ''' </summary>
    Public Shared ReadOnly Property Config() As TableSchema.Table
        Get
            Return GetSchema("Config", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Worked trim: "ConfigImportacaoDados" becomes ConfigImportacaoDado.
    ''' </summary>
    Public Shared ReadOnly Property ConfigImportacaoDado() As TableSchema.Table
        Get
            Return GetSchema("ConfigImportacaoDados", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Name and literal are identical; there is no final "s" to remove.
    ''' </summary>
    Public Shared ReadOnly Property ConfigServidor() As TableSchema.Table
        Get
            Return GetSchema("ConfigServidor", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The property ends in "Faltum" while the table is "D_ClassificacaoFalta".
    ''' D_UtilizadorAutorizaFaltum, FalhaArquivosImportum, Freguesium, Me_GrupoDocencium and the
    ''' other names ending in "um" or "ium" map the same way to table names ending in "a" or "ia".
    ''' </summary>
    Public Shared ReadOnly Property D_ClassificacaoFaltum() As TableSchema.Table
        Get
            ' Searching for "Faltum" finds the property but not the table. The literal's ending
            ' "Falta" also appears inside many other literals, such as "ComunicacaoFaltas", so
            ' search with the full quoted literal.
            Return GetSchema("D_ClassificacaoFalta", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This name is spelled with a plain "c". Unlike the literal at Licença, it does not depend on
    ''' the file keeping "ç" intact.
    ''' </summary>
    Public Shared ReadOnly Property D_LicencaWeb() As TableSchema.Table
        Get
            Return GetSchema("D_LicencaWeb", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Property D_Log reads table "D_LOG", in upper case.
    ''' </summary>
    Public Shared ReadOnly Property D_Log() As TableSchema.Table
        Get
            ' "D_LOG" matches the start of the literals in the six getters after it
            ' ("D_LogCtrAcessoSige", "D_LogHorario" and so on) apart from case. A case-insensitive
            ' search for "D_Log" therefore matches all seven getters.
            Return GetSchema("D_LOG", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The next two getters extend this literal. One appends "Detail"; the other writes "SIGE" in
    ''' upper case and appends "Tratado". Each of the three is its own table.
    ''' </summary>
    Public Shared ReadOnly Property D_LogCtrAcessoSige() As TableSchema.Table
        Get
            Return GetSchema("D_LogCtrAcessoSige", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The name is kept whole, because the last word "Detail" has no trailing "s" to remove.
    ''' </summary>
    Public Shared ReadOnly Property D_LogCtrAcessoSigeDetail() As TableSchema.Table
        Get
            Return GetSchema("D_LogCtrAcessoSigeDetail", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The casing "SIGE" here differs from "Sige" in the two getters above. The property copies it,
    ''' and the literal is passed to GetSchema with exactly this casing.
    ''' </summary>
    Public Shared ReadOnly Property D_LogCtrAcessoSIGETratado() As TableSchema.Table
        Get
            Return GetSchema("D_LogCtrAcessoSIGETratado", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This table is unrelated to H_HorarioPessoal and ReducaoHorario further down, despite the
    ''' shared word; each literal names its own table.
    ''' </summary>
    Public Shared ReadOnly Property D_LogHorario() As TableSchema.Table
        Get
            Return GetSchema("D_LogHorario", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property D_LogIdentificacao() As TableSchema.Table
        Get
            Return GetSchema("D_LogIdentificacao", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Four getters read literals ending in "Versao": this one, D_Versao, TabelaIRSVersao and
    ''' Versao. Search with the full quoted literal to pick the right one.
    ''' </summary>
    Public Shared ReadOnly Property D_LogVersao() As TableSchema.Table
        Get
            Return GetSchema("D_LogVersao", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Name and literal are identical. LegislacaoFuncao also ends in "Funcao", but it reads a
    ''' different table.
    ''' </summary>
    Public Shared ReadOnly Property D_MotivoCessacaoFuncao() As TableSchema.Table
        Get
            Return GetSchema("D_MotivoCessacaoFuncao", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Name and literal are identical. FeriasPorAno and VencFeriasNaoGozada also contain "Ferias",
    ''' but each reads its own table.
    ''' </summary>
    Public Shared ReadOnly Property D_PedidoFeriasEstado() As TableSchema.Table
        Get
            Return GetSchema("D_PedidoFeriasEstado", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' "SIGE" is upper case here, as in D_LogCtrAcessoSIGETratado. Posto further down reads
    ''' "Postos", a different table.
    ''' </summary>
    Public Shared ReadOnly Property D_PostoAcessoSIGE() As TableSchema.Table
        Get
            Return GetSchema("D_PostoAcessoSIGE", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Nothing is trimmed, since the name ends in "Comunicacao". ComunicacaoFalta reads the table
    ''' whose name has the same words in the opposite order.
    ''' </summary>
    Public Shared ReadOnly Property D_TipoFaltaComunicacao() As TableSchema.Table
        Get
            Return GetSchema("D_TipoFaltaComunicacao", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' MexeuUtilizadore and TipoUtilizadore read literals containing the plural "Utilizadores".
    ''' This literal keeps "Utilizador" singular.
    ''' </summary>
    Public Shared ReadOnly Property D_UtilizadorAutorizaFaltum() As TableSchema.Table
        Get
            Return GetSchema("D_UtilizadorAutorizaFalta", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property D_Versao() As TableSchema.Table
        Get
            Return GetSchema("D_Versao", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This getter reads "Descontos", which is also the stem of many literals below (DescontosADSE,
    ''' DescontosCGA and others) and the ending of PessoalDescontos and VencimentosDescontos. Search
    ''' for "Descontos" with both quote marks to find this getter alone.
    ''' </summary>
    Public Shared ReadOnly Property Desconto() As TableSchema.Table
        Get
            Return GetSchema("Descontos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' DescontosADSE and the two properties after it keep the full table name without dropping a
    ''' trailing letter.
    ''' </summary>
    Public Shared ReadOnly Property DescontosADSE() As TableSchema.Table
        Get
            ' VencimentosDescontosADSE further down ends in this same text but reads its own
            ' table. A substring search for "DescontosADSE" therefore matches four literals.
            Return GetSchema("DescontosADSE", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property DescontosADSEFacult() As TableSchema.Table
        Get
            Return GetSchema("DescontosADSEFacult", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property DescontosADSERemunDescEnt() As TableSchema.Table
        Get
            Return GetSchema("DescontosADSERemunDescEnt", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' "DescontosCGA" is the stem of the next two literals and of the one DescontosCGAReposico
    ''' reads. DescontosPrestCGA puts "CGA" at the end instead.
    ''' </summary>
    Public Shared ReadOnly Property DescontosCGA() As TableSchema.Table
        Get
            Return GetSchema("DescontosCGA", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Nothing is trimmed here. Compare CodigosSituacao, whose literal spells out "Codigos" in
    ''' full.
    ''' </summary>
    Public Shared ReadOnly Property DescontosCGACodSituacao() As TableSchema.Table
        Get
            Return GetSchema("DescontosCGACodSituacao", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property DescontosCGACodSituacaoInfo() As TableSchema.Table
        Get
            Return GetSchema("DescontosCGACodSituacaoInfo", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' DescontosCGAReposico reads "DescontosCGAReposicoes". The trailing "es" is missing from the
    ''' property name only.
    ''' </summary>
    Public Shared ReadOnly Property DescontosCGAReposico() As TableSchema.Table
        Get
            ' "DescontosCGAReposicoes" loses two letters, "es", to give the property name. This is
            ' the same "oes" to "o" change listed at Profisso.
            Return GetSchema("DescontosCGAReposicoes", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property DescontosFCT() As TableSchema.Table
        Get
            Return GetSchema("DescontosFCT", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The literals "DescontosFCT" and "DescontosFGCT" differ by one letter. When copying one
    ''' getter to make the other, a slip here would quietly point the property at the wrong table.
    ''' </summary>
    Public Shared ReadOnly Property DescontosFGCT() As TableSchema.Table
        Get
            Return GetSchema("DescontosFGCT", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' DescontosIR reads "DescontosIRS", while the next property, DescontosIRSSuplementar, keeps
    ''' "IRS" in its name. FicheiroIR ("FicheiroIRS") and TabelaIR ("TabelaIRS") follow the same
    ''' pattern as this one.
    ''' </summary>
    Public Shared ReadOnly Property DescontosIR() As TableSchema.Table
        Get
            ' A substring search for "DescontosIRS" returns both this getter and
            ' DescontosIRSSuplementar, while their property names share only "DescontosIR".
            Return GetSchema("DescontosIRS", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property DescontosIRSSuplementar() As TableSchema.Table
        Get
            Return GetSchema("DescontosIRSSuplementar", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Nothing is trimmed, since the name ends in "CGA".
    ''' </summary>
    Public Shared ReadOnly Property DescontosPrestCGA() As TableSchema.Table
        Get
            Return GetSchema("DescontosPrestCGA", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Descontosss reads "DescontosSS"; Ficheiross reads "FicheiroSS" in the same way.
    ''' </summary>
    Public Shared ReadOnly Property Descontosss() As TableSchema.Table
        Get
            ' The property writes the suffix as lower-case "ss", while the string keeps upper-case
            ' "SS". Only the string's casing reaches GetSchema.
            Return GetSchema("DescontosSS", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' "Distritos" is trimmed to Distrito. Me_Distrito reads the table with the "ME_" prefix.
    ''' </summary>
    Public Shared ReadOnly Property Distrito() As TableSchema.Table
        Get
            Return GetSchema("Distritos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This getter reads "DocFaltas". Like most getters whose literal ends in "Faltas", it drops
    ''' only the final "s".
    ''' </summary>
    Public Shared ReadOnly Property DocFalta() As TableSchema.Table
        Get
            Return GetSchema("DocFaltas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Dre() As TableSchema.Table
        Get
            Return GetSchema("DRE", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Escalo reads "Escaloes"; MailsEscalo and PessoalEscalo likewise read names ending in
    ''' "Escaloes".
    ''' </summary>
    Public Shared ReadOnly Property Escalo() As TableSchema.Table
        Get
            ' GrupoEscalao and MexeuEscalaoIndice spell the singular "Escalao" in their literals,
            ' so the "oes" trim does not apply to them.
            Return GetSchema("Escaloes", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The literal here is the singular "Escola", while Me_Escola reads the plural "ME_Escolas".
    ''' The two getters pair up by name only; their literals differ by more than the prefix.
    ''' </summary>
    Public Shared ReadOnly Property Escola() As TableSchema.Table
        Get
            Return GetSchema("Escola", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Me_AutonomiaPedagogica reads a literal ending in "Pedagogica", while this one ends in
    ''' "Pedagogico". The two strings differ in their last letter and name separate tables.
    ''' </summary>
    Public Shared ReadOnly Property EscolaAutonomiaPedagogico() As TableSchema.Table
        Get
            Return GetSchema("EscolaAutonomiaPedagogico", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Worked trim: "EscolaEntidadeElementos" becomes EscolaEntidadeElemento.
    ''' </summary>
    Public Shared ReadOnly Property EscolaEntidadeElemento() As TableSchema.Table
        Get
            Return GetSchema("EscolaEntidadeElementos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This getter pairs by name with Me_ParalelismoPedagogico, which reads
    ''' "ME_ParalelismoPedagogico". The two tables are separate.
    ''' </summary>
    Public Shared ReadOnly Property EscolaParalelismoPedagogico() As TableSchema.Table
        Get
            Return GetSchema("EscolaParalelismoPedagogico", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Four literals end in "ContratoME": this one, "ME_ContratoME", "PessoalContratoME" and
    ''' "VencimentosContratoME". In none of them is the trailing "ME" trimmed.
    ''' </summary>
    Public Shared ReadOnly Property EscolaTipoContratoME() As TableSchema.Table
        Get
            Return GetSchema("EscolaTipoContratoME", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This literal spells "ContrAssociacao", while TurmasContratoAssociacao further down spells
    ''' "ContratoAssociacao". A search on one spelling misses the other.
    ''' </summary>
    Public Shared ReadOnly Property EscolaTurmasContrAssociacao() As TableSchema.Table
        Get
            Return GetSchema("EscolaTurmasContrAssociacao", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' EstadosCivi reads "EstadosCivis".
    ''' </summary>
    Public Shared ReadOnly Property EstadosCivi() As TableSchema.Table
        Get
            ' VencimentosAnosCivi follows the same "is" to "i" trim on the literal
            ' "VencimentosAnosCivis".
            Return GetSchema("EstadosCivis", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The upper-case run "MISILOG" is kept in both property and literal.
    ''' RelatorioExportacaoFicheiro, which also contains "Exportacao", reads a separate table.
    ''' </summary>
    Public Shared ReadOnly Property ExportacaoMISILOG() As TableSchema.Table
        Get
            Return GetSchema("ExportacaoMISILOG", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This is the first of three "Falha...Importa" literals, one per getter in a row. Each keeps
    ''' its middle words plural ("Arquivos", "CodigosPostais", "Datas").
    ''' </summary>
    Public Shared ReadOnly Property FalhaArquivosImportum() As TableSchema.Table
        Get
            Return GetSchema("FalhaArquivosImporta", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property FalhaCodigosPostaisImportum() As TableSchema.Table
        Get
            Return GetSchema("FalhaCodigosPostaisImporta", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property FalhaDatasImportum() As TableSchema.Table
        Get
            Return GetSchema("FalhaDatasImporta", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Falta, Faltas_Old, FaltasApagada and FaltasApagadasExtra each read their own table. Editing
    ''' the literal of one leaves the others untouched.
    ''' </summary>
    Public Shared ReadOnly Property Falta() As TableSchema.Table
        Get
            ' "Faltas" is also the ending of many other literals, such as DocFaltas, MailFaltas
            ' and Remun1Faltas. Search with the quote marks included to reach this getter.
            Return GetSchema("Faltas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The table literal is "Faltas_OLD", in upper case, unlike the property name.
    ''' </summary>
    Public Shared ReadOnly Property Faltas_Old() As TableSchema.Table
        Get
            Return GetSchema("Faltas_OLD", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The trim hits "Apagadas", not "Faltas": "FaltasApagadas" becomes FaltasApagada.
    ''' </summary>
    Public Shared ReadOnly Property FaltasApagada() As TableSchema.Table
        Get
            Return GetSchema("FaltasApagadas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Nothing is trimmed, since the name ends in "Extra". This literal shares the "FaltasApagadas"
    ''' prefix with the getter above but names its own table.
    ''' </summary>
    Public Shared ReadOnly Property FaltasApagadasExtra() As TableSchema.Table
        Get
            Return GetSchema("FaltasApagadasExtra", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Worked trim: "FaltasFuncionarios" becomes FaltasFuncionario, and "Faltas" stays plural.
    ''' </summary>
    Public Shared ReadOnly Property FaltasFuncionario() As TableSchema.Table
        Get
            Return GetSchema("FaltasFuncionarios", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Name and literal are identical. Unlike the Mexeu getters further down, "Mexeu" is the suffix
    ''' here rather than the prefix.
    ''' </summary>
    Public Shared ReadOnly Property FaltasJustificacaoesMexeu() As TableSchema.Table
        Get
            Return GetSchema("FaltasJustificacaoesMexeu", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' FechaMe reads "FechaMes". Me_Me ("ME_Mes"), MexeuBloquearMe and MexeuFechaMe drop the final
    ''' "s" of "Mes" the same way.
    ''' </summary>
    Public Shared ReadOnly Property FechaMe() As TableSchema.Table
        Get
            ' The three FechaMes getters that follow keep "Mes" whole, because their names
            ' continue past it and only their last word is shortened.
            Return GetSchema("FechaMes", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Worked trim: "FechaMesAbonos" loses the final "s" of "Abonos".
    ''' </summary>
    Public Shared ReadOnly Property FechaMesAbono() As TableSchema.Table
        Get
            Return GetSchema("FechaMesAbonos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property FechaMesDesconto() As TableSchema.Table
        Get
            Return GetSchema("FechaMesDescontos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This name ends in "Tribunal", so nothing is dropped.
    ''' </summary>
    Public Shared ReadOnly Property FechaMesTribunal() As TableSchema.Table
        Get
            Return GetSchema("FechaMesTribunal", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property FeriasPorAno() As TableSchema.Table
        Get
            Return GetSchema("FeriasPorAno", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Each Ficheiro group below (ADSE, Banco, CGA, IRS, Seguros, SS) is three separate tables: the
    ''' base name, "...Valores" and "...ValoresLOG". Each has its own property and literal, so
    ''' renaming one of the three tables needs, within this class, only its own getter changed.
    ''' </summary>
    Public Shared ReadOnly Property FicheiroADSE() As TableSchema.Table
        Get
            ' Within each Ficheiro group, the "...Valores" getter always drops its last letter, to
            ' "...Valore". The "ValoresLOG" names match their literals, and so does the base name,
            ' except for the IRS, Seguros and SS bases noted at their own getters.
            Return GetSchema("FicheiroADSE", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property FicheiroADSEValore() As TableSchema.Table
        Get
            Return GetSchema("FicheiroADSEValores", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Nothing is trimmed, because the name ends in the upper-case "LOG" rather than in "s".
    ''' </summary>
    Public Shared ReadOnly Property FicheiroADSEValoresLOG() As TableSchema.Table
        Get
            Return GetSchema("FicheiroADSEValoresLOG", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The singular "Banco" here differs from the plural "Bancos" table that Banco reads.
    ''' </summary>
    Public Shared ReadOnly Property FicheiroBanco() As TableSchema.Table
        Get
            Return GetSchema("FicheiroBanco", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property FicheiroBancoValore() As TableSchema.Table
        Get
            Return GetSchema("FicheiroBancoValores", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property FicheiroBancoValoresLOG() As TableSchema.Table
        Get
            Return GetSchema("FicheiroBancoValoresLOG", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property FicheiroCGA() As TableSchema.Table
        Get
            Return GetSchema("FicheiroCGA", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property FicheiroCGAValore() As TableSchema.Table
        Get
            Return GetSchema("FicheiroCGAValores", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property FicheiroCGAValoresLOG() As TableSchema.Table
        Get
            Return GetSchema("FicheiroCGAValoresLOG", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The base name drops its "S" to read FicheiroIR, while its two siblings keep "IRS" in their
    ''' property names. The group therefore shares no single property prefix to search by.
    ''' </summary>
    Public Shared ReadOnly Property FicheiroIR() As TableSchema.Table
        Get
            Return GetSchema("FicheiroIRS", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property FicheiroIRSValore() As TableSchema.Table
        Get
            Return GetSchema("FicheiroIRSValores", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property FicheiroIRSValoresLOG() As TableSchema.Table
        Get
            Return GetSchema("FicheiroIRSValoresLOG", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The base is trimmed to FicheiroSeguro, while the siblings keep "Seguros" in their names
    ''' (FicheiroSegurosValore, FicheiroSegurosValoresLOG).
    ''' </summary>
    Public Shared ReadOnly Property FicheiroSeguro() As TableSchema.Table
        Get
            Return GetSchema("FicheiroSeguros", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property FicheiroSegurosValore() As TableSchema.Table
        Get
            Return GetSchema("FicheiroSegurosValores", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property FicheiroSegurosValoresLOG() As TableSchema.Table
        Get
            Return GetSchema("FicheiroSegurosValoresLOG", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The two siblings write "SS" in upper case in their property names; only this base uses
    ''' lower-case "ss".
    ''' </summary>
    Public Shared ReadOnly Property Ficheiross() As TableSchema.Table
        Get
            Return GetSchema("FicheiroSS", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property FicheiroSSValore() As TableSchema.Table
        Get
            Return GetSchema("FicheiroSSValores", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property FicheiroSSValoresLOG() As TableSchema.Table
        Get
            Return GetSchema("FicheiroSSValoresLOG", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' "FolhasVencimentos" is trimmed to FolhasVencimento. FolhasVencimentosValore keeps
    ''' "Vencimentos" plural because only its last word is trimmed.
    ''' </summary>
    Public Shared ReadOnly Property FolhasVencimento() As TableSchema.Table
        Get
            Return GetSchema("FolhasVencimentos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property FolhasVencimentosValore() As TableSchema.Table
        Get
            Return GetSchema("FolhasVencimentosValores", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This getter pairs with Me_Freguesia. That property ends in "Freguesia" because its literal
    ''' "ME_Freguesias" ends in "s" and loses only that letter, whereas "Freguesia" here becomes
    ''' "Freguesium".
    ''' </summary>
    Public Shared ReadOnly Property Freguesium() As TableSchema.Table
        Get
            Return GetSchema("Freguesia", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property GrauAcademico() As TableSchema.Table
        Get
            Return GetSchema("GrauAcademico", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The literal is singular and separate from "Grupos", which Grupo reads just below.
    ''' </summary>
    Public Shared ReadOnly Property GrupoEscalao() As TableSchema.Table
        Get
            Return GetSchema("GrupoEscalao", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This getter reads "Grupos". CodigosGrupo and the Me_GrupoDocencia getters read other tables.
    ''' </summary>
    Public Shared ReadOnly Property Grupo() As TableSchema.Table
        Get
            Return GetSchema("Grupos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This getter reads "Guias". GuiasDiscriminacao keeps "Guias" plural because its name ends in
    ''' "Discriminacao".
    ''' </summary>
    Public Shared ReadOnly Property Guia() As TableSchema.Table
        Get
            Return GetSchema("Guias", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property GuiasDiscriminacao() As TableSchema.Table
        Get
            Return GetSchema("GuiasDiscriminacao", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This is the only getter with an "H_" prefix; its literal and name match.
    ''' </summary>
    Public Shared ReadOnly Property H_HorarioPessoal() As TableSchema.Table
        Get
            Return GetSchema("H_HorarioPessoal", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This getter and the next share the "ImpVencimentoNum" prefix and differ only in the last
    ''' word. Both names are kept whole.
    ''' </summary>
    Public Shared ReadOnly Property ImpVencimentoNumFolha() As TableSchema.Table
        Get
            Return GetSchema("ImpVencimentoNumFolha", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property ImpVencimentoNumRequisicao() As TableSchema.Table
        Get
            Return GetSchema("ImpVencimentoNumRequisicao", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Worked trim: "JustificacaoFaltas" becomes JustificacaoFalta.
    ''' </summary>
    Public Shared ReadOnly Property JustificacaoFalta() As TableSchema.Table
        Get
            Return GetSchema("JustificacaoFaltas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The plural "Justificacoes" is kept because it is not the last word. JustifWebDisciplina uses
    ''' the short form "Justif" and reads its own table.
    ''' </summary>
    Public Shared ReadOnly Property JustificacoesWeb() As TableSchema.Table
        Get
            Return GetSchema("JustificacoesWeb", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property JustifWebDisciplina() As TableSchema.Table
        Get
            Return GetSchema("JustifWebDisciplinas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This is the first of five getters whose literals start with "Legislacao". Only this one ends
    ''' in "s" and is trimmed.
    ''' </summary>
    Public Shared ReadOnly Property LegislacaoFalta() As TableSchema.Table
        Get
            Return GetSchema("LegislacaoFaltas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property LegislacaoFuncao() As TableSchema.Table
        Get
            Return GetSchema("LegislacaoFuncao", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property LegislacaoGeral() As TableSchema.Table
        Get
            Return GetSchema("LegislacaoGeral", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' "LegislacaoSubTema" does not contain "LegislacaoTema", so a search for the latter still
    ''' finds only the getter below.
    ''' </summary>
    Public Shared ReadOnly Property LegislacaoSubTema() As TableSchema.Table
        Get
            Return GetSchema("LegislacaoSubTema", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property LegislacaoTema() As TableSchema.Table
        Get
            Return GetSchema("LegislacaoTema", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Both the property and the table name contain "ç". The literal must keep that character
    ''' exactly, so this file has to stay in an encoding that preserves it. If the character were
    ''' lost, the lookup would use a different name.
    ''' </summary>
    Public Shared ReadOnly Property Licença() As TableSchema.Table
        Get
            Return GetSchema("Licenças", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This name is spelled with a plain "c" and names a table separate from "Licenças".
    ''' </summary>
    Public Shared ReadOnly Property Licenciamento() As TableSchema.Table
        Get
            Return GetSchema("Licenciamento", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property ListaAntiguidade() As TableSchema.Table
        Get
            Return GetSchema("ListaAntiguidade", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Worked trim: "Logotipos" becomes Logotipo.
    ''' </summary>
    Public Shared ReadOnly Property Logotipo() As TableSchema.Table
        Get
            Return GetSchema("Logotipos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This is the first of four getters starting with "Mail". MailsEnviado and MailsEscalo use the
    ''' plural "Mails" in both name and literal.
    ''' </summary>
    Public Shared ReadOnly Property MailAniversario() As TableSchema.Table
        Get
            Return GetSchema("MailAniversarios", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property MailFalta() As TableSchema.Table
        Get
            Return GetSchema("MailFaltas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property MailsEnviado() As TableSchema.Table
        Get
            Return GetSchema("MailsEnviados", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property MailsEscalo() As TableSchema.Table
        Get
            Return GetSchema("MailsEscaloes", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property MapaApuramento() As TableSchema.Table
        Get
            Return GetSchema("MapaApuramento", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' VencMaternidade reads a separate table. This literal ends in "Faltas" and is trimmed.
    ''' </summary>
    Public Shared ReadOnly Property MaternidadePaternidadeFalta() As TableSchema.Table
        Get
            Return GetSchema("MaternidadePaternidadeFaltas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Every property starting with Me_ reads a table whose literal starts with upper-case "ME_".
    ''' Suffixes such as "_Pd", "_Pnd" and "_Qzp" are also upper case in the literal ("_PD", "_PND",
    ''' "QZP").
    ''' </summary>
    Public Shared ReadOnly Property Me_Acesso() As TableSchema.Table
        Get
            Return GetSchema("ME_Acessos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This literal uses the singular "Actividade", while ActividadesCompCurricular and
    ''' PessoalOutrasActividade read plural forms.
    ''' </summary>
    Public Shared ReadOnly Property Me_Actividade() As TableSchema.Table
        Get
            Return GetSchema("ME_Actividade", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Worked trim: "ME_Agrupamentos" becomes Me_Agrupamento.
    ''' </summary>
    Public Shared ReadOnly Property Me_Agrupamento() As TableSchema.Table
        Get
            Return GetSchema("ME_Agrupamentos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_AutonomiaPedagogica() As TableSchema.Table
        Get
            Return GetSchema("ME_AutonomiaPedagogica", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_Cargo_Pd() As TableSchema.Table
        Get
            Return GetSchema("ME_Cargo_PD", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_Categoria_Pd() As TableSchema.Table
        Get
            Return GetSchema("ME_Categoria_PD", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' "ME_Categoria_PD" and "ME_Categoria_PND" are two tables whose suffixes differ by one letter,
    ''' so copying one getter to make the other needs care.
    ''' </summary>
    Public Shared ReadOnly Property Me_Categoria_Pnd() As TableSchema.Table
        Get
            Return GetSchema("ME_Categoria_PND", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This is the first of three "ME_ClassEconomica_" tables. Their suffixes are kept whole,
    ''' underscore included.
    ''' </summary>
    Public Shared ReadOnly Property Me_ClassEconomica_Balancete() As TableSchema.Table
        Get
            Return GetSchema("ME_ClassEconomica_Balancete", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_ClassEconomica_Funcionamento() As TableSchema.Table
        Get
            Return GetSchema("ME_ClassEconomica_Funcionamento", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_ClassEconomica_Pessoal() As TableSchema.Table
        Get
            Return GetSchema("ME_ClassEconomica_Pessoal", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' "Classe" is spelled with an "e" here, unlike the "ClassEconomica" tables just above. The
    ''' property comes from trimming "ME_ClasseFaltas".
    ''' </summary>
    Public Shared ReadOnly Property Me_ClasseFalta() As TableSchema.Table
        Get
            Return GetSchema("ME_ClasseFaltas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_Concelho() As TableSchema.Table
        Get
            Return GetSchema("ME_Concelhos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Both "ME" parts are kept. The upper-case prefix becomes "Me_" in the property, while the
    ''' trailing "ME" stays upper case.
    ''' </summary>
    Public Shared ReadOnly Property Me_ContratoME() As TableSchema.Table
        Get
            Return GetSchema("ME_ContratoME", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The table name ends in "_ES" while the property ends in "_E". The same holds for the
    ''' CursoCCH, CursoGeral and CursoTecnologico properties.
    ''' </summary>
    Public Shared ReadOnly Property Me_CursoArtistico_E() As TableSchema.Table
        Get
            Return GetSchema("ME_CursoArtistico_ES", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_CursoCCH_E() As TableSchema.Table
        Get
            Return GetSchema("ME_CursoCCH_ES", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_CursoGeral_E() As TableSchema.Table
        Get
            Return GetSchema("ME_CursoGeral_ES", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Worked trim: "ME_CursoPlanosProprios" becomes Me_CursoPlanosProprio.
    ''' </summary>
    Public Shared ReadOnly Property Me_CursoPlanosProprio() As TableSchema.Table
        Get
            Return GetSchema("ME_CursoPlanosProprios", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The property writes "Efa", while the literal writes "EFA". "Cursos" is plural here, while
    ''' the "_ES" tables use the singular "Curso".
    ''' </summary>
    Public Shared ReadOnly Property Me_CursosCEF_Efa_Profissional() As TableSchema.Table
        Get
            Return GetSchema("ME_CursosCEF_EFA_Profissional", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Only the final "s" goes, leaving "Superiore". Compare Profisso, where a literal ending in
    ''' "oes" loses "es".
    ''' </summary>
    Public Shared ReadOnly Property Me_CursosSuperiore() As TableSchema.Table
        Get
            Return GetSchema("ME_CursosSuperiores", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_CursoTecnologico_E() As TableSchema.Table
        Get
            Return GetSchema("ME_CursoTecnologico_ES", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Several other literals also contain "Disciplinas", such as "ME_Tab_Completa_Disciplinas" and
    ''' "WinGA_Disciplinas_PorCiclo". Search with the full quoted literal.
    ''' </summary>
    Public Shared ReadOnly Property Me_Disciplina() As TableSchema.Table
        Get
            Return GetSchema("ME_Disciplinas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' PessoalDispensasSituaco reads a table with the plural "Dispensas". This one is singular and
    ''' carries "_PD".
    ''' </summary>
    Public Shared ReadOnly Property Me_DispensaSituacao_Pd() As TableSchema.Table
        Get
            Return GetSchema("ME_DispensaSituacao_PD", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_Distrito() As TableSchema.Table
        Get
            Return GetSchema("ME_Distritos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The property capitalises "Ou"; the table literal uses lower-case "ou".
    ''' </summary>
    Public Shared ReadOnly Property Me_EnsinoRegular_Ou_Recorrente() As TableSchema.Table
        Get
            ' A case-insensitive search for "Ou_Recorrente" finds both property and literal. A
            ' case-sensitive search for the property's spelling misses the literal.
            Return GetSchema("ME_EnsinoRegular_ou_Recorrente", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_Escola() As TableSchema.Table
        Get
            Return GetSchema("ME_Escolas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The plural "Escolas" is kept because "Privado" ends the name. Me_Indice_Pd_Privado and
    ''' Me_Indice_Pnd_Privado share the "Privado" ending.
    ''' </summary>
    Public Shared ReadOnly Property Me_EscolasPrivado() As TableSchema.Table
        Get
            Return GetSchema("ME_EscolasPrivado", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_Falta() As TableSchema.Table
        Get
            Return GetSchema("ME_Faltas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_FonteFinanciamento() As TableSchema.Table
        Get
            Return GetSchema("ME_FonteFinanciamento", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_FormacaoAcademica() As TableSchema.Table
        Get
            Return GetSchema("ME_FormacaoAcademica", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_Freguesia() As TableSchema.Table
        Get
            Return GetSchema("ME_Freguesias", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The two getters after this one extend "ME_GrupoDocencia" with "Danca" and "Musica", and keep
    ''' their literals as their names. Only this base takes the "um" ending.
    ''' </summary>
    Public Shared ReadOnly Property Me_GrupoDocencium() As TableSchema.Table
        Get
            Return GetSchema("ME_GrupoDocencia", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_GrupoDocenciaDanca() As TableSchema.Table
        Get
            Return GetSchema("ME_GrupoDocenciaDanca", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_GrupoDocenciaMusica() As TableSchema.Table
        Get
            Return GetSchema("ME_GrupoDocenciaMusica", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' PessoalHabilitaco reads a separate table whose literal has the plural "Habilitacoes".
    ''' </summary>
    Public Shared ReadOnly Property Me_HabilitacaoDocencium() As TableSchema.Table
        Get
            Return GetSchema("ME_HabilitacaoDocencia", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' There are four Indice tables: "_PD", "_PND", and each of those with "_Privado". Every one
    ''' has its own literal, so editing one leaves the other three in place.
    ''' </summary>
    Public Shared ReadOnly Property Me_Indice_Pd() As TableSchema.Table
        Get
            Return GetSchema("ME_Indice_PD", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_Indice_Pd_Privado() As TableSchema.Table
        Get
            Return GetSchema("ME_Indice_PD_Privado", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_Indice_Pnd() As TableSchema.Table
        Get
            Return GetSchema("ME_Indice_PND", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_Indice_Pnd_Privado() As TableSchema.Table
        Get
            Return GetSchema("ME_Indice_PND_Privado", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_Me() As TableSchema.Table
        Get
            Return GetSchema("ME_Mes", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_Nacionalidade() As TableSchema.Table
        Get
            Return GetSchema("ME_Nacionalidade", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_ParalelismoPedagogico() As TableSchema.Table
        Get
            Return GetSchema("ME_ParalelismoPedagogico", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_Qzp() As TableSchema.Table
        Get
            Return GetSchema("ME_QZP", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Me_DispensaSituacao_Pd and CodigosSituacao read other tables that also contain "Situacao".
    ''' </summary>
    Public Shared ReadOnly Property Me_Situacao_Pd() As TableSchema.Table
        Get
            Return GetSchema("ME_Situacao_PD", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The trim acts after the last underscore: "Disciplinas" becomes "Disciplina", while "Tab" and
    ''' "Completa" keep the case shown.
    ''' </summary>
    Public Shared ReadOnly Property Me_Tab_Completa_Disciplina() As TableSchema.Table
        Get
            Return GetSchema("ME_Tab_Completa_Disciplinas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_TipoEstagio() As TableSchema.Table
        Get
            Return GetSchema("ME_TipoEstagio", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This is a separate table from RelatorioExportacaoFicheiro and from the Ficheiro groups
    ''' above.
    ''' </summary>
    Public Shared ReadOnly Property Me_TipoFicheiro() As TableSchema.Table
        Get
            Return GetSchema("ME_TipoFicheiro", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The name is abbreviated "Univ" here. This table is separate from "ME_Universidades", which
    ''' the next getter reads.
    ''' </summary>
    Public Shared ReadOnly Property Me_Tipologia_Univ() As TableSchema.Table
        Get
            Return GetSchema("ME_Tipologia_Univ", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Me_Universidade() As TableSchema.Table
        Get
            Return GetSchema("ME_Universidades", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This is the first of seven getters whose literals start with "Mexeu". Each reads its own
    ''' table, and in each only the final word is subject to trimming.
    ''' </summary>
    Public Shared ReadOnly Property MexeuBloquearMe() As TableSchema.Table
        Get
            Return GetSchema("MexeuBloquearMes", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property MexeuEscalaoIndice() As TableSchema.Table
        Get
            Return GetSchema("MexeuEscalaoIndice", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This table is separate from "FechaMes", which FechaMe reads; only the "Mexeu" prefix tells
    ''' them apart.
    ''' </summary>
    Public Shared ReadOnly Property MexeuFechaMe() As TableSchema.Table
        Get
            Return GetSchema("MexeuFechaMes", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This literal uses the abbreviation "ReqFundos", as does NumReqFundo, while RequisicaoFundo
    ''' spells the word out.
    ''' </summary>
    Public Shared ReadOnly Property MexeuReqFundo() As TableSchema.Table
        Get
            Return GetSchema("MexeuReqFundos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property MexeuSSEntPatronal() As TableSchema.Table
        Get
            Return GetSchema("MexeuSSEntPatronal", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' "Utilizadores" loses only its "s", leaving "Utilizadore"; TipoUtilizadore is trimmed the
    ''' same way.
    ''' </summary>
    Public Shared ReadOnly Property MexeuUtilizadore() As TableSchema.Table
        Get
            Return GetSchema("MexeuUtilizadores", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property MexeuVencimento() As TableSchema.Table
        Get
            Return GetSchema("MexeuVencimentos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Mod986ROB reads "Mod986ROBS".
    ''' </summary>
    Public Shared ReadOnly Property Mod986ROB() As TableSchema.Table
        Get
            Return GetSchema("Mod986ROBS", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property MudouProcessoNome() As TableSchema.Table
        Get
            Return GetSchema("MudouProcessoNome", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property NumReqFundo() As TableSchema.Table
        Get
            Return GetSchema("NumReqFundos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This is the base of three getters whose literals start with "Oficios". The other two keep
    ''' "Oficios" plural because only their last word is trimmed.
    ''' </summary>
    Public Shared ReadOnly Property Oficio() As TableSchema.Table
        Get
            Return GetSchema("Oficios", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property OficiosAnexo() As TableSchema.Table
        Get
            Return GetSchema("OficiosAnexos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property OficiosOutro() As TableSchema.Table
        Get
            Return GetSchema("OficiosOutros", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Orgao() As TableSchema.Table
        Get
            Return GetSchema("Orgao", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Only "Escolhidas" loses its "s"; "Outras" and "Escolas" stay plural.
    ''' </summary>
    Public Shared ReadOnly Property OutrasEscolasEscolhida() As TableSchema.Table
        Get
            Return GetSchema("OutrasEscolasEscolhidas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Name and literal are identical. "Permissoes" is not the last word, so the "oes" trim does
    ''' not touch it.
    ''' </summary>
    Public Shared ReadOnly Property PermissoesExtraUtilizador() As TableSchema.Table
        Get
            Return GetSchema("PermissoesExtraUtilizador", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' "Pessoal" also starts the literals of the fourteen getters after this one. Search for
    ''' "Pessoal" with both quote marks to reach this getter alone.
    ''' </summary>
    Public Shared ReadOnly Property Pessoal() As TableSchema.Table
        Get
            Return GetSchema("Pessoal", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property PessoalActivLectiva() As TableSchema.Table
        Get
            Return GetSchema("PessoalActivLectiva", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The name has two underscore-separated parts. Only "Antigas" is trimmed to "Antiga";
    ''' "Disciplinas" stays plural.
    ''' </summary>
    Public Shared ReadOnly Property PessoalActivLectiva_DisciplinasAntiga() As TableSchema.Table
        Get
            Return GetSchema("PessoalActivLectiva_DisciplinasAntigas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The literal is already singular. VencimentosApagado and RegistoBiograficosApagado come from
    ''' plural literals ending in "Apagados".
    ''' </summary>
    Public Shared ReadOnly Property PessoalApagado() As TableSchema.Table
        Get
            Return GetSchema("PessoalApagado", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property PessoalCentroCusto() As TableSchema.Table
        Get
            Return GetSchema("PessoalCentroCustos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property PessoalContratoME() As TableSchema.Table
        Get
            Return GetSchema("PessoalContratoME", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property PessoalDesconto() As TableSchema.Table
        Get
            Return GetSchema("PessoalDescontos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property PessoalDispensasSituaco() As TableSchema.Table
        Get
            Return GetSchema("PessoalDispensasSituacoes", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property PessoalEscalo() As TableSchema.Table
        Get
            Return GetSchema("PessoalEscaloes", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property PessoalEstagio() As TableSchema.Table
        Get
            Return GetSchema("PessoalEstagio", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property PessoalEstatistica() As TableSchema.Table
        Get
            Return GetSchema("PessoalEstatistica", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property PessoalHabilitaco() As TableSchema.Table
        Get
            Return GetSchema("PessoalHabilitacoes", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' "Semanais" drops its "s", leaving "Semanai", the same trim as EstadosCivi and TabelaNivei.
    ''' </summary>
    Public Shared ReadOnly Property PessoalHorasSemanai() As TableSchema.Table
        Get
            Return GetSchema("PessoalHorasSemanais", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property PessoalOutrasActividade() As TableSchema.Table
        Get
            Return GetSchema("PessoalOutrasActividades", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property PessoalSubstituicaoTemporarium() As TableSchema.Table
        Get
            Return GetSchema("PessoalSubstituicaoTemporaria", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Worked trim: "Postos" becomes Posto.
    ''' </summary>
    Public Shared ReadOnly Property Posto() As TableSchema.Table
        Get
            Return GetSchema("Postos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Profisso reads "Profissoes". The same change from "oes" to "o" applies to
    ''' PessoalDispensasSituaco, PessoalHabilitaco, TabelaRectificaco, VencGratificaco,
    ''' VencimentosAlteraco, VencimentosDeslocaco, VencIndeminizaco and VencOutrasPenso.
    ''' </summary>
    Public Shared ReadOnly Property Profisso() As TableSchema.Table
        Get
            Return GetSchema("Profissoes", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property ReducaoHorario() As TableSchema.Table
        Get
            Return GetSchema("ReducaoHorario", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This name uses the abbreviation "RegBio", while RegistoBiografico and its two neighbours
    ''' spell the words out. AccoesFormacao uses the plural "Accoes" and reads another table.
    ''' </summary>
    Public Shared ReadOnly Property RegBioAccaoFormacao() As TableSchema.Table
        Get
            Return GetSchema("RegBioAccaoFormacao", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property RegistoBiografico() As TableSchema.Table
        Get
            Return GetSchema("RegistoBiografico", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property RegistoBiograficoFalta() As TableSchema.Table
        Get
            Return GetSchema("RegistoBiograficoFaltas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' "Biograficos" is plural here but singular in the two getters above; only "Apagados" is
    ''' trimmed.
    ''' </summary>
    Public Shared ReadOnly Property RegistoBiograficosApagado() As TableSchema.Table
        Get
            Return GetSchema("RegistoBiograficosApagados", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property RelatorioExportacaoFicheiro() As TableSchema.Table
        Get
            Return GetSchema("RelatorioExportacaoFicheiros", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The literal ends in a digit, so nothing is trimmed. Remun1Faltas, VencRemun1 and
    ''' VencRemun1Retroactivos are separate tables that share the "Remun1" text.
    ''' </summary>
    Public Shared ReadOnly Property Remun1() As TableSchema.Table
        Get
            Return GetSchema("Remun1", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Remun1Falta() As TableSchema.Table
        Get
            Return GetSchema("Remun1Faltas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The next getter keeps "Fundos" plural and trims "Valores" instead.
    ''' </summary>
    Public Shared ReadOnly Property RequisicaoFundo() As TableSchema.Table
        Get
            Return GetSchema("RequisicaoFundos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property RequisicaoFundosValore() As TableSchema.Table
        Get
            Return GetSchema("RequisicaoFundosValores", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Sae() As TableSchema.Table
        Get
            Return GetSchema("SAE", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Seguradora() As TableSchema.Table
        Get
            Return GetSchema("Seguradoras", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Sindicato() As TableSchema.Table
        Get
            Return GetSchema("Sindicatos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' SSEntPatronalValore below trims "Valores", and MexeuSSEntPatronal reads a third table.
    ''' </summary>
    Public Shared ReadOnly Property SSEntPatronal() As TableSchema.Table
        Get
            Return GetSchema("SSEntPatronal", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property SSEntPatronalValore() As TableSchema.Table
        Get
            Return GetSchema("SSEntPatronalValores", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' VencSubRefeicao reads a separate table; this literal's "Faltas" ending is trimmed.
    ''' </summary>
    Public Shared ReadOnly Property SubRefeicaoFalta() As TableSchema.Table
        Get
            Return GetSchema("SubRefeicaoFaltas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' VencSubsidioFamiliar and SubsidioFamiliarFilho read separate tables. TabelaSubFamiliar
    ''' abbreviates the word to "Sub".
    ''' </summary>
    Public Shared ReadOnly Property SubsidioFamiliar() As TableSchema.Table
        Get
            Return GetSchema("SubsidioFamiliar", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property SubsidioFamiliarFilho() As TableSchema.Table
        Get
            Return GetSchema("SubsidioFamiliarFilhos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This property and the ones after it, up to Sysuser, read tables with all-lower-case names
    ''' such as "syscolumns". They go through the same provider as the application tables.
    ''' </summary>
    Public Shared ReadOnly Property Syscolumn() As TableSchema.Table
        Get
            ' The plural "syscolumns" is trimmed to Syscolumn in the same way as the application
            ' tables, with only the first letter capitalised.
            Return GetSchema("syscolumns", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Syscomment() As TableSchema.Table
        Get
            Return GetSchema("syscomments", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Sysdepend() As TableSchema.Table
        Get
            Return GetSchema("sysdepends", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Sysfilegroup() As TableSchema.Table
        Get
            Return GetSchema("sysfilegroups", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Sysfile() As TableSchema.Table
        Get
            Return GetSchema("sysfiles", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Sysfiles1 reads "sysfiles1", a different table from "sysfiles", which Sysfile reads just
    ''' above.
    ''' </summary>
    Public Shared ReadOnly Property Sysfiles1() As TableSchema.Table
        Get
            Return GetSchema("sysfiles1", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Sysforeignkey() As TableSchema.Table
        Get
            Return GetSchema("sysforeignkeys", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Sysfulltextcatalog() As TableSchema.Table
        Get
            Return GetSchema("sysfulltextcatalogs", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The literal does not end in "s", so the property keeps the full name, capitalised.
    ''' </summary>
    Public Shared ReadOnly Property Sysfulltextnotify() As TableSchema.Table
        Get
            Return GetSchema("sysfulltextnotify", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' "sysindexes" loses "es", not just "s", to give Sysindex.
    ''' </summary>
    Public Shared ReadOnly Property Sysindex() As TableSchema.Table
        Get
            Return GetSchema("sysindexes", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Sysindexkey() As TableSchema.Table
        Get
            Return GetSchema("sysindexkeys", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Sysmember() As TableSchema.Table
        Get
            Return GetSchema("sysmembers", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Sysobject() As TableSchema.Table
        Get
            Return GetSchema("sysobjects", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Syspermission() As TableSchema.Table
        Get
            Return GetSchema("syspermissions", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' "sysproperties" becomes Sysproperty: the ending "ies" is replaced by "y" rather than simply
    ''' cut.
    ''' </summary>
    Public Shared ReadOnly Property Sysproperty() As TableSchema.Table
        Get
            Return GetSchema("sysproperties", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Sysprotect() As TableSchema.Table
        Get
            Return GetSchema("sysprotects", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Sysreference() As TableSchema.Table
        Get
            Return GetSchema("sysreferences", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Systype() As TableSchema.Table
        Get
            Return GetSchema("systypes", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property Sysuser() As TableSchema.Table
        Get
            Return GetSchema("sysusers", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' T_Codigos_Postai reads "T_CODIGOS_POSTAIS", in upper case. CodigosPostaisCorrigido and
    ''' FalhaCodigosPostaisImportum read other tables.
    ''' </summary>
    Public Shared ReadOnly Property T_Codigos_Postai() As TableSchema.Table
        Get
            ' The property keeps the underscores but trims "POSTAIS" to "Postai" and switches to
            ' mixed case.
            Return GetSchema("T_CODIGOS_POSTAIS", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The singular "Actividade" appears here as in Me_Actividade, but the two getters read
    ''' separate tables.
    ''' </summary>
    Public Shared ReadOnly Property TabelaActividade() As TableSchema.Table
        Get
            Return GetSchema("TabelaActividade", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The literal ends in "Deficiencia", so the property takes the "um" ending.
    ''' </summary>
    Public Shared ReadOnly Property TabelaBonifDeficiencium() As TableSchema.Table
        Get
            Return GetSchema("TabelaBonifDeficiencia", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property TabelaIR() As TableSchema.Table
        Get
            Return GetSchema("TabelaIRS", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' "IRS" is kept whole here, unlike in TabelaIR just above.
    ''' </summary>
    Public Shared ReadOnly Property TabelaIRSVersao() As TableSchema.Table
        Get
            Return GetSchema("TabelaIRSVersao", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property TabelaLink() As TableSchema.Table
        Get
            Return GetSchema("TabelaLinks", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' TabelaNivei reads "TabelaNiveis". TabelaNiveis_2008 and TabelaNiveis_2014 keep the full name
    ''' and read separate tables.
    ''' </summary>
    Public Shared ReadOnly Property TabelaNivei() As TableSchema.Table
        Get
            Return GetSchema("TabelaNiveis", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property TabelaNiveis_2008() As TableSchema.Table
        Get
            Return GetSchema("TabelaNiveis_2008", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property TabelaNiveis_2014() As TableSchema.Table
        Get
            Return GetSchema("TabelaNiveis_2014", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property TabelaOrcamento() As TableSchema.Table
        Get
            Return GetSchema("TabelaOrcamentos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property TabelaRectificaco() As TableSchema.Table
        Get
            Return GetSchema("TabelaRectificacoes", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This getter reads "Tabelas". TabelasBDAP keeps "Tabelas" because its name continues, and
    ''' many other literals begin with "Tabela", so search with the quote marks.
    ''' </summary>
    Public Shared ReadOnly Property Tabela() As TableSchema.Table
        Get
            Return GetSchema("Tabelas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property TabelasBDAP() As TableSchema.Table
        Get
            Return GetSchema("TabelasBDAP", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property TabelaSubFamiliar() As TableSchema.Table
        Get
            Return GetSchema("TabelaSubFamiliar", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This name uses the abbreviated "Tab" prefix, unlike the "Tabela" getters. The property is
    ''' trimmed from "TabFeriados".
    ''' </summary>
    Public Shared ReadOnly Property TabFeriado() As TableSchema.Table
        Get
            Return GetSchema("TabFeriados", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The name ends in "Social", so the plural "Taxas" at the front stays.
    ''' </summary>
    Public Shared ReadOnly Property TaxasSegurancaSocial() As TableSchema.Table
        Get
            Return GetSchema("TaxasSegurancaSocial", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This is a separate table from "TaxasSegurancaSocial" above, and each property reads only its
    ''' own.
    ''' </summary>
    Public Shared ReadOnly Property TaxasSegurancaSocialMaior2010() As TableSchema.Table
        Get
            Return GetSchema("TaxasSegurancaSocialMaior2010", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This short literal begins several others ("TipoUtilizadores",
    ''' "TiposGratificacoesSuplementos"), so search with the quote marks.
    ''' </summary>
    Public Shared ReadOnly Property Tipo() As TableSchema.Table
        Get
            Return GetSchema("Tipo", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Only "Suplementos" is trimmed. VencGratificaco and VencSuplemento read other tables.
    ''' </summary>
    Public Shared ReadOnly Property TiposGratificacoesSuplemento() As TableSchema.Table
        Get
            Return GetSchema("TiposGratificacoesSuplementos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property TipoUtilizadore() As TableSchema.Table
        Get
            Return GetSchema("TipoUtilizadores", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property TurmasContratoAssociacao() As TableSchema.Table
        Get
            Return GetSchema("TurmasContratoAssociacao", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property UtilVencimento() As TableSchema.Table
        Get
            Return GetSchema("UtilVencimentos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This is the first of many getters whose literals start with "Venc". As elsewhere, only the
    ''' last word is trimmed, so "VencAbonosFalhas" gives VencAbonosFalha.
    ''' </summary>
    Public Shared ReadOnly Property VencAbonosFalha() As TableSchema.Table
        Get
            Return GetSchema("VencAbonosFalhas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The name ends in the singular "Custo", so nothing is dropped. CentroCusto, by contrast,
    ''' comes from the plural "CentroCustos".
    ''' </summary>
    Public Shared ReadOnly Property VencAjudasCusto() As TableSchema.Table
        Get
            Return GetSchema("VencAjudasCusto", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencAssistFamiliar() As TableSchema.Table
        Get
            Return GetSchema("VencAssistFamiliar", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This table is separate from "VencAssistFamiliar"; its "Faltas" ending is trimmed.
    ''' </summary>
    Public Shared ReadOnly Property VencAssistFamiliarFalta() As TableSchema.Table
        Get
            Return GetSchema("VencAssistFamiliarFaltas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencAvisoPrevio() As TableSchema.Table
        Get
            Return GetSchema("VencAvisoPrevio", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' VencDatasPagamentosDescontos below keeps "Pagamentos" plural and trims "Descontos" instead.
    ''' </summary>
    Public Shared ReadOnly Property VencDatasPagamento() As TableSchema.Table
        Get
            Return GetSchema("VencDatasPagamentos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencDatasPagamentosDesconto() As TableSchema.Table
        Get
            Return GetSchema("VencDatasPagamentosDescontos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencDiuturnidade() As TableSchema.Table
        Get
            Return GetSchema("VencDiuturnidades", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencExame() As TableSchema.Table
        Get
            Return GetSchema("VencExames", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' VencExames__ reads "VencExames__", double underscore included. It is a different table from
    ''' "VencExames", which VencExame reads.
    ''' </summary>
    Public Shared ReadOnly Property VencExames__() As TableSchema.Table
        Get
            Return GetSchema("VencExames__", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencFeriasNaoGozada() As TableSchema.Table
        Get
            Return GetSchema("VencFeriasNaoGozadas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencGratificaco() As TableSchema.Table
        Get
            Return GetSchema("VencGratificacoes", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencHora() As TableSchema.Table
        Get
            Return GetSchema("VencHoras", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' "Vencimentos" starts the literals of the eleven getters after this one, and ends
    ''' FolhasVencimentos, MexeuVencimentos and UtilVencimentos. Search with the quote marks.
    ''' </summary>
    Public Shared ReadOnly Property Vencimento() As TableSchema.Table
        Get
            Return GetSchema("Vencimentos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencimentosAbono() As TableSchema.Table
        Get
            Return GetSchema("VencimentosAbonos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencimentosAdenda() As TableSchema.Table
        Get
            Return GetSchema("VencimentosAdenda", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencimentosAlteraco() As TableSchema.Table
        Get
            Return GetSchema("VencimentosAlteracoes", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencimentosAnosCivi() As TableSchema.Table
        Get
            Return GetSchema("VencimentosAnosCivis", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencimentosApagado() As TableSchema.Table
        Get
            Return GetSchema("VencimentosApagados", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencimentosContratoME() As TableSchema.Table
        Get
            Return GetSchema("VencimentosContratoME", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencimentosDesconto() As TableSchema.Table
        Get
            Return GetSchema("VencimentosDescontos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencimentosDescontosADSE() As TableSchema.Table
        Get
            Return GetSchema("VencimentosDescontosADSE", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencimentosDeslocaco() As TableSchema.Table
        Get
            Return GetSchema("VencimentosDeslocacoes", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Only the last word, "Verdes", loses its "s".
    ''' </summary>
    Public Shared ReadOnly Property VencimentosRecibosVerde() As TableSchema.Table
        Get
            Return GetSchema("VencimentosRecibosVerdes", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' "Retroativo" is spelled without a "c" here, while VencRemun1Retroactivos spells it with one,
    ''' so a single search term will not find both.
    ''' </summary>
    Public Shared ReadOnly Property VencimentosRetroativo() As TableSchema.Table
        Get
            Return GetSchema("VencimentosRetroativo", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencIndeminizaco() As TableSchema.Table
        Get
            Return GetSchema("VencIndeminizacoes", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencLayOFF() As TableSchema.Table
        Get
            Return GetSchema("VencLayOFF", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This table is separate from "VencLayOFF". Where the words meet, the name reads "OFFF", and
    ''' the final "Faltas" is trimmed.
    ''' </summary>
    Public Shared ReadOnly Property VencLayOFFFalta() As TableSchema.Table
        Get
            Return GetSchema("VencLayOFFFaltas", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencMaternidade() As TableSchema.Table
        Get
            Return GetSchema("VencMaternidade", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencOutraSitLimpeza() As TableSchema.Table
        Get
            Return GetSchema("VencOutraSitLimpeza", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencOutrasPenso() As TableSchema.Table
        Get
            Return GetSchema("VencOutrasPensoes", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The name ends in the singular "Familiar", so nothing is trimmed, and "Outras" stays plural.
    ''' </summary>
    Public Shared ReadOnly Property VencOutrasPrestFamiliar() As TableSchema.Table
        Get
            Return GetSchema("VencOutrasPrestFamiliar", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencOutrosAbono() As TableSchema.Table
        Get
            Return GetSchema("VencOutrosAbonos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The table name keeps "_SemIdent". It is a separate table from "VencOutrosAbonos", which
    ''' VencOutrosAbono reads.
    ''' </summary>
    Public Shared ReadOnly Property VencOutrosAbonos_SemIdent() As TableSchema.Table
        Get
            Return GetSchema("VencOutrosAbonos_SemIdent", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencRemun1() As TableSchema.Table
        Get
            Return GetSchema("VencRemun1", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencRemun1Retroactivo() As TableSchema.Table
        Get
            Return GetSchema("VencRemun1Retroactivos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' "Complementares" loses only its "s", leaving "Complementare"; VencRemunSuplementare is
    ''' trimmed the same way.
    ''' </summary>
    Public Shared ReadOnly Property VencRemunComplementare() As TableSchema.Table
        Get
            Return GetSchema("VencRemunComplementares", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencRemunSuplementare() As TableSchema.Table
        Get
            Return GetSchema("VencRemunSuplementares", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This is the base of five "VencRemunVariavel" literals. The other four append an upper-case
    ''' code and read separate tables.
    ''' </summary>
    Public Shared ReadOnly Property VencRemunVariavel() As TableSchema.Table
        Get
            Return GetSchema("VencRemunVariavel", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencRemunVariavelCEF() As TableSchema.Table
        Get
            Return GetSchema("VencRemunVariavelCEF", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencRemunVariavelCNO() As TableSchema.Table
        Get
            Return GetSchema("VencRemunVariavelCNO", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencRemunVariavelPOPH() As TableSchema.Table
        Get
            Return GetSchema("VencRemunVariavelPOPH", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencRemunVariavelPROF() As TableSchema.Table
        Get
            Return GetSchema("VencRemunVariavelPROF", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencSeguro() As TableSchema.Table
        Get
            Return GetSchema("VencSeguros", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencSFN() As TableSchema.Table
        Get
            Return GetSchema("VencSFN", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencSubRefeicao() As TableSchema.Table
        Get
            Return GetSchema("VencSubRefeicao", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencSubsidioFamiliar() As TableSchema.Table
        Get
            Return GetSchema("VencSubsidioFamiliar", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' This name uses the abbreviation "Subs", which is distinct from the "Subsidio" used in
    ''' VencSubsidioFamiliar.
    ''' </summary>
    Public Shared ReadOnly Property VencSubsNocturno() As TableSchema.Table
        Get
            Return GetSchema("VencSubsNocturno", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property VencSuplemento() As TableSchema.Table
        Get
            Return GetSchema("VencSuplementos", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' Three other literals end in "Versao", so searching for the quoted "Versao" is the only way
    ''' to find this getter alone.
    ''' </summary>
    Public Shared ReadOnly Property Versao() As TableSchema.Table
        Get
            Return GetSchema("Versao", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    ''' <summary>
    ''' The two WinGA properties keep the table names unchanged, underscores included.
    ''' </summary>
    Public Shared ReadOnly Property WinGA_Disciplinas_PorCiclo() As TableSchema.Table
        Get
            Return GetSchema("WinGA_Disciplinas_PorCiclo", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
    Public Shared ReadOnly Property WinGA_RelCursosDAPP() As TableSchema.Table
        Get
            ' A new table needs a new shared read-only property of this same shape, with its own
            ' table literal and the same provider literal.
            Return GetSchema("WinGA_RelCursosDAPP", "SubSonicProviderVencimentosP")
        End Get
    End Property
    
End Class
End Namespace

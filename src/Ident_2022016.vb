' Adds twelve columns to D_HabilitacoesCEFTipo4eCFC, with one CriaCampo call each and Nothing as
' the last argument. Book, sheet, document number and code fields are VARCHAR_255. The PasseJovem
' and link fields are VARCHAR_4000, the PIT experience area is VARCHAR_MAX and
' CertificadoDiplomaDL54 is a BIT. ChildRun calls Migrate.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Ident_2022016
  Inherits IdentHelper
  Implements IUpdateBD

#Region "Script BD"
  Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
    MotherRun(pkEscola)
  End Sub

  ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
    Get
      Return BdItem.IDENT
    End Get
  End Property

  ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2022, 10, 27, 15, 15, 0)
    End Get
  End Property

  Public Overrides Function Version() As String
    Return "2022.016"
  End Function

  Public Overrides Sub ChildRun(pkEscola As Integer)
    Migrate()
  End Sub

  ''' <summary>
  ''' Each call is preceded by a '#| name | type |' row naming the column and its kind. Texto fields
  ''' map to VARCHAR sizes and Sim/Não maps to BIT.
  ''' </summary>
  Sub Migrate()
    ' The table name is held in one constant so every call targets the same table.
    Const tabela As String = "D_HabilitacoesCEFTipo4eCFC"
    '#| Livro	| Texto |
    CriaCampo("Livro", tabela, BDs.DataType.VARCHAR_255, Nothing)

    '#| Folha	| Texto |
    CriaCampo("Folha", tabela, BDs.DataType.VARCHAR_255, Nothing)

    '#| NumeroDocumentoDiploma	| Texto |
    CriaCampo("NumeroDocumentoDiploma", tabela, BDs.DataType.VARCHAR_255, Nothing)

    '#| CodigoDocumentoDiploma	| Texto |
    CriaCampo("CodigoDocumentoDiploma", tabela, BDs.DataType.VARCHAR_255, Nothing)


    '#| PasseJovemDiploma	| Texto |
    CriaCampo("PasseJovemDiploma", tabela, BDs.DataType.VARCHAR_4000, Nothing)

    '#| NumeroDocumentoCertificado	| Texto |
    CriaCampo("NumeroDocumentoCertificado", tabela, BDs.DataType.VARCHAR_255, Nothing)


    '#| CodigoDocumentoCertificado	| Texto |
    CriaCampo("CodigoDocumentoCertificado", tabela, BDs.DataType.VARCHAR_255, Nothing)

    '#| PasseJovemCertificado	| Texto |
    CriaCampo("PasseJovemCertificado", tabela, BDs.DataType.VARCHAR_4000, Nothing)


    '#| AreaExperienciasDesenvolvidasPIT	| Texto |
    CriaCampo("AreaExperienciasDesenvolvidasPIT", tabela, BDs.DataType.VARCHAR_MAX, Nothing)


    '#| LinkCertificado	| Texto |
    CriaCampo("LinkCertificado", tabela, BDs.DataType.VARCHAR_4000, Nothing)

    '#| LinkDiploma	| Texto |
    CriaCampo("LinkDiploma", tabela, BDs.DataType.VARCHAR_4000, Nothing)

    '#| CertificadoDiplomaDL54	| Sim/Não | Não

    CriaCampo("CertificadoDiplomaDL54", tabela, BDs.DataType.BIT, Nothing)
  End Sub
#End Region

End Class
End Namespace

Imports System.ComponentModel

Namespace LorroTix
''' <summary>
''' Values are explicit, and each description begins with a lowercase article.
''' </summary>
Public Enum Tipo
    <Description("a anulação de matrícula")> AnulacaoMatricula = 1
    <Description("o certificado de habilitações")> CertificadoHabilitacoes = 2
    <Description("a anulação de matrícula a disciplinas")> AnulacaoMatriculaDisciplinas = 3
End Enum
End Namespace

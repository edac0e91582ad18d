Imports System.ComponentModel

Namespace LorroTix
''' <summary>
''' Values run from 0 to 7 in declaration order. Inserting a member renumbers the ones after it.
''' </summary>
Friend Enum App
    <Description("Legis")> Legis
    <Description("GestPessoalAcores")> GestPessoalAcores
    <Description("GalmelioAlunos")> Regular
    <Description("GestRecursosAcores")> GestRecursosAcores
    <Description("GalmelioGallerex")> GalmelioGallerex
    <Description("Fundo Social Europeu")> FSE
    <Description("GalmelioContabilidade")> Contabilidade
    <Description("Portalone")> Portalone
End Enum
End Namespace

' Maps rows of the dbo table M_RegistoAprendizagemIntegradaConteudosLingua through OrmLite, with
' StringLength caps on the text columns.
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.IdentOrmModel

    <ServiceStack.OrmLite.Schema("dbo")>
    <ServiceStack.DataAnnotations.Alias("M_RegistoAprendizagemIntegradaConteudosLingua")>
    Public Class RegistoAprendizagemIntegradaConteudosLingua
        Inherits OrmBase

        Public Property IdAluno As Integer

        <StringLength(4000)>
        Public Property Descricao As String

        <StringLength(4000)>
        Public Property Disciplina As String

        <StringLength(15)>
        Public Property MencaoQualitativa As String


        Public Property Deleted As Boolean

        <StringLength(500)>
        Public Property DeletedBy As String
        ''' <summary>
        ''' Set to the construction time, so a new instance carries a date even while Deleted is
        ''' False.
        ''' </summary>
        Public Property DeletedOn As Date = Now

        Public Property AnoLetivo As Integer

    End Class

End Namespace

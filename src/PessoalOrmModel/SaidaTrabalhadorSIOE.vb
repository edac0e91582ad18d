' Two OrmLite mappings in the dbo schema, both inheriting from OrmBaseWithStatusAndDeletedBy.
' FreguesiasSIOE pairs an IdFreguesia with its Freguesia text. SaidaTrabalhadorSIOE records, per
' NIF within an Ano and Mes, a DataSaida, MotivoSaida and SubMotivoSaida codes, an optional
' DataEntrada, and a CodigoSIOE with its Designacao.
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Imports System.Linq.Expressions
Imports LorroTix
Imports ServiceStack.OrmLite.OrmLiteUtils

Namespace LorroTix.PessoalOrmModel

    <ServiceStack.OrmLite.SchemaAttribute("dbo")>
    <ServiceStack.DataAnnotations.Alias("FreguesiasSIOE")>
    Public Class FreguesiasSIOE
        Inherits OrmBaseWithStatusAndDeletedBy

        Public Property IdFreguesia As Integer
        Public Property Freguesia As String

        Public Sub New()
        End Sub
    End Class

    <ServiceStack.OrmLite.SchemaAttribute("dbo")>
    <ServiceStack.DataAnnotations.Alias("SaidaTrabalhadorSIOE")>
    Public Class SaidaTrabalhadorSIOE
        Inherits OrmBaseWithStatusAndDeletedBy

        Public Property Ano As Integer
        Public Property Mes As Integer
        Public Property NIF As Integer
        Public Property DataSaida As Date
        Public Property MotivoSaida As Integer
        Public Property SubMotivoSaida As Integer
        ''' <summary>
        ''' Nullable, so a row can have no DataEntrada, while the non-nullable DataSaida always has
        ''' a value.
        ''' </summary>
        Public Property DataEntrada As Date?

        Public Property CodigoSIOE As String
        Public Property Designacao As String

        Public Sub New()
        End Sub

    End Class

End Namespace

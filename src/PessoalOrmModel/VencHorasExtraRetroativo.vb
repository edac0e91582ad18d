' Maps rows of dbo.VencimentosHorasExtraRetroativos through OrmLite; the class name differs from
' the table, so the Alias attribute sets the table name. Each row carries integer keys and period
' fields plus Double hour and value columns, with no logic or validation of its own.
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Imports System.ComponentModel.DataAnnotations.Schema
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.PessoalOrmModel
<Schema("dbo")>
<[Alias]("VencimentosHorasExtraRetroativos")>
Public Class VencHorasExtraRetroativo
    Inherits OrmBaseWithStatusAndDeletedBy


    Public Property FK_Pessoal As Integer
    Public Property FK_Escola As Integer
    Public Property AnoVencimento As Integer
    Public Property MesVencimento As Integer
    Public Property Ano As Integer
    Public Property Mes As Integer
    Public Property IndiceAtual As Integer
    ''' <summary>
    ''' Sixteen hour columns follow: eight base names and the same eight with an R suffix, all
    ''' Double and defaulting to 0 when unset.
    ''' </summary>
    Public Property Horas1DL As Double
    Public Property Horas1DNL As Double
    Public Property Horas2DL As Double
    Public Property Horas2DNL As Double
    Public Property Horas1NL As Double
    Public Property Horas1NNL As Double
    Public Property Horas2NL As Double
    Public Property Horas2NNL As Double
    Public Property Horas1DLR As Double
    Public Property Horas1DNLR As Double
    Public Property Horas2DLR As Double
    Public Property Horas2DNLR As Double
    Public Property Horas1NLR As Double
    Public Property Horas1NNLR As Double
    Public Property Horas2NLR As Double
    Public Property Horas2NNLR As Double
    Public Property RetroativoDiurnas As Double
    Public Property RetroativoNoturnas As Double
    Public Property RetroativoDiurnasAA As Double
    Public Property RetroativoNoturnasAA As Double
    Public Property ValorRetroativo As Double

End Class

End Namespace

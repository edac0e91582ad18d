' Maps an organisation row to the dbo.D_Organizacao table through OrmLite, holding its academic
' year, designation, type and flags. Its period list is not stored with it and must be filled by
' the caller before GetPeriodosLetivosTXT can format anything.
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Imports InovarMais.Core.Extensions

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    <[Alias]("D_Organizacao")>
    Public Class Organizacao
        Inherits OrmBase


        Public Property AnoLetivo As Integer
        <StringLength(500)>
        Public Property Designacao As String
        Public Property PDAPorAno As Boolean
        Public Property [Base] As Boolean
        Public Property Tipo As TipoOrganizacao
        Public Property Disponivel As Boolean
        ''' <summary>
        ''' Ignore keeps this list out of the table, and it starts empty, so formatting an unloaded
        ''' organisation yields an empty string.
        ''' </summary>
        <Ignore>
        Public Property Periodos As New List(Of OrganizacaoPeriodo)

        Public Function GetPeriodosLetivosTXT() As String
            ' Me is required because the local name shadows the property, and each period becomes
            ' "Designacao (Inicio a Fim)" before all are joined with "; ".
            Dim Periodos = From l In Me.Periodos Select $"{l.Designacao} ({l.Inicio.To_ddmmyyyy_ZeroPadded} a {l.Fim.To_ddmmyyyy_ZeroPadded})"
            Return String.Join("; ", Periodos)
        End Function

        Public Enum TipoOrganizacao
            Classica
            Semestre
            Trimestre
        End Enum

    End Class


End Namespace

' OrmLite row type for dbo.gr_Configuracoes holding an optional file id, a file name and the
' ObsObrigatoria flag.
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    <[Alias]("gr_Configuracoes")>
    Public Class GestaoRecursosConfiguracoes

        Inherits OrmBaseWithStatus

        ''' <summary>
        ''' Nullable, so a row with no file stores NULL rather than 0.
        ''' </summary>
        Public Property IdFicheiroRegulamento As Integer?
        ''' <summary>
        ''' Named in full because both imported namespaces declare StringLength; this picks the
        ''' System.ComponentModel one with 250 characters.
        ''' </summary>
        <System.ComponentModel.DataAnnotations.StringLength(250)>
        Public Property NomeFicheiroRegulamento As String
        Public Property ObsObrigatoria As Boolean

    End Class

End Namespace

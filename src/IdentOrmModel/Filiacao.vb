Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.OrmLite

Namespace LorroTix.IdentOrmModel


    <ServiceStack.OrmLite.Schema("dbo")>
    <ServiceStack.DataAnnotations.Alias("I_Filiacao")>
    Public Class Filiacao
        Inherits OrmBaseWithStatusAndDeletedBy

        ''' <summary>
        ''' o id do aluno
        ''' </summary>
        ''' <remarks>
        ''' em vez de usar id no esquema
        ''' </remarks>
        Public Property IdAluno As Integer

        Public Property IdParentesco As Integer


        ''' <summary>
        ''' Nothing means no validity date was recorded for the identity document.
        ''' </summary>
        Public Property ValidadeDocIdent As Nullable(Of Date)
        <StringLength(100)>
        Public Property Funcao As String

        ''' <summary>
        ''' Kept as text up to 30 characters, so any format or prefix is stored as typed.
        ''' </summary>
        <StringLength(30)>
        Public Property TelefoneLocalTrabalho As String

    End Class
End Namespace

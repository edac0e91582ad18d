' Maps one dbo-schema configuration record through ServiceStack.OrmLite, made up of integer year
' and type fields, a name, count bounds and a set of Boolean switches. The only behaviour is in
' the constructor, which turns one switch on; every other field keeps its type's default until the
' caller sets it.
#Region " Imports "

Imports SubSonic.Schema
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports ServiceStack.DataAnnotations
Imports System.ComponentModel.DataAnnotations
Imports System.ComponentModel.DataAnnotations.Schema

#End Region

Namespace LorroTix.IdentOrmModel
    <ServiceStack.OrmLite.SchemaAttribute("dbo")>
    Public Class AtividadeExtraConfigTipo
        Inherits OrmBaseWithStatus

#Region " Constantes "
#End Region

#Region " Variáveis Internas "
#End Region

#Region " Construtores "

        ''' <summary>
        ''' RegistoAvaliacao starts True on a new instance, whereas the other Boolean properties
        ''' start False; any value assigned after construction replaces it.
        ''' </summary>
        Public Sub New()
            Me.RegistoAvaliacao = True
        End Sub

#End Region

#Region " Propriedades "

        Public Property AnoLetivo() As Int32

        Public Property Tipo() As Int32

        ''' <summary>
        ''' Limits Nome to 250 characters through the StringLength annotation.
        ''' </summary>
        <StringLength(250)>
        Public Property Nome() As String
        Public Property MaxAtividades() As Int32

        Public Property ApenasPercursos() As Boolean
        Public Property MinAtividades() As Int32
        Public Property ListaEspera() As Boolean

        Public Property Ativo() As Boolean

        Public Property OcultaTecnicos() As Boolean
        Public Property OcultaPropina() As Boolean


        Public Property OcultaNumInscricoes() As Boolean
        Public Property OcultaDescricao() As Boolean
        Public Property OcultaListaEspera() As Boolean

        Public Property IdTipoAvaliacao() As Int32
        Public Property RegistoAvaliacao() As Boolean
        Public Property NaoPermiteCancelar() As Boolean

        Public Property EscolhaUnicaDiaHora() As Boolean


#End Region

    End Class
End Namespace

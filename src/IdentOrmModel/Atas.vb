' Defines two OrmLite-mapped records in the dbo schema: a meeting minute in table A_Atas and its
' extra participants in A_AtasOutrosElementos, linked through IdAta. The minute keeps its lists
' and dictionary each as one serialized column, while its OutrosElementos list is kept out of the
' table.
Imports System.ComponentModel.DataAnnotations
Imports i9.Services
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite

Namespace LorroTix.IdentOrmModel
    <Schema("dbo")>
    <[Alias]("A_Atas")>
    Public Class Atas
        Inherits OrmBase
        ''' <summary>
        ''' Members carry explicit values 0 to 3, so their numbers stay fixed even if the order
        ''' changes.
        ''' </summary>
        Enum TipoAta
            ConcelhoTurma = 0
            Departamento = 1
            Grupo = 2
            DirecaoCurso = 3
        End Enum

        Property Tipo As TipoAta
        Property App As InovarMais.Core.Shared.AppItem
        Property IdDepartamento As Integer
        Property GruposDepartamento As New Dictionary(Of String, List(Of Integer))
        Property IdsTurma As New List(Of Integer)
        Property IdCurso As Integer
        Property Grupo As String
        Property Numero As Integer
        Property Data As Date
        Property IdSala As Integer
        Property Encerrada As Boolean
        Property IdPresidente As Integer
        Property IdSecretario As Integer
        Property OrdemDeTrabalhos As New List(Of String)
        Property TextoAta As String
        Property IdsAnexos As New List(Of Integer)
        ''' <summary>
        ''' Not a column of A_Atas; the matching rows live in A_AtasOutrosElementos and must be
        ''' loaded or saved separately from the minute.
        ''' </summary>
        <Ignore>
        Property OutrosElementos As List(Of AtasOutrosElementos) = New List(Of AtasOutrosElementos)
    End Class

    <Schema("dbo")>
    <[Alias]("A_AtasOutrosElementos")>
    Public Class AtasOutrosElementos
        Inherits OrmBase
        Property IdAta As Integer
        <StringLength(500)>
        Property Servico As String
        <StringLength(500)>
        Property Nome As String
        Property IdUtilizador As Integer
        <StringLength(500)>
        Property Email As String
    End Class

End Namespace

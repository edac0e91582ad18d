' Maps rows of dbo.EFA_MatriculaModulo to an OrmLite class through the Schema and Alias
' attributes, with each property matched to a column by name.
Imports ServiceStack.OrmLite
Imports ServiceStack.DataAnnotations

Namespace LorroTix.EFAOrmModel

    <Schema("dbo")>
    <[Alias]("EFA_MatriculaModulo")>
    Public Class MatriculaModulo
        Inherits OrmBaseWithStatus

        ' PROPRIEDADES DO 'MatriculaModulo' 
        Public Property IdMatricula As Int32

        Public Property IdModuloUFCD As Int32

        Public Property IdModuloEscolar As Int32

        Public Property IdModuloProprio As Int32

        Public Property IdTurma As Int32

        Public Property Cerificado As Boolean

        Public Property Avaliacao As String

        Public Property Habilitacao As Boolean

        ''' <summary>
        ''' The brackets escape the VB keyword Data so it can serve as the property and column name.
        ''' Date? lets it hold NULL.
        ''' </summary>
        Public Property [Data] As Date?

        Public Property pkMatriculaOriginal As Int32

        Public Property pkMatriculaModuloUFCDOriginal As Int32

        Public Property pkMatriculaModuloOriginal As Int32

    End Class
End Namespace

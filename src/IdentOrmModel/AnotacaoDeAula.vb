' Maps the dbo.D_AnotacaoDeAula table for OrmLite. Each row ties a note text to a teacher,
' student, subject, group, type, class and AppItem, and spans a start and an end time.
Imports LorroTix.SubSonicProviders.GalmelioSubSonicProvider
Imports SubSonic.Schema
Imports SubSonic.DataProviders
Imports SubSonic.Utilities
Imports SubSonic.SqlGeneration.Schema
Imports ServiceStack.OrmLite
Imports ServiceStack.DataAnnotations

Imports InovarMais.Avaliacoes.Utils.Elements

Namespace LorroTix.IdentOrmModel
<Schema("dbo")>
<[Alias]("D_AnotacaoDeAula")>
Public Class AnotacaoDeAula
   Inherits OrmBaseWithStatusAndDeletedBy
   Public Property IdDocente As Integer
   Public Property IdAluno As Integer
   Public Property IdDisciplina As Integer
   Public Property IdGrupo As Integer
   Public Property IdTipo As Integer
   Public Property IdTurma As Integer
   Public Property AppItem As Integer
   Public Property DataInicio As DateTime
   Public Property DataFim As DateTime
   ''' <summary>
   ''' Anotacao has no StringLength, so its column takes OrmLite's default string size rather than a
   ''' fixed limit.
   ''' </summary>
   Public Property Anotacao As String
End Class
End Namespace

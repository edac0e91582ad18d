' OrmLite row for dbo.TmpAuxilioEmailEncarregadoEducacao. It records an old and a new email for
' one Pk_EncarregadoEducacao linked to a Pk_Aluno, together with the parentesco id, a
' personal-email flag, an AppItem value and a date.
Imports InovarMais.Core
Imports InovarMais.Avaliacoes
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Namespace LorroTix.IdentOrmModel
<Schema("dbo")>
<[Alias]("TmpAuxilioEmailEncarregadoEducacao")>
Public Class TmpAuxilioEmailEncarregadoEducacao
    Inherits OrmBase

    Public Property Pk_Aluno As Integer
    Public Property NumeroProcesso As Integer
    Public Property Pk_EncarregadoEducacao As Integer
    Public Property IdParentesco As Integer
    Public Property EmailAntigo As String
    Public Property EmailNovo As String
    Public Property IsEmailPessoal As Boolean
    Public Property AppItem As Integer
    Public Property Data As DateTime
End Class
End Namespace

' Writes one exam record row through the SubSonic ActiveRecord base class. Insert and Update each
' build a fresh instance from their arguments, copy every column value onto it, and call Save with
' the name of the current identity. Update differs only by setting the primary key and clearing
' IsNew, so the same Save call writes over an existing row instead of adding one. The identity
' comes from the web request when one is active, otherwise from the calling thread's principal, so
' both methods can be called from web and non-web code.
Imports System
Imports LorroTix.DALENSINOBASICO
Imports SubSonic
Imports System.Web
Imports System.Threading

Namespace LorroTix.DALENSINOBASICO
Partial Public Class RegistoExameSecundario
    Inherits ActiveRecord(Of RegistoExameSecundario)

    ''' <summary>
    ''' Adds a new row from the given values; no primary key is assigned here, and the audit fields
    ''' are taken exactly as passed.
    ''' </summary>
    Public Shared Sub Insert(ByVal varNumBI As String, _
                             ByVal varExame As String, _
                             ByVal varFase As String, _
                             ByVal varChamada As String, _
                             ByVal varParaAprov As String, _
                             ByVal varInterno As String, _
                             ByVal varParaMelh As String, _
                             ByVal varDiscip As String, _
                             ByVal varClass_Exam As String, _
                             ByVal varClass_Prova1 As String, _
                             ByVal varClass_Prova2 As String, _
                             ByVal varFk_Disciplina As Integer, _
                             ByVal varFk_Matricula As Integer, _
                             ByVal varFk_Aluno As Integer, _
                             ByVal varCreatedOn As DateTime, _
                             ByVal varCreatedBy As String, _
                             ByVal varModifiedOn As DateTime, _
                             ByVal varModifiedBy As String)

        ' A newly constructed ActiveRecord instance is marked as new, so the Save below inserts a
        ' row rather than updating one.
        Dim item As New RegistoExameSecundario()

        item.NumBI = varNumBI
        item.Exame = varExame
        item.Fase = varFase
        item.Chamada = varChamada
        item.ParaAprov = varParaAprov
        item.Interno = varInterno
        item.ParaMelh = varParaMelh
        item.Discip = varDiscip
        item.Class_Exam = varClass_Exam
        item.Class_Prova1 = varClass_Prova1
        item.Class_Prova2 = varClass_Prova2
        item.Fk_Disciplina = varFk_Disciplina
        item.Fk_Matricula = varFk_Matricula
        item.Fk_Aluno = varFk_Aluno
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' HttpContext.Current is Nothing outside an ASP.NET request, for example on a background
        ' thread or in a non-web host, so the thread principal serves as the fallback source of
        ' the user name.
        If (HttpContext.Current IsNot Nothing) Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


    ''' <summary>
    ''' Replaces every column of the row with the given key. Nothing is read from the database
    ''' first, so callers must pass the current values of fields they do not mean to change,
    ''' including CreatedOn and CreatedBy.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_RegistoExameSecundario As Integer, _
                             ByVal varNumBI As String, _
                             ByVal varExame As String, _
                             ByVal varFase As String, _
                             ByVal varChamada As String, _
                             ByVal varParaAprov As String, _
                             ByVal varInterno As String, _
                             ByVal varParaMelh As String, _
                             ByVal varDiscip As String, _
                             ByVal varClass_Exam As String, _
                             ByVal varClass_Prova1 As String, _
                             ByVal varClass_Prova2 As String, _
                             ByVal varFk_Disciplina As Integer, _
                             ByVal varFk_Matricula As Integer, _
                             ByVal varFk_Aluno As Integer, _
                             ByVal varCreatedOn As DateTime, _
                             ByVal varCreatedBy As String, _
                             ByVal varModifiedOn As DateTime, _
                             ByVal varModifiedBy As String)

        Dim item As New RegistoExameSecundario()

        ' The key is the only thing linking this fresh instance to an existing row; it selects
        ' which row Save writes to.
        item.Pk_RegistoExameSecundario = varPk_RegistoExameSecundario
        item.NumBI = varNumBI
        item.Exame = varExame
        item.Fase = varFase
        item.Chamada = varChamada
        item.ParaAprov = varParaAprov
        item.Interno = varInterno
        item.ParaMelh = varParaMelh
        item.Discip = varDiscip
        item.Class_Exam = varClass_Exam
        item.Class_Prova1 = varClass_Prova1
        item.Class_Prova2 = varClass_Prova2
        item.Fk_Disciplina = varFk_Disciplina
        item.Fk_Matricula = varFk_Matricula
        item.Fk_Aluno = varFk_Aluno
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' Without this flag the instance would stay marked as new, and Save would try to insert a
        ' second row with these values instead of updating the keyed one.
        item.IsNew = False

        ' The user name is chosen the same way as in Insert, so both paths report the same
        ' identity to Save.
        If (HttpContext.Current IsNot Nothing) Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

End Class
End Namespace

' Base for update steps on the images database that are tracked per school. MotherRun skips a step
' whose Version() is already recorded for the school, otherwise it runs ChildRun and then records
' the version. Recorded versions are read once into a shared set and reused until MotherRun
' receives a different school. The school id is shared state that VerificaVersaoJaExiste also
' reads.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend MustInherit Class ImagensHelper
    Inherits DBHelper

    Private Shared _pkEscola As Integer

    Public MustOverride Sub ChildRun(ByVal pkEscola As Integer)
    Public MustOverride Function Version() As String

    Public Sub New()
        MyBase.New(BdItem.Imagens)
    End Sub

    Public Sub MotherRun(ByVal pkEscola As Integer)
        ' Clearing the cache forces GetVersoes to reload for the new school.
        If pkEscola <> _pkEscola Then Versoes = Nothing
        _pkEscola = pkEscola

        If VerificaVersaoJaExiste(Version()) Then Return

        ChildRun(pkEscola)

        GravaVersao(Version())
    End Sub

    Public Function [By]() As String
        Return "GALMELIO+AZ Imagens {0}".FormatWith(Version())
    End Function

    ''' <summary>
    ''' With no values this returns (-1), so the list is never empty.
    ''' </summary>
    Public Function BuildIN(values As IEnumerable(Of Int32), Optional valuesToInclude As String = "-1") As String
        Dim vals As String = String.Join(", ", values)                               ' "1, 2, 3"
        If vals <> "" Then vals = ", " + vals                                        ' ", 1, 2, 3"
        Return "(" + valuesToInclude + vals + ")"                                    ' "(-1, 1, 2, 3)"
    End Function

    Private Shared Sub GravaVersao(ByVal versao As String)

        If VerificaVersaoJaExiste(versao) Then Return

        SQL.X(BdItem.Imagens, "INSERT INTO Versao (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & _pkEscola & ", @versao, GETDATE(), 'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ')", SQL.Parameter("versao", versao))

        ' Keeps the cache in step with the row just inserted.
        Versoes.Add(versao)
    End Sub

    Private Shared Versoes As HashSet(Of String)
    Private Shared Function GetVersoes() As HashSet(Of String)

        ' The versions are loaded from the database once per school and then served from the
        ' shared cache.
        If Versoes IsNot Nothing Then Return Versoes

        Dim dataTable = SQL.Q(BdItem.Imagens, "SELECT Versao FROM Versao WHERE FK_Escola = " & _pkEscola & "", SQL.EmptyParam)
        Versoes = New HashSet(Of String)
        For Each dataRow As DataRow In dataTable.Rows
            Versoes.Add(dataRow(0))
        Next

        Return Versoes
    End Function

    Public Shared Function VerificaVersaoJaExiste(ByVal version As String) As Boolean

        Return GetVersoes().Contains(version)
    End Function
End Class
End Namespace

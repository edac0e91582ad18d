' Base classes for OrmLite-mapped records, each with an auto-increment integer primary key Id. The
' status variant adds the names and times of creation and modification, and its subclass adds the
' same pair for deletion.
Imports ServiceStack.DataAnnotations
Namespace LorroTix
Public Class OrmBase

    <PrimaryKey, AutoIncrement>
    Public Property Id As Integer
    Public Property User As String
End Class

Public Class OrmBaseWithStatus

    Public Sub New()

    End Sub

    <PrimaryKey, AutoIncrement>
    Public Overridable Property Id As Integer

    <System.ComponentModel.DataAnnotations.StringLength(250)>
    Public Property CreatedBy As String
    Public Property CreatedOn As Nullable(Of DateTime)

    <System.ComponentModel.DataAnnotations.StringLength(250)>
    Public Property ModifiedBy As String
    Public Property ModifiedOn As Nullable(Of DateTime)

    ''' <summary>
    ''' An Id of 0 marks a record not yet inserted, and SaveAllWithTransaction resets new items to 0
    ''' on rollback so that this still holds.
    ''' </summary>
    Public Function IsNew() As Boolean
        Return Me.Id = 0
    End Function
End Class


Public Class OrmBaseWithStatusAndDeletedBy
    Inherits OrmBaseWithStatus
    <System.ComponentModel.DataAnnotations.StringLength(250)>
    Public Property DeletedBy As String

    Public Property DeletedOn As Nullable(Of DateTime)

End Class
End Namespace

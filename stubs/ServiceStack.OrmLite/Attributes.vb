' Stand-in for ServiceStack.OrmLite 3.9 (SQL Server only), written from this project's callers:
' the mapping attributes and IHasDbConnection. StringLength is System.ComponentModel.DataAnnotations'.
Namespace ServiceStack.DataAnnotations
    ''' <summary>Table (on a class) or column (on a property) name.</summary>
    <AttributeUsage(AttributeTargets.Class Or AttributeTargets.Property)>
    Public Class AliasAttribute
        Inherits Attribute
        Public Property Name As String
        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    <AttributeUsage(AttributeTargets.Property)>
    Public Class IgnoreAttribute
        Inherits Attribute
    End Class

    <AttributeUsage(AttributeTargets.Property)>
    Public Class PrimaryKeyAttribute
        Inherits Attribute
    End Class

    <AttributeUsage(AttributeTargets.Property)>
    Public Class AutoIncrementAttribute
        Inherits Attribute
    End Class
End Namespace

Namespace ServiceStack.OrmLite
    <AttributeUsage(AttributeTargets.Class)>
    Public Class SchemaAttribute
        Inherits Attribute
        Public Property Name As String
        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class
End Namespace

Namespace ServiceStack.DataAccess
    Public Interface IHasDbConnection
        ReadOnly Property DbConnection As IDbConnection
    End Interface
End Namespace

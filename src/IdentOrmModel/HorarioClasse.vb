Imports ServiceStack.DataAnnotations
Imports SubSonic
Imports System.ComponentModel.DataAnnotations
Imports SubSonic.Query
Imports System.Runtime.CompilerServices
Imports SubSonic.Schema


Namespace LorroTix.IdentOrmModel


End Namespace

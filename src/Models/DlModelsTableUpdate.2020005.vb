Namespace LorroTix.Models
End Namespace

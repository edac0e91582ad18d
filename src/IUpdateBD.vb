' Contract for a database update that exposes its creation date and target BdItem, and runs for a
' given pkEscola.
Imports InovarMais.Core.Shared

Namespace LorroTix
Public Interface IUpdateBD
    ReadOnly Property CreatedOn As Date
    ReadOnly Property Bd As BdItem
    Sub Run(pkEscola As Integer)
End Interface
End Namespace

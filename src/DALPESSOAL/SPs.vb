' Declares SPs, an empty class in the LorroTix.DALPESSOAL namespace.
Imports SubSonic

Namespace LorroTix.DALPESSOAL

    Public Class SPs

    End Class

End Namespace

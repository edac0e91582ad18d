' Views structure holding only a public Integer field named x.
Namespace LorroTix.DALSASE
Public Structure Views
    Dim x As Integer


End Structure
End Namespace

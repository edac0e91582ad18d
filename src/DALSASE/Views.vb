Option Strict Off


Namespace LorroTix.DALSASE
End Namespace

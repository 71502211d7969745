Option Strict Off
Option Explicit On
Partial Module CadApi
End Module

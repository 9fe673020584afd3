' Declares the TagSetForm class in App; no members are defined here.
Namespace App
Public Class TagSetForm

End Class
End Namespace

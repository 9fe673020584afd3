Namespace App
Partial Class MainForm
    Inherits MouldingForm

End Class
End Namespace

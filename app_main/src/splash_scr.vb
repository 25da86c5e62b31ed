''' <summary>
''' A sealed class that declares no members or behavior here.
''' </summary>
Public NotInheritable Class splash_scr

End Class

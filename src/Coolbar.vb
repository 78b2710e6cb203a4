Option Explicit On
Partial Public Class Coolbar
    Inherits Form

End Class

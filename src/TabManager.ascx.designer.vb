Option Strict On
Option Explicit On


Partial Public Class TabManager
End Class

Namespace Programm
Partial Public Class Form8
    Inherits Form
End Class
End Namespace

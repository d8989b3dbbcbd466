Option Strict On
Option Explicit On


Partial Friend NotInheritable Class MyApplication2
    Inherits Global.Microsoft.VisualBasic.ApplicationServices.ApplicationBase
End Class

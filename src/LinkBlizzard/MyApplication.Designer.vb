Option Strict On
Option Explicit On


Partial Friend NotInheritable Class MyApplication
    Inherits Global.Microsoft.VisualBasic.ApplicationServices.ApplicationBase
End Class

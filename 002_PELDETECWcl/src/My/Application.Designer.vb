Option Strict On
Option Explicit On

Imports PELDETEC.Wcl
Namespace My
    Partial Friend Class MyApplication
        Inherits Global.Microsoft.VisualBasic.ApplicationServices.ApplicationBase
    End Class
End Namespace

Option Strict On
Option Explicit On

Imports PELDETEC.Wcl
Namespace Global.App.Startup
    Partial Friend Class ApplicationHost
        Inherits Global.Microsoft.VisualBasic.ApplicationServices.ApplicationBase
    End Class
End Namespace

#Region "Imports"

#End Region

''' <summary>
''' Asks WinINet whether the machine currently has an internet connection.
''' </summary>
Public Module WWW
#Region "Internet connection state"
    Private Declare Function InternetGetConnectedState Lib "wininet.dll" (ByRef Flags As Integer, ByVal Reserved As Integer) As Boolean
    Public Function WWW_Connected() As Boolean
        ' The API fills flags with connection-type details, which are ignored; only the Boolean
        ' result is returned.
        Dim flags As Integer
        Return InternetGetConnectedState(flags, 0)
    End Function
#End Region
End Module 'WWW

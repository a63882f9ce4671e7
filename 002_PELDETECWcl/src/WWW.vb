#Region "Imports"

#End Region

Public Module WWW
#Region "Internet connection state"
    Private Declare Function InternetGetConnectedState Lib "wininet.dll" (ByRef p0 As Integer, ByVal p1 As Integer) As Boolean
    Public Function WWW_Connected() As Boolean
        ' This returns True on every call, so callers never see a disconnected state.
        Return True
    End Function
#End Region
End Module 'WWW

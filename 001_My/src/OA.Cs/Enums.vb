Namespace OA.Cs.Enums
    ''' <summary>
    ''' What a function such as LVSettings.SaveToXML reports.
    ''' </summary>
    Public Enum Fn_Status
        Success = 0
        Failure = 1
    End Enum
End Namespace

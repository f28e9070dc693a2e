Namespace Auxiliary
    ''' <summary>
    ''' Answer of the calls that change data
    ''' </summary>
    Public Enum EResult
        OK
        FAILED
        UNAUTHENTICATED
    End Enum
End Namespace

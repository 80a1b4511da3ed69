Module modMain

    ''' <summary>
    ''' The answers of the Ask form (XI_YESMSG, XI_NOMSG, XI_CANMSG) and the flags passed to the
    ''' lists: 1 is set, 0 is not set; XI_EMPTY is no row.
    ''' </summary>
    Public Const XI_EMPTY As Integer = 0
    Public Const XI_TRUE As Integer = 1
    Public Const XI_FALSE As Integer = 0

End Module

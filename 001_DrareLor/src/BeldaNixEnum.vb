Namespace BeldaNixEnum

    ''' <summary>
    ''' The text offset of heads and rows (XI_OverrideTextHeads, XI_OverrideTextRows); XI_None is no offset.
    ''' </summary>
    Public Enum XIColumnUnderline
        XI_None = 0
    End Enum

End Namespace

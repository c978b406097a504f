Partial Public Class BCLCommonMaster
    ''' <summary>
    ''' Given as the user id of the constructor by forms that read a master as a whole (the
    ''' allowance master reads and checks all its rows at once). BULK is user 1, the constructor's
    ''' default, for which the data layer applies no per-user permission filter.
    ''' </summary>
    Public Enum ReadMaster_Steps
        BULK = 1
    End Enum
End Class

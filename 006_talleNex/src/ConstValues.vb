''' <summary>
''' Integer result codes for callers to compare against: zero for success, negative values for
''' specific errors, and 9999 named REPEAT_WORK.
''' </summary>
Class ConstValues
    Public Const RESULT_SUCCESS As Integer = 0
    Public Const REPEAT_OPEN As Integer = -1
    Public Const ERR_INPUT_PARAMETER As Integer = -2
    Public Const ERR_LINK_CONNECT As Integer = -3
    Public Const ERR_GET_MEM As Integer = -4
    Public Const CLOSED_ERR As Integer = -5
    Public Const ERR_LINK_CLOSED As Integer = -6
    Public Const ERR_NO_SUCH_LINKTYPE As Integer = -12
    Public Const REPEAT_WORK As Integer = 9999
End Class

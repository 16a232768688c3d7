Friend Class ConstValues

    ''' <summary>
    ''' Device calls return 0 for success and negative codes for errors. As Int32, &amp;HFFFFFFFF is
    ''' -1 and &amp;HFFFFFFF4 is -12.
    ''' </summary>
    Public Const RESULT_SUCCESS As Int32 = &H0                 ' 成功
    Public Const REPEAT_OPEN As Int32 = &HFFFFFFFF             ' 连接已经打开
    Public Const ERR_INPUT_PARAMETER As Int32 = &HFFFFFFFE     ' 参数错误
    Public Const ERR_LINK_CONNECT As Int32 = &HFFFFFFFD        ' 连接错误
    Public Const ERR_GET_MEM As Int32 = &HFFFFFFFC             ' 操作内存错误
    Public Const CLOSED_ERR As Int32 = &HFFFFFFFB              ' 功能函数已经关闭
    Public Const ERR_LINK_CLOSED As Int32 = &HFFFFFFFA         ' 连接已经关闭
    Public Const ERR_NO_SUCH_LINKTYPE As Int32 = &HFFFFFFF4    ' 没有这种连接类型

    '考勤机工作状态
    Public Const REPEAT_WORK As Int32 = 9999             ' 重复工作
End Class

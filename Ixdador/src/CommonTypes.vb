''' <summary>
''' Which company field frm_Company checks for a duplicate: the data layer's COMPMST check compares
''' the code when the parent id is 1 and the name otherwise.
''' </summary>
Public Enum mastertype
    Companyname = 0
    CompanyCode = 1
End Enum

''' <summary>
''' The first argument of TORMENEXCommonMaster.GetMaster for the masters frmGraphViewer reads.
''' FILL_GRAPH picks one of the three data sets of the home charts; the master lists take 0, the
''' value the other screens pass for the whole list.
''' </summary>
Public Class FixedMasters
    Public Enum FILL_GRAPH
        AttendanceChart = 1
        Leave_Chart = 2
        working_status = 3
    End Enum
    Public Enum SCHOOL
        _School = 0
    End Enum
    Public Enum BRANCH
        _Branch = 0
    End Enum
    Public Enum DEPARTMENT
        _Department = 0
    End Enum
    Public Enum DESIGNATION
        _Designation = 0
    End Enum
End Class

''' <summary>
''' Progress callback of HwDev_Execute: the library reports the total and the part done.
''' </summary>
Public Delegate Function CallBack(ByVal nTotal As UInt32, ByVal nDone As UInt32) As Integer

''' <summary>
''' Callback of HwDev_Server that receives a message the device sends while the service runs.
''' </summary>
Public Delegate Function FuncProcessData(ByVal pRecvBuf As IntPtr, ByVal nRecvLen As UInt32) As Integer

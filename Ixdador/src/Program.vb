Imports System.Data.SqlClient
Imports System.Windows.Forms

Imports System

Friend Class Program
    ''' <summary>
    ''' A block from GlobalAlloc stays allocated until GlobalFree is called on its handle.
    ''' </summary>
    Public Declare Function GlobalAlloc Lib "kernel32.dll" (ByVal uFlags As Int32, ByVal dwBytes As Int32) As IntPtr
    Public Declare Function GlobalFree Lib "kernel32.dll" (ByVal hMem As IntPtr) As IntPtr
    Public Declare Function GlobalLock Lib "kernel32.dll" (ByVal hMem As IntPtr) As IntPtr
    Public Declare Function GlobalUnlock Lib "kernel32.dll" (ByVal hMem As IntPtr) As Boolean

    ''' <summary>
    ''' The library keeps the callback argument, so managed code must hold a reference to it for as
    ''' long as the library can call it.
    ''' </summary>
    Public Declare Function HwDev_Server Lib "HwDevComm.dll" (ByVal nSwith As Int32, ByRef pServerInfo As String, ByVal nServerInfoLen As Int32, ByVal pFuncProcessData As FuncProcessData) As Int32

    ''' <summary>
    ''' pRecvBuf and pRecvLen are ByRef, so the call writes back both the reply pointer and its
    ''' length.
    ''' </summary>
    Public Declare Function HwDev_Execute Lib "HwDevComm.dll" (ByRef pDevInfoBuf As String, ByVal nDevInfoLen As Int32, ByVal pSendBuf As IntPtr,
                                ByVal nSendLen As Int32, ByRef pRecvBuf As IntPtr, ByRef pRecvLen As UInt32, ByVal pFuncTotalDone As CallBack) As Int32

    Public Declare Function HwDev_Finish Lib "HwDevComm.dll" (ByRef pRecvBuf As IntPtr) As Int32

    Public Declare Function HDCP_Base64Decode Lib "HDCP_Utils.dll" (ByRef pInputInfo As String, ByRef pSizeInput As UInt32) As String
End Class

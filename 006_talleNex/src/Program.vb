''' <summary>
''' Declares platform-invoke entry points into HwDevComm.dll, HDCP_Utils.dll and kernel32, all with
''' ANSI marshalling. String arguments marked VBByRefStr pass by reference, so native code can write
''' back into them. HwDev_Execute takes the device info string and its length, plus a send buffer
''' pointer and length. It returns a receive buffer pointer and length through ByRef arguments and
''' takes a delegate for completion; HwDev_Finish later receives that buffer pointer. GlobalAlloc,
''' GlobalLock, GlobalUnlock and GlobalFree are the Win32 steps for allocating a movable global
''' block, getting its address, releasing the lock and freeing it, in that order.
''' </summary>
Class Program
    '定义所需使用的dll函数
    <System.Runtime.InteropServices.DllImport("HDCP_Utils.dll", ExactSpelling:=True, SetLastError:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi)> _
    Public Shared Function HDCP_Base64Decode(<System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.VBByRefStr)> ByRef pInputInfo As String, ByRef pSizeInput As UInteger) As String
    End Function

    <System.Runtime.InteropServices.DllImport("HwDevComm.dll", ExactSpelling:=True, SetLastError:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi)> _
    Public Shared Function HwDev_Execute(<System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.VBByRefStr)> ByRef pDevInfoBuf As String, ByVal nDevInfoLen As Integer, ByVal pSendBuf As IntPtr, _
     ByVal nSendLen As Integer, ByRef pRecvBuf As IntPtr, ByRef pRecvLen As UInteger, ByVal pFuncTotalDone As CallBack) As Integer
    End Function
    <System.Runtime.InteropServices.DllImport("HwDevComm.dll", ExactSpelling:=True, SetLastError:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi)> _
    Public Shared Function HwDev_Server(ByVal nSwith As Integer, <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.VBByRefStr)> ByRef pServerInfo As String, ByVal nServerInfoLen As Integer, _
     ByVal pFuncProcessData As FuncProcessData) As Integer
    End Function
    <System.Runtime.InteropServices.DllImport("HwDevComm.dll", ExactSpelling:=True, SetLastError:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi)> _
    Public Shared Function HwDev_Finish(ByRef pRecvBuf As IntPtr) As Integer
    End Function


    '内置于kernel32.dll的函数：分配全局内存函数：
    <System.Runtime.InteropServices.DllImport("kernel32.dll", ExactSpelling:=True, SetLastError:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi)> _
    Public Shared Function GlobalAlloc(ByVal uFlags As Integer, ByVal dwBytes As Integer) As IntPtr
    End Function
    '分配全局内存函数GlobalAlloc 的配套函数为：GlobalFree
    '从全局（global）内存池中分配特定字节的内存。

    <System.Runtime.InteropServices.DllImport("kernel32.dll", ExactSpelling:=True, SetLastError:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi)> _
    Public Shared Function GlobalFree(ByVal hMem As IntPtr) As IntPtr
    End Function
    '锁定一个全局内存对象并且返回它的首地址。
    <System.Runtime.InteropServices.DllImport("kernel32.dll", ExactSpelling:=True, SetLastError:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi)> _
    Public Shared Function GlobalLock(ByVal hMem As IntPtr) As IntPtr
    End Function
    '提供GlobalLock 锁定对象的解除锁定函数GlobalUnlock。
    <System.Runtime.InteropServices.DllImport("kernel32.dll", ExactSpelling:=True, SetLastError:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi)> _
    Public Shared Function GlobalUnlock(ByVal hMem As IntPtr) As Boolean
    End Function
End Class

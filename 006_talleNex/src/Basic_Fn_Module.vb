' Declares delegate signatures for handling device and received strings with their lengths, and
' for reporting done-of-total progress.
Option Explicit On
Public Delegate Function FuncProcessData(ByVal strDevInfo As String, ByVal _
nStrDevInfoLen As UInteger, ByVal strRecvInfo As String, _
ByVal nStrRecvInfo As UInteger) As Integer

Public Delegate Function CallBack(ByVal nTotal As UInteger, ByVal _
nDone As UInteger) As Integer

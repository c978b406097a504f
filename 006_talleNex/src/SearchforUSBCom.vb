''' <summary>
''' Looks for the serial port through which a terminal on USB is reached (a USB-to-serial link), as
''' mZKteco.Connect_Zkeeper asks before it connects over USB.
''' </summary>
Public Class SearchforUSBCom
    ''' <summary>True when such a port is there; comPort then gets its number.</summary>
    Public Function SearchforCom(ByRef comPort As Integer) As Boolean
        For Each name As String In System.IO.Ports.SerialPort.GetPortNames()
            If name.ToUpper().Contains("USB") OrElse name.ToUpper().Contains("ACM") Then
                comPort = Val(New String(name.Where(AddressOf Char.IsDigit).ToArray()))
                Return True
            End If
        Next
        Return False
    End Function
End Class

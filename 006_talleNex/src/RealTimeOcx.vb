''' <summary>
''' Declares the RealTimeOcx class; as shown it has no members.
''' </summary>
Public Class RealTimeOcx

End Class

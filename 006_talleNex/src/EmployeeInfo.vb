''' <summary>
''' Holds an employee ID and name as two strings behind plain read/write properties, both starting
''' as Nothing; the Serializable attribute lets runtime serializers persist instances.
''' </summary>
<Serializable()> _
Friend Class EmployeeInfo
    Private strEmployeeID As String = Nothing
    Private strEmployeeName As String = Nothing

    Public Property EmployeeID() As String
        Get
            Return strEmployeeID
        End Get
        Set(ByVal value As String)
            strEmployeeID = value
        End Set
    End Property
    Public Property EmployeeName() As String
        Get
            Return strEmployeeName
        End Get
        Set(ByVal value As String)
            strEmployeeName = value
        End Set
    End Property
End Class

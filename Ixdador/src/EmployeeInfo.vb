' 员工信息
<Serializable()> _
Friend Class EmployeeInfo
    ''' <summary>
    ''' Serialization stores these backing fields, so renaming them changes the serialized form.
    ''' Both fields stay Nothing until their property is set.
    ''' </summary>
    Private strEmployeeID As String = Nothing   ' 员工ID

    Public Property EmployeeID() As String
        Get
            Return strEmployeeID
        End Get
        Set(ByVal value As String)
            strEmployeeID = value
        End Set
    End Property

    Private strEmployeeName As String = Nothing

    Public Property EmployeeName() As String
        Get
            Return strEmployeeName
        End Get
        Set(ByVal value As String)
            strEmployeeName = value
        End Set
    End Property
End Class

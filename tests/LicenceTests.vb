Imports Ixdador

Friend Module MessageBoxes
    ''' <summary>Runs the action, closing every message box it shows; returns their captions.</summary>
    Function ClosingMessageBoxes(ByVal act As Action) As List(Of String)
        Dim captions As New List(Of String)
        Using tmr As New Timer()
            tmr.Interval = 50
            AddHandler tmr.Tick, Sub()
                                     For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                         If box.GetType().Name = "MessageBoxForm" Then
                                             captions.Add(box.Text)
                                             box.DialogResult = DialogResult.OK
                                         End If
                                     Next
                                 End Sub
            tmr.Start()
            act()
            tmr.Stop()
        End Using
        Return captions
    End Function
End Module

''' <summary>The licence's hardware fields, read by DeviceInformation and checked by CompareSystemInformation.</summary>
Public Class LicenceHardwareTests

    <Fact>
    Public Sub Hardware_fields_read_by_DeviceInformation_are_accepted()
        LicRegConfig.DeviceInformation()

        For Each strValue In {m_Variable.strSysName, m_Variable.strOSName, m_Variable.strProcessorSerial, m_Variable.strMBSerial, m_Variable.strHDSerial, m_Variable.strTotMemory}
            Assert.False(String.IsNullOrEmpty(strValue))
        Next
        Dim blnAccepted As Boolean = False
        Assert.Empty(ClosingMessageBoxes(Sub() blnAccepted = LicRegConfig.CompareSystemInformation(m_Variable.strSysName, m_Variable.strOSName, m_Variable.strProcessorSerial, m_Variable.strMBSerial, m_Variable.strHDSerial, m_Variable.strTotMemory)))
        Assert.True(blnAccepted)
    End Sub

    <Fact>
    Public Sub A_changed_hardware_field_is_refused_with_a_message()
        LicRegConfig.DeviceInformation()
        Dim blnAccepted As Boolean = True

        Dim captions As List(Of String) = ClosingMessageBoxes(Sub() blnAccepted = LicRegConfig.CompareSystemInformation(m_Variable.strSysName, m_Variable.strOSName, m_Variable.strProcessorSerial, m_Variable.strMBSerial, "OTHER-DISK", m_Variable.strTotMemory))

        Assert.False(blnAccepted)
        Assert.Equal({"Contact with your system administrator"}, captions.ToArray())
    End Sub
End Class

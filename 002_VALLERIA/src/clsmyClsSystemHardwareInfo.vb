' Reads hardware identifiers through WMI. The public functions use late-bound GetObject monikers,
' and the private ones use System.Management classes. Each function catches every exception and
' returns an empty string instead. GetComputerMachineNo prefers the baseboard serial from
' GetMotherboardID, falls back to GetDriveInfo when that is empty, and passes the result through
' EncSt.En_Mi.
Imports System.Management
Partial Public Class clsmyClsSystemHardwareInfo

    '获取CPU序列号
    Function GetCPUInfo()
        Try
            Dim cpuInfo As String = ""
            Dim mc As Object
            Dim moc As Object
            Dim temp As String = ""
            Dim moe As Object
            mc = GetObject("Win32_Processor.DeviceID=""CPU0""")
            moc = mc.Properties_("")
            For Each moe In moc
                ' Each property's Name is appended with any "ProcessorId" text removed, so the
                ' values are not part of the result.
                cpuInfo = cpuInfo & Replace(moe.Name, "ProcessorId", "")
            Next
            temp = ""
            ' Keeps every second character starting at zero-based index 1, so "ABCDEF" gives "BDF"
            ' and "ABCDE" gives "BD". A string shorter than two characters leaves temp empty.
            For i As Integer = 1 To Len(cpuInfo) - 1 Step 2
                temp = temp & cpuInfo.Substring(i, 1)
            Next
            Return EncSt.En_Mi(temp)
        Catch ex As Exception
            Return ("")
        End Try
    End Function

    Function GetHardwareSize()
        Try
            Dim Capacity As String = ""
            Dim CapacitySizeStr As String = ""
            Dim mc As Object
            Dim moc As Object
            Dim moe As Object
            mc = GetObject("Win32_DiskDrive.DeviceID=""\\.\\PHYSICALDRIVE0""")
            moc = mc.Properties_("")
            For Each moe In moc
                ' The loop stops at the first property whose Name does not equal 3, so only a
                ' leading run of such properties is summed.
                If moe.Name <> 3 Then Exit For
                Capacity = moe.Value
                If Len(Capacity) > 6 Then
                    CapacitySizeStr = Val(CapacitySizeStr) + Val(Mid(Capacity, 1, Len(Capacity) - 6))
                End If
            Next
            Capacity = Format(CapacitySizeStr / 1000, "#0.00GB")
            Return Capacity
        Catch ex As Exception
            Return ("")
        End Try
    End Function


    Function GetDriveInfo() As String
        Try
            Dim moc
            Dim mc
            Dim itm
            Dim Temp As String = ""
            Dim Result As String = ""
            mc = GetObject("Win32_PhysicalMedia.tag=""\\\\.\\PHYSICALDRIVE0""")
            moc = mc.Properties_("")
            For Each itm In moc
                ' Every property's name and value are concatenated with no separator, so the
                ' result depends on the order in which the properties are enumerated.
                Temp = Temp & Replace(Replace(Replace(itm.Name & itm.Value, "", ""), "", ""), "", "")
            Next
            Return Temp
        Catch ex As Exception
            Return ("")
        End Try
    End Function

    Function GetMACInfo()
        Try
            Dim objWMIService As Object
            Dim objItems As Object
            Dim strMAC As String = ""
            Dim strTemp As String = ""
            Dim objItem As Object
            objWMIService = GetObject("Win32_NetworkAdapterConfiguration.Index=0")
            objItems = objWMIService.Properties_("")
            For Each objItem In objItems
                ' Only the first property value is used, because the loop exits after one pass.
                strMAC = strMAC & Replace(objItem.Value, "", "")
                Exit For
            Next
            Return EncSt.En_Mi(strMAC)
        Catch ex As Exception
            Return ("")
        End Try
    End Function

    Function GetComputerMachineNo() As String
        Try
            Dim str As String = Me.GetMotherboardID
            If String.IsNullOrEmpty(str) Then
                ' The drive string is used only when the baseboard lookup returned nothing or
                ' failed.
                str = GetDriveInfo()
            End If
            ' Both branches are passed through EncSt.En_Mi, so callers never see the raw serial.
            str = EncSt.En_Mi(str)
            Return str
        Catch ex As Exception
            Return ""
        End Try
    End Function

    '获取主板序列号
    Private Function GetBoardID() As String
        Try
            Dim ReValue As String = ""
            Dim ManagementClass As New System.Management.ManagementClass("Win32_Processor")
            Dim ManagementObjects As ManagementObjectCollection = ManagementClass.GetInstances

            Dim m_ManagementObject As ManagementObject

            For Each m_ManagementObject In ManagementObjects
                ' Only the first processor instance is read. If ProcessorId has no value, ToString
                ' throws, and the Catch returns an empty string.
                ReValue = m_ManagementObject.Properties("ProcessorId").Value.ToString()
                ReValue = ReValue.Replace("", "")
                Exit For
            Next

            ManagementObjects = Nothing
            ManagementClass = Nothing

            Return ReValue
        Catch
            Return ""
        End Try
    End Function

    '获取CPU产品号
    Private Function GetCpuID() As String
        Try
            Dim m_ManagementObject As ManagementObject
            Dim ManagementObjectSearcher As New System.Management.ManagementObjectSearcher("Select * From Win32_Processor")
            Dim ReturnValue As String = ""
            For Each m_ManagementObject In ManagementObjectSearcher.Get
                ' This takes the same ProcessorId property as GetBoardID, but through a WQL query
                ' instead of GetInstances.
                ReturnValue = m_ManagementObject.Properties("ProcessorId").Value.ToString
                ReturnValue = ReturnValue.Replace("", "")
                Exit For
            Next
            Return ReturnValue
        Catch
            Return ""
        End Try
    End Function

    '获取主板序列号
    Private Function GetMotherboardID() As String
        Try
            Dim ReValue As String = ""
            Dim ManagementClass As New System.Management.ManagementClass("Win32_BaseBoard")
            Dim ManagementObjects As ManagementObjectCollection = ManagementClass.GetInstances
            Dim m_ManagementObject As ManagementObject
            For Each m_ManagementObject In ManagementObjects
                ' If the first baseboard's SerialNumber is null, ToString throws and "" is
                ' returned, which sends GetComputerMachineNo to its drive fallback.
                ReValue = m_ManagementObject.Properties("SerialNumber").Value.ToString()
                Exit For
            Next
            ManagementObjects = Nothing
            ManagementClass = Nothing
            Return ReValue
        Catch
            Return ""
        End Try
    End Function

End Class

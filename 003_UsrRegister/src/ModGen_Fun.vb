' Gathers identifying facts about the running machine (name, MAC address, IPv4 address, processor
' id and baseboard serial) into public module fields, and computes two numbers from the current
' date. Main_Usr_Sett must run before the fields are read. It fills each field from its Get_
' function, and each of those catches its own errors, logs them through ErrorLogWrite and returns
' an empty string. The MAC and IP lookups read WMI and, where WMI raises NotImplementedException
' as under Mono, fall back to Get_IPv4_Adapter; the other lookups have no such fallback. Option
' Compare Text makes string comparisons in this module case-insensitive.
Option Compare Text

Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Runtime.Remoting
Imports System.Management
Public Module ModGen_Fun
    Public PC_Name As String    'Computer name
    Public PC_Mac_ID As String 'MAC ADDRESS IEEE 802
    Public PC_IP_Add As String
    Public PC_ProcessorId As String
    Public PC_MotherboardSerialNumber As String

    Public iWork_Start_Time As Integer
    Public iWork_End_Time As Integer
    Public Sub Main_Usr_Sett()
        Try
            PC_Name = Get_Machine_Name()
            PC_Mac_ID = Get_Machine_MAC_ID()
            PC_IP_Add = Get_Machine_IP_Address()
            PC_ProcessorId = Get_ProcessorId()
            PC_MotherboardSerialNumber = Get_MotherboardSerialNumber()

            iWork_Start_Time = 1000
            iWork_End_Time = 1850
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Year times Day plus Month, read from three separate Now calls: 2000, 10 and 5 give 2000 × 10
    ''' + 5 = 20005.
    ''' </summary>
    Function Today_Pass() As Integer
        Return Now.Year * Now.Day + Now.Month
    End Function

    Function Today_Pass_For_Verify() As Integer
        ' The same value times 365, so 20005 becomes 7301825. Even the largest year and day stay
        ' well inside Integer.
        Return (Now.Year * Now.Day + Now.Month) * 365
    End Function

    Friend Function Get_Machine_Name() As String   'To Get Computer Name
        Dim ret_Str As String = ""

        Try
            ' A failure is logged with this method's name and declaring type, and the method
            ' returns the empty string it started with.
            ret_Str = Environment.MachineName
        Catch ex As Exception

            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, False)
        End Try

        Return ret_Str
    End Function
    Friend Function Get_MotherboardSerialNumber() As String
        Dim ret_Str As String = ""

        Try
            Dim SerialNumber As String
            Dim MotherboardSerialNumber As String

            SerialNumber = ""
            Dim Class_BaseBoard As New ManagementClass("Win32_BaseBoard")
            Dim MOC_BaseBoard As ManagementObjectCollection = _
                      Class_BaseBoard.GetInstances
            ' Only the first baseboard instance is read. A missing SerialNumber makes ToString
            ' raise, which the handler logs, giving an empty result.
            For Each MO_BaseBoard As ManagementObject In MOC_BaseBoard
                SerialNumber = MO_BaseBoard.Item("SerialNumber").ToString
                Exit For 'Get the First one only 
            Next
            MotherboardSerialNumber = ""
            If SerialNumber <> "" Then  'remove unecessary space 
                ' Keeps letters and digits only, so a serial such as "AB 12-3" becomes "AB123".
                For Each sChar As Char In SerialNumber
                    If Char.IsNumber(sChar) Or Char.IsLetter(sChar) Then
                        MotherboardSerialNumber &= sChar
                    End If
                Next
            End If

            ret_Str = MotherboardSerialNumber

        Catch ex As Exception

            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, False)
        End Try

        Return ret_Str
    End Function
    Friend Function Get_ProcessorId() As String
        Dim ret_Str As String = ""

        Try

            Dim CPU_Serial As String
            Dim result_String As String


            CPU_Serial = ""
            Dim Class_CPU As New ManagementClass("Win32_Processor")
            Dim MOC_CPU As ManagementObjectCollection = Class_CPU.GetInstances


            ' Follows the same pattern as the baseboard serial: only the first processor is read,
            ' then every character that is not a letter or digit is dropped.
            For Each MO_CPU As ManagementObject In MOC_CPU
                CPU_Serial = MO_CPU.Item("ProcessorId").ToString
                Exit For
            Next

            result_String = ""
            If CPU_Serial <> "" Then
                For Each sChar As Char In CPU_Serial
                    If Char.IsNumber(CChar(sChar)) Or Char.IsLetter(CChar(sChar)) Then
                        result_String &= CChar(sChar)
                    End If
                Next
            End If

            ret_Str = result_String


        Catch ex As Exception

            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, False)
        End Try

        Return ret_Str
    End Function
    Friend Function Get_Machine_MAC_ID() As String
        Dim ret_Str As String = ""

        Try

            Dim MAC_Address As String
            Dim MOC_NetW As ManagementObjectCollection
            Dim Class_NetW As ManagementClass
            MAC_Address = ""
            Class_NetW = New ManagementClass("Win32_NetworkAdapterConfiguration")
            MOC_NetW = Class_NetW.GetInstances()


            ' The first adapter whose IPEnabled is True supplies the MAC. With no such adapter the
            ' result stays empty.
            For Each MO_NetW As ManagementObject In MOC_NetW
                If MO_NetW.Item("IPEnabled") = True Then
                    MAC_Address = MO_NetW.Item("MacAddress").ToString
                    Exit For
                End If
            Next

            ret_Str = MAC_Address

        Catch ex As NotImplementedException
            ' Mono has no WMI: the adapter of Get_IPv4_Adapter, its MAC written as WMI writes it.
            Dim oAdapter As Net.NetworkInformation.NetworkInterface = Get_IPv4_Adapter()
            ' Each byte becomes two upper-case hex digits joined by colons, so bytes 0, 26 and 43
            ' give "00:1A:2B".
            If oAdapter IsNot Nothing Then ret_Str = String.Join(":", oAdapter.GetPhysicalAddress.GetAddressBytes.Select(Function(b) b.ToString("X2")))
        Catch ex As Exception

            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, False)
        End Try

        Return ret_Str
    End Function
    Friend Function Get_Machine_IP_Address() As String
        Dim ret_Str As String = ""

        Try

            Dim IP_Address As String
            Dim MOC_NetW As ManagementObjectCollection
            Dim Class_NetW As ManagementClass

            IP_Address = ""

            Class_NetW = New ManagementClass("Win32_NetworkAdapterConfiguration")
            MOC_NetW = Class_NetW.GetInstances

            For Each MO_NetW As ManagementObject In MOC_NetW
                If MO_NetW.Item("IPEnabled") = True Then
                    ' IPAddress holds an array, and only its first entry is taken.
                    IP_Address = MO_NetW.Item("IPAddress")(0).ToString
                    Exit For
                End If
            Next

            ret_Str = IP_Address

        Catch ex As NotImplementedException
            Dim oAdapter As Net.NetworkInformation.NetworkInterface = Get_IPv4_Adapter()
            ' First cannot fail here, because Get_IPv4_Adapter only returns an adapter holding at
            ' least one IPv4 unicast address. The first such address is used.
            If oAdapter IsNot Nothing Then ret_Str = oAdapter.GetIPProperties.UnicastAddresses.First(Function(a) a.Address.AddressFamily = Net.Sockets.AddressFamily.InterNetwork).Address.ToString
        Catch ex As Exception

            ErrorLogWrite(Reflection.MethodBase.GetCurrentMethod.Name, Reflection.MethodBase.GetCurrentMethod.DeclaringType.ToString, ex.Message, ex.Source, BtMsgType.BtError, False)
        End Try

        Return ret_Str
    End Function

    ''' <summary>
    ''' Under Mono, System.Management has no WMI (NotImplementedException): the first adapter with
    ''' an IPv4 address, loopback aside, stands for WMI's first IPEnabled adapter. Nothing when none.
    ''' </summary>
    Private Function Get_IPv4_Adapter() As Net.NetworkInformation.NetworkInterface
        ' Adapters are checked in the order GetAllNetworkInterfaces returns them. Operational
        ' status is not checked, so an adapter that is down but still holds an IPv4 address can be
        ' chosen.
        For Each oAdapter As Net.NetworkInformation.NetworkInterface In Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            If oAdapter.NetworkInterfaceType <> Net.NetworkInformation.NetworkInterfaceType.Loopback AndAlso oAdapter.GetIPProperties.UnicastAddresses.Any(Function(a) a.Address.AddressFamily = Net.Sockets.AddressFamily.InterNetwork) Then Return oAdapter
        Next
        Return Nothing
    End Function

End Module

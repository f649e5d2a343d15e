' Loads the weighbridge VPS controller and LED display settings from the application INI file into
' module fields. It also wraps Modbus register writes (function 16) and block reads (function 3)
' on a Lib_Modbus modbus object, and drives an optional sound player. The read and write helpers
' take the slave ID and register count from fields that Get_VPS_Setting fixes at 1 and 50. Until
' that call runs, those fields hold zero. Failures are reported as text in
' sModBus_Instruction_MSG, not as exceptions. All three write helpers share the module buffer
' rValues_Wr, which each one builds before a send and sets to Nothing afterwards.
Imports Lib_Modbus

Namespace ZenmeVo
Module ModModbus

    ''' <summary>
    ''' Filled by Get_VPS_Setting; the INI strings are converted implicitly to Boolean and Int16, so
    ''' "0" reads as False.
    ''' </summary>
    Public blnActive_VPS_Controller As Boolean
    Public sVPS_Comport As String
    Public sVPS_Buard_Rate As String
    Public iVps_Controller_Type As Int16

    Public blnActive_LED_Display As Boolean
    Public sLED_Display_Comport As String
    Public sLED_Display_HID As String
    Public sLED_Display_Line As String
    Public sLED_Display_Line_PreFix As String

    ''' <summary>
    ''' Set to fixed values by Get_VPS_Setting, not read from the INI file.
    ''' </summary>
    Public sVPS_Data_Type As String
    Public sVPS_No_Of_Address As Int32
    Public sVPS_Sample_Rates As Int32
    Public sVPS_Start_Address As Int32
    Public sVPS_Slave_ID As Int32

    ''' <summary>
    ''' Start register for Read_ModBus. It is also added to the register in the range check of
    ''' Write_ModBus and Write_ModBus_Wt, although the address sent is the register alone.
    ''' </summary>
    Public iVPS_Address_Start As Int16 = 0
    Public iVPS_Address_Start_Sensor_Status As Int16 = 4677
    ''' <summary>
    ''' These initial values hold until Get_VPS_Setting overwrites them from the INI file.
    ''' </summary>
    Public iSensing_Time As Int16 = 5
    Public iLight_Flash_Time As Int16 = 5
    Public iSensor_Refresh_Time As Int16 = 400

    ''' <summary>
    ''' Members are numbered from 0 (None) in declaration order, so inserting a member shifts every
    ''' later value; for example, A_Site_Sensor_Status is 7 and Mid_Site_Sensor_Status is 8.
    ''' </summary>
    Enum Arr_Val_Type
        None
        Weight_1
        Weight_2
        Print_Command_Flag
        Complete_Weighment_Process
        Reset_From_PLC
        Road_Mode
        A_Site_Sensor_Status
        Mid_Site_Sensor_Status
        B_Site_Sensor_Status
        Process_A
        Process_B
        A_Site_Barrier_Status
        B_Site_Barrier_Status
        A_Site_Barrier_Open
        A_Site_Barrier_Close
        B_Site_Barrier_Open
        B_Site_Barrier_Close
        A_RED_Light
        A_GREEN_Light
        M_GREEN_Light
        B_RED_Light
        B_GREEN_Light
        Vehicle_IN_Position
        Exit_With_Same_Gate
        Manual_Mode
        Active_Auto_Capture_Weight
        Tare
        D_Site_Sensor_Status
        E_Site_Sensor_Status
        All_Sensor_Enable
        All_Barrier_Enable
        All_Light_Enable
        Weight_Enable
        Wt_Status
        WB_Falty
        Process_Start
        Controller_Pass
        finalAccuracyVal
        finalCapacityVal
        vehiclePositionTime
        vehicleExitTime
        finalBarUpDownTime
        finalRoadModeTime
        finalCaptureTime
        finalAutoCapture
        finalSensorD
        finalSensorE
        finalExitCheckWeight
    End Enum

    ''' <summary>
    ''' Numbered from None = 0, so Light_Status is 1, A_Site_Sensor_Status is 6 and Disp_Wt2 is 21.
    ''' </summary>
    Enum Arr_Val_Type1
        None
        Light_Status
        Relay_1
        Relay_2
        Relay_3
        Relay_4
        A_Site_Sensor_Status
        B_Site_Sensor_Status
        C_Site_Sensor_Status
        D_Site_Sensor_Status
        E_Site_Sensor_Status
        F_Site_Sensor_Status
        G_Site_Sensor_Status
        H_Site_Sensor_Status
        Sencing_Time
        Light_Flashing_Time
        Replay_Auto_Closting_Time1
        Replay_Auto_Closting_Time2
        Replay_Auto_Closting_Time3
        Replay_Auto_Closting_Time4
        Disp_Wt1
        Disp_Wt2
    End Enum
    Enum External_Display_Type
        None
        Use_Display_From_PC
        Use_Display_From_Controller
    End Enum

    ''' <summary>
    ''' This enum starts at 0, so its A_Site_Sensor_Status is 0 where Arr_Val_Type's is 7.
    ''' </summary>
    Enum Arr_Val_Type_For_Sonsor
        A_Site_Sensor_Status
        Mid_Site_Sensor_Status
        B_Site_Sensor_Status
    End Enum

    Public Function Get_VPS_Setting() As Boolean
        Try
            Dim objINI As New UsrRegister.clsApplicationSetting

            blnActive_VPS_Controller = objINI.INIRead("", UsrRegister.ModVariable.sSection_Name, "Active_VPS_Controller", "0")
            sVPS_Comport = objINI.INIRead("", UsrRegister.ModVariable.sSection_Name, "VPS_Comport", "COM2")
            sVPS_Buard_Rate = objINI.INIRead("", UsrRegister.ModVariable.sSection_Name, "VPS_Buard_Rate", "9600")
            iVps_Controller_Type = objINI.INIRead("", UsrRegister.ModVariable.sSection_Name, "Vps_Controller_Type", "0")


            ' This flag gates Play_Information_DLL; the sound folder is always the
            ' Sound_Instruction folder under the startup path.
            UsrRegister.ModVariable.bln_Active_Instruction_Sound = objINI.INIRead("", UsrRegister.ModVariable.sSection_Name, "Active_PA_System_For_Announcement", "0")
            UsrRegister.ModVariable.sSound_Path = Application.StartupPath & "\Sound_Instruction\"

            ' Protocol framing is fixed here: slave 1, 50 registers per read and a 1000 sample
            ' rate, whatever the INI file holds.
            sVPS_Data_Type = "Decimal"
            sVPS_No_Of_Address = 50
            sVPS_Sample_Rates = 1000
            sVPS_Start_Address = 1
            sVPS_Slave_ID = 1

            iSensing_Time = objINI.INIRead("", UsrRegister.ModVariable.sSection_Name, "Sensing_Time", "5")
            iLight_Flash_Time = objINI.INIRead("", UsrRegister.ModVariable.sSection_Name, "Light_Flash_Time", "5")
            iSensor_Refresh_Time = objINI.INIRead("", UsrRegister.ModVariable.sSection_Name, "Sensor_Refresh_Time", "400")

            objINI = Nothing

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally

        End Try

    End Function

    ''' <summary>
    ''' Reads the LED display flag, port, HID string, line and prefix, each falling back to the
    ''' default shown when the key is absent.
    ''' </summary>
    Public Function Get_LED_Display_Setting() As Boolean
        Try
            Dim objINI As New UsrRegister.clsApplicationSetting

            blnActive_LED_Display = objINI.INIRead("", UsrRegister.ModVariable.sSection_Name, "Active_LED_Display", "0")
            sLED_Display_Comport = objINI.INIRead("", UsrRegister.ModVariable.sSection_Name, "LED_Display_Comport", "COM4")
            sLED_Display_HID = objINI.INIRead("", UsrRegister.ModVariable.sSection_Name, "LED_Display_HID", "??")
            sLED_Display_Line = objINI.INIRead("", UsrRegister.ModVariable.sSection_Name, "LED_Display_Line", "L1")
            sLED_Display_Line_PreFix = objINI.INIRead("", UsrRegister.ModVariable.sSection_Name, "LED_Display_Line_PreFix", "WT:")

            objINI = Nothing

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally

        End Try

    End Function

    ''' <summary>
    ''' Calls on obj_Sound are late bound. The result is True only when sounds are enabled,
    ''' obj_Sound exists and nothing is playing. A player that is busy is not interrupted, and the
    ''' call returns False.
    ''' </summary>
    Public Function Play_Information_DLL(obj_Sound As Object, sSong As String, Optional sSpeech_String As String = "", Optional iType As Int16 = 0) As Boolean
        Try
            Play_Information_DLL = False
            If UsrRegister.ModVariable.bln_Active_Instruction_Sound = False Then Exit Function
            If obj_Sound Is Nothing Then Exit Function

            If obj_Sound.DirectShow_Is_Playing = False Then
                'Fresh Play
                If iType = 0 Then
                    Wait(10)
                    obj_Sound.DirectShow_Stop()
                    Wait(10)

                    If System.IO.File.Exists(sSong) = True Then
                        obj_Sound.DirectShow_Load_Media(sSong)
                        Wait(10)
                        obj_Sound.DirectShow_Play()
                        Wait(10)
                    End If


                ElseIf iType = 1 Then
                    obj_Sound.DirectShow_Play_String_With_Movie(sSong, sSpeech_String)
                    Wait(10)

                ElseIf iType = 2 Then
                    obj_Sound.DirectShow_Play_Number(sSong, sSpeech_String)
                    Wait(10)
                End If

                Play_Information_DLL = True
            End If

        Catch ex As Exception
            ' Errors are shown only while the suppress-all-messages flag is False.
            If UsrRegister.ModVariable.bln_Active_Suppress_All_Massage = False Then MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Holds the text of the last failure or refusal; a later successful call does not clear it.
    ''' </summary>
    Public sModBus_Instruction_MSG As String = ""
    ''' <summary>
    ''' Writes all of iWrite_Value to consecutive registers starting at iWrite_Register; for
    ''' example, {5, 6, 7} gives WrNumValues 2, a three-element buffer and a count of 3. Only
    ''' iWrite_Register itself must be positive here.
    ''' </summary>
    Public Function Write_ModBus_Malty(iWrite_Register As Int16, iWrite_Value() As Int16, pMb As modbus) As Boolean
        Write_ModBus_Malty = False
        Try
            If pMb.Is_Open = False Then
                sModBus_Instruction_MSG = "Port Not Opned..."
                Exit Function
            End If

            If iWrite_Register > 0 Then
                ' Convert.ToByte throws for IDs outside 0-255; the outer handler catches it
                ' without setting a message.
                Dim WrSlaveID As Byte = Convert.ToByte(sVPS_Slave_ID)
                Dim WrAddress As UInt16 = Convert.ToUInt16(iWrite_Register)
                ' An empty iWrite_Value gives -1 here, which allocates an empty buffer and sends a
                ' count of 0.
                Dim WrNumValues As Int16 = iWrite_Value.Length - 1
                rValues_Wr = New Int16(WrNumValues) {}
                Dim i As Int16

                For i = 0 To WrNumValues
                    rValues_Wr(i) = Convert.ToInt16(iWrite_Value(i))
                Next

                Try
                    pMb.SendFc16(WrSlaveID, WrAddress, WrNumValues + 1, rValues_Wr)
                Catch Excpt As Exception
                    sModBus_Instruction_MSG = "Error in write function: " & Excpt.Message
                    Exit Function
                Finally
                    ' The shared buffer is released after every send attempt, whether or not it
                    ' succeeded.
                    rValues_Wr = Nothing
                End Try
            Else
                sModBus_Instruction_MSG = "Enter all fields before attempting a write"
            End If


        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Writes one value to one register: a bound of 0 allocates a single-element buffer, sent with
    ''' a count of 1.
    ''' </summary>
    Public Function Write_ModBus(iWrite_Register As Int16, iWrite_Value As Int16, pMb As modbus) As Boolean
        Write_ModBus = False
        Try
            If pMb.Is_Open = False Then
                sModBus_Instruction_MSG = "Port Not Opned..."
                Exit Function
            End If

            ' With iVPS_Address_Start at 0, the register must be positive for the write to go
            ' ahead.
            If (iVPS_Address_Start + iWrite_Register) > 0 Then
                Dim WrSlaveID As Byte = Convert.ToByte(sVPS_Slave_ID)
                Dim WrAddress As UInt16 = Convert.ToUInt16(iWrite_Register)
                Dim WrNumValues As Int16 = 0
                rValues_Wr = New Int16(WrNumValues) {}
                rValues_Wr(0) = Convert.ToInt16(iWrite_Value)

                Try
                    pMb.SendFc16(WrSlaveID, WrAddress, WrNumValues + 1, rValues_Wr)
                Catch Excpt As Exception
                    sModBus_Instruction_MSG = "Error in write function: " & Excpt.Message
                    Exit Function
                Finally
                    rValues_Wr = Nothing
                End Try
            Else
                sModBus_Instruction_MSG = "Enter all fields before attempting a write"
            End If


        Catch ex As Exception

        End Try
    End Function

    Public rValues_Wr() As Int16

    ''' <summary>
    ''' Writes two consecutive registers, iWrite_Wt1 at iWrite_Register and iWrite_Wt2 at the next
    ''' one; a bound of 1 allocates two elements.
    ''' </summary>
    Public Function Write_ModBus_Wt(iWrite_Register As Int16, iWrite_Wt1 As Int16, iWrite_Wt2 As Int16, pMb As modbus) As Boolean
        Write_ModBus_Wt = False
        Try
            If pMb.Is_Open = False Then
                sModBus_Instruction_MSG = "Port Not Opned..."
                Exit Function
            End If

            If (iVPS_Address_Start + iWrite_Register) > 0 Then
                Dim WrSlaveID As Byte = Convert.ToByte(sVPS_Slave_ID)
                Dim WrAddress As UInt16 = Convert.ToUInt16(iWrite_Register)
                Dim WrNumValues As Int16 = 1
                rValues_Wr = New Int16(WrNumValues) {}
                rValues_Wr(0) = Convert.ToInt16(iWrite_Wt1)
                rValues_Wr(1) = Convert.ToInt16(iWrite_Wt2)

                Try
                    pMb.SendFc16(WrSlaveID, WrAddress, WrNumValues + 1, rValues_Wr)
                Catch Excpt As Exception
                    sModBus_Instruction_MSG = "Error in write function: " & Excpt.Message
                    Exit Function
                Finally
                    rValues_Wr = Nothing
                End Try
            Else
                sModBus_Instruction_MSG = "Enter all fields before attempting a write"
            End If


        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' The returned string is always empty. The register values come back through rValues:
    ''' sVPS_No_Of_Address registers (50 after Get_VPS_Setting), read from iVPS_Address_Start on
    ''' slave sVPS_Slave_ID.
    ''' </summary>
    Public Function Read_ModBus(ByVal pMb As modbus, ByRef rValues() As Int16) As String
        Dim readValues As String = ""

        Try

            ' A missing modbus object returns without setting a message, unlike a closed port.
            If pMb Is Nothing Then 'No Port Slected
                Return readValues
            End If

            If pMb.Is_Open = False Then
                sModBus_Instruction_MSG = "Port Not Opned..."
                Return readValues
            End If

            ' The array is recreated as all zeros. A failed read sets sModBus_Instruction_MSG and
            ' leaves rValues as Nothing.
            ReDim rValues(System.Convert.ToUInt16(sVPS_No_Of_Address) - 1)
            Dim numValues As UInt16 = System.Convert.ToUInt16(sVPS_No_Of_Address)


            Try
                'Update Current Register Variable
                If Not pMb.SendFc3(System.Convert.ToByte(sVPS_Slave_ID), iVPS_Address_Start, numValues, rValues) Then
                    sModBus_Instruction_MSG = "Error in read function: " & pMb.modbusStatus
                    rValues = Nothing
                End If
            Catch Excpt As Exception
                sModBus_Instruction_MSG = "Error in read function: " & Excpt.Message
                rValues = Nothing
            End Try


        Catch Excpt As Exception

        End Try
        Return readValues
    End Function

End Module
End Namespace

' Loads the software settings file from the data directory into shared globals, one "key=value"
' line at a time. It then refreshes the displays and turns the stored monitor model name into a
' model index and revision flag. A counter tracks how many recognized key lines were read. When
' that count is not exactly 46, Load_Config_Options_INI and WriteSoftwareINI are called. Data_Dir
' must already hold the directory, and results land in Global_Variables rather than being
' returned.
Imports System.IO
Imports ZenleTro.Global_Variables
Imports ZenleTro.Global_Constants
Imports ZenleTro.Global_Functions

Partial Public Class Configure
    Inherits System.Windows.Forms.Form

#Region "Code Pulled from Main.vb"

    ''' <summary>
    ''' Passing False still reads and counts the Data_Dir line, but leaves the current Data_Dir
    ''' unchanged.
    ''' </summary>
    Public Sub ReadSoftwareINI(Optional bGetDataDir As Boolean = True)
        Dim file As System.IO.StreamReader
        Dim strTemp As String = ""
        Dim i As Integer
        ' Declared without a type, so it is an Object and the indexing below is late bound.
        Dim strTempArr
        Dim strMonModel As String = ""

        ' The reader is opened outside the Try, so a missing or unreadable file raises out of this
        ' method. In that case neither the message box nor the count check at the end runs.
        file = New StreamReader(Data_Dir & "\TalsaRo_Software.ini")

        i = 0
        ' These defaults stay in place when the file has no Auto_Sig_Dir or Sig_Limit line. The
        ' directory is built from Data_Dir as it stands now, before any Data_Dir line in the file
        ' is read.
        Software_Sig_Dir = Data_Dir & "\DataLog\Signature"
        Software_Sig_Limit = 1000

        Try
            While Not (file.EndOfStream)
                strTemp = file.ReadLine
                ' Keys are matched exactly and case-sensitively, and spaces around "=" are kept. A
                ' value holding "=" is kept whole, since only the first "=" splits, e.g.
                ' "Network_DB_Password=a=b" yields "a=b". A known key with no "=" throws on
                ' strTempArr(1), which ends the loop early.
                strTempArr = strTemp.Split(New Char() {"="c}, 2)
                ' Each recognized key adds one to i, so i counts matching lines, not distinct
                ' keys: a repeated key can make up for a missing one and still reach 46. Unknown
                ' keys, blank lines and comment lines match no case and are not counted.
                Select Case strTempArr(0)
                    Case "Keypad"
                        Software_Keypad = strTempArr(1)
                        i += 1
                    Case "External_App"
                        Software_External_App = strTempArr(1)
                        i += 1
                    Case "Automatic_Signature"
                        Software_Auto_Sig = strTempArr(1)
                        i += 1
                    Case "Auto_Sig_Dir"
                        Software_Sig_Dir = strTempArr(1)
                        i += 1
                    Case "Limit_Signatures"
                        Software_Limit_Sigs = strTempArr(1)
                        i += 1
                    Case "Sig_Limit"
                        ' Val reads the leading number and ignores the rest, e.g. "250x" gives
                        ' 250, and text with no leading digits gives 0.
                        Software_Sig_Limit = Val(strTempArr(1))
                        i += 1
                    Case "Setpoint_Markers"
                        Software_Setpoint_Markers = strTempArr(1)
                        i += 1
                    Case "Network"
                        Software_Network = strTempArr(1)
                        i += 1
                    Case "External_Job_Management"
                        Software_External_Management = strTempArr(1)
                        i += 1
                    Case "Reset_Without_Password"
                        Software_Reset_Without_Pass = strTempArr(1)
                        i += 1
                    Case "Operator_Reset"
                        Software_Operator_Reset = strTempArr(1)
                        i += 1
                    Case "Setup_Data"
                        Software_Setup_Data = strTempArr(1)
                        i += 1
                    Case "Data_Log"
                        Software_Data_Log = strTempArr(1)
                        i += 1
                    Case "App_Service_Name"
                        Software_App_Service_Name = strTempArr(1)
                        i += 1
                    Case "App_Name"
                        Software_App_Name = strTempArr(1)
                        i += 1
                    Case "App_Label"
                        Software_App_Label = strTempArr(1)
                        i += 1
                    Case "Software_Corner_Name_Total"
                        Software_Corner_Name(0) = strTempArr(1)
                        i += 1
                    Case "Software_Corner_Name_LR"
                        Software_Corner_Name(1) = strTempArr(1)
                        i += 1
                    Case "Software_Corner_Name_RR"
                        Software_Corner_Name(2) = strTempArr(1)
                        i += 1
                    Case "Software_Corner_Name_LF"
                        Software_Corner_Name(3) = strTempArr(1)
                        i += 1
                    Case "Software_Corner_Name_RF"
                        Software_Corner_Name(4) = strTempArr(1)
                        i += 1
                    Case "Software_Corner_Name_Total_Inside"
                        Software_Corner_Name(5) = strTempArr(1)
                        i += 1
                    Case "Software_Corner_Name_LR_Inside"
                        Software_Corner_Name(6) = strTempArr(1)
                        i += 1
                    Case "Software_Corner_Name_RR_Inside"
                        Software_Corner_Name(7) = strTempArr(1)
                        i += 1
                    Case "Software_Corner_Name_LF_Inside"
                        Software_Corner_Name(8) = strTempArr(1)
                        i += 1
                    Case "Software_Corner_Name_RF_Inside"
                        Software_Corner_Name(9) = strTempArr(1)
                        i += 1
                    Case "App_Service"
                        Software_App_Service = strTempArr(1)
                        i += 1
                    Case "Software_Outer_Slide_Name"
                        Software_Slide_Name(0) = strTempArr(1)
                        i += 1
                    Case "Software_Inner_Slide_Name"
                        Software_Slide_Name(1) = strTempArr(1)
                        i += 1
                    Case "Network_Path_Name"
                        Software_Network_Connections(0) = strTempArr(1)
                        i += 1
                    Case "Network_Server_IP"
                        Software_Network_Connections(1) = strTempArr(1)
                        i += 1
                    Case "Network_DB_Username"
                        Software_Network_Connections(2) = strTempArr(1)
                        i += 1
                    Case "Network_DB_Password"
                        Software_Network_Connections(3) = strTempArr(1)
                        i += 1
                    Case "Network_Press_Name"
                        Software_Press_Name = strTempArr(1)
                        i += 1
                    Case "Automatic_HardHit_Save"
                        Software_Save_Hardhit = strTempArr(1)
                        i += 1
                    Case "Software_Press_Name"
                        Software_Press_Label = strTempArr(1)
                        i += 1
                    Case "Exit_Without_Password"
                        Software_Exit_Without_Pass = strTempArr(1)
                        i += 1
                    Case "Language"
                        Language = strTempArr(1)
                        i += 1
                    Case "Serial_Job_Load"
                        Software_Serial_Job_Load = strTempArr(1)
                        i += 1
                    Case "Prompt_For_Comms"
                        Software_Prompt_For_Enet = strTempArr(1)
                        i += 1
                    Case "Full_Screen"
                        bFullScreen = strTempArr(1)
                        i += 1
                    Case "Logout_Timer"
                        Software_Logout_Timer = Val(strTempArr(1))
                        i += 1
                    Case "Window_Appearance"
                        Software_Window_Appearance = strTempArr(1)
                        i += 1
                    Case "Window_On_Top"
                        Software_Window_On_Top = strTempArr(1)
                        i += 1
                    ' A Data_Dir line changes the directory only for later reads; this reader was
                    ' already opened on the old path and keeps reading it.
                    Case "Data_Dir"
                        If bGetDataDir Then
                            Data_Dir = strTempArr(1)
                        End If
                        i += 1
                    ' The name is only held locally here and is turned into a model index after
                    ' the whole file has been read.
                    Case "Mon_Model"
                        strMonModel = strTempArr(1)
                        i += 1
                End Select
            End While

            ' These run after every key is stored and before iMonModel and bRev2 are updated
            ' below; if any line throws, both calls are skipped.
            Update_DP()
            Main.Update_Labels()

            ' Names must match exactly. Indexes 0 to 7 set bRev2 False and 8 to 11 set it True,
            ' e.g. "SLIM (RV2)" gives iMonModel 9 with bRev2 True.
            Select Case strMonModel
                Case "LS Series (RV1)"
                    iMonModel = 0
                    bRev2 = False
                Case "N260 Series"
                    iMonModel = 1
                    bRev2 = False
                Case "N600"
                    iMonModel = 2
                    bRev2 = False
                Case "PWi"
                    iMonModel = 3
                    bRev2 = False
                Case "PW Plus"
                    iMonModel = 4
                    bRev2 = False
                Case "Quik-Learn"
                    iMonModel = 5
                    bRev2 = False
                Case "SLIM (RV1)"
                    iMonModel = 6
                    bRev2 = False
                Case "TQM"
                    iMonModel = 7
                    bRev2 = False
                Case "LS Series (RV2)"
                    iMonModel = 8
                    bRev2 = True
                Case "SLIM (RV2)"
                    iMonModel = 9
                    bRev2 = True
                Case "ZT-SLIM"
                    iMonModel = 10
                    bRev2 = True
                Case "LS-ZT"
                    iMonModel = 11
                    bRev2 = True
                ' An absent Mon_Model line leaves strMonModel empty and lands here, as does any
                ' unlisted name. Both fall back to "ZT-SLIM" at index 10 with bRev2 True, and the
                ' combo box is set to match.
                Case Else
                    strMonModel = "ZT-SLIM"
                    iMonModel = 10
                    Global_Variables.strMonModel = strMonModel
                    Me.cbMonitorModel.SelectedItem = strMonModel
                    bRev2 = True
                    ' Takes back the count from the Mon_Model line, so the total falls below 46
                    ' and the rewrite runs. When the line was absent, the total drops one further
                    ' and the rewrite still runs.
                    i -= 1
                    bMonModelWasInit = True
            End Select

            ' Qualified because the local strMonModel hides the shared variable of the same name.
            Global_Variables.strMonModel = strMonModel

        Catch Ex As Exception
            ' Any parsing failure, such as a known key with no "=", is only shown in a message
            ' box. The model mapping is skipped, but the count check below still runs.
            MsgBox(Ex.Message, , "ReadSoftwareINI()")
        Finally
            ' Closes the file on success and failure alike, before the rewrite below.
            file.Close()
        End Try

        ' 46 is the number of keys handled above, each on one line with a recognized Mon_Model.
        ' For example, a file lacking the Language line gives 45, so Load_Config_Options_INI and
        ' WriteSoftwareINI are called.
        If i <> 46 Then
            Load_Config_Options_INI()
            WriteSoftwareINI()
        End If

    End Sub

#End Region

End Class

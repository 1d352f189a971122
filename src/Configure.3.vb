Imports OPCAutomation
Imports MySql.Data.MySqlClient
Imports System.Net.NetworkInformation
Imports System.Math
Imports System.IO.Ports
Imports System.Text
Imports System.Collections.Generic
Imports System.Linq
Imports ZenleTro.Global_Variables
Imports ZenleTro.Global_Functions
Imports ZenleTro.Threads

Partial Public Class Configure
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the settings form each time it opens. It sets the captions, then gates controls by
    ''' the tonMonitor flags, iMonModel and iNum_Channels. Finally it fills the comm, PLC, Bluetooth
    ''' and calibration fields from Map and Write_Map. Besides this form it changes controls on Main
    ''' in the no-comms case and sets bPLC_Comm_Enabled, bPLC_Full_Comms, iPLC_Address, b1MegShunt,
    ''' iCalUpdateCnt and the address values.
    ''' </summary>
    Private Sub Configure_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Integer 'loop variable for handling channels

        AddHandler MouseDown, New MouseEventHandler(AddressOf MouseDownHandling)
        MouseDownSetting(Me)

        Load_Language()

        btnSoftware.Text = Settings_btn_Settings
        btnAlarm.Text = HW_btn_HardwareTrig
        btnBypass.Text = Alarm_btn_AlarmSet
        btnComms.Text = Com_btn_ComNet
        btnCalibrate.Text = Cal_btn_Calibration
        btnApply.Text = Config_btn_Apply
        btnCancel.Text = Config_btn_Cancel
        cb_Language.Text = Config_cb_Language

        grpSettings.Text = Settings_grp_SettingsConfig
        btnAbout.Text = Settings_btn_About
        GroupBox4.Text = Settings_grp_ChanNames
        Label58.Text = Settings_lbl_ChNum
        GroupBox10.Text = Settings_grp_Permissions
        chkEnableVirtualKeypad.Text = Settings_lbl_VirtualKeypad
        chkSetupDataEntry.Text = Settings_lbl_SetupDataEntry
        chkOperatorResetAlarms.Text = Settings_lbl_OperDataEntry
        chkResetAlarmsPass.Text = Settings_lbl_ResetAlarms
        chkExternalJob.Text = Settings_lbl_ExtJobManage
        chkSerialJob.Text = Settings_lbl_SerialJobLoad
        cbKeepOnTop.Text = Settings_lbl_KeepOnTop
        chkDataLogging.Text = Settings_lbl_AlarmLogging
        chkExitWoutPwd.Text = Settings_lbl_ExitWoutPass
        GroupBox11.Text = Settings_grp_PressNames
        Label59.Text = Settings_lbl_Name
        GroupBox7.Text = Settings_grp_SlideNames
        Label41.Text = Settings_lbl_Outer
        Label42.Text = Settings_lbl_Inner
        GroupBox8.Text = Settings_grp_SigAnalysis
        chkSaveHardhit.Text = Settings_lbl_AutoHHSave
        chkSignatureAnalysis.Text = Settings_lbl_AutoSigSave
        chkSetpointMarkers.Text = Settings_lbl_ShowSetptMarkers
        chkLimitSigs.Text = Settings_lbl_LimitSigs

        GroupBox15.Text = Settings_grp_ExtAppHotkey
        chkExternalApp.Text = Settings_lbl_ExtApp
        Label2.Text = Settings_lbl_Label
        Label3.Text = Settings_lbl_AppName
        Label4.Text = Settings_lbl_Service
        Label1.Text = Settings_lbl_AppPath
        btnBrowseAppPath.Text = Settings_btn_Browse

        ' The text "Minimized" in Software_App_Service_Name marks the minimized option. The app
        ' and service fields are disabled only in that case and otherwise keep their designer
        ' state.
        If Software_App_Service_Name = "Minimized" Then
            chkExtAppMinimized.Checked = True
            txtServiceName.Enabled = False
            txtService.Enabled = False
            txtMaximizerApp.Enabled = False
            btnBrowseAppPath.Enabled = False
        Else
            chkExtAppMinimized.Checked = False
        End If

        grpAlarms.Text = HW_grp_HardwareConfig
        GroupBox14.Text = HW_grp_TonnageMode
        btnStandard.Text = HW_btn_Standard
        btnFirstLevel.Text = HW_btn_1stLevel
        ' With more than four channels, the first level caption is marked as covering channels 0
        ' to 4 only.
        If iNum_Channels > 4 Then btnFirstLevel.Text = btnFirstLevel.Text & " (CH0-4)"
        btnSTI.Text = HW_btn_STI
        btnTFP.Text = HW_btn_TFP
        gbChannels.Text = HW_grp_Channels
        gbDecPoint.Text = HW_grp_DP
        GroupBox36.Text = HW_grp_CaptureSettings
        Label18.Text = HW_lbl_Position
        Label19.Text = HW_lbl_Time
        gbAutoSet.Text = HW_grp_Autoset
        chkEnableAutoset.Text = HW_lbl_EnableAutoset
        rdAutoSetCap.Text = HW_lbl_PerctCap
        rdAutosetBench.Text = HW_lbl_PerctBench
        gbTonFiltering.Text = HW_grp_TonFilter
        rdTonFilterNormal.Text = HW_lbl_TonFilterNormal
        rdTonFilterMedium.Text = HW_lbl_TonFilterMedium
        rdTonFilterNone.Text = HW_lbl_TonFilterNone
        gbEnveloping.Text = HW_grp_Enveloping
        chkEnableEnv.Text = HW_lbl_EnableEnv
        grpCap_Inner.Text = HW_grp_JobSettings
        Label38.Text = HW_lbl_Save
        Label39.Text = HW_lbl_Level
        rdAutosetBench.Enabled = tonMonitor.bConfigPctCapBench
        rdAutoSetCap.Enabled = tonMonitor.bConfigPctCapBench
        btnThreshold.Text = HW_btn_Threshold
        btnResolver.Text = HW_btn_Resolver
        btnProbe.Text = HW_btn_Probe
        btnEncoder.Text = HW_btn_Encoder
        btnGrayCode.Text = HW_btn_GrayCode
        gbThreshold.Text = HW_grp_Threshold
        Label5.Text = HW_lbl_Threshold
        gbResolver.Text = HW_grp_Resolver
        Label6.Text = HW_lbl_Angle
        Label7.Text = HW_lbl_Offset
        grpCap_Outer.Text = HW_grp_Capacity
        btnChangePass.Text = HW_btn_ChangePass

        cbMonitorModel.SelectedItem = strMonModel

        bPerCap = bAutoSet(11)

        'adjust the screen based on model of monitor
        If iMonModel <> 10 And iMonModel <> 11 Then
            ' Only models 10 and 11 keep the encoder and gray code buttons and an enabled
            ' calibration style group.
            btnEncoder.Visible = False
            btnGrayCode.Visible = False
            gbCalStyle.Enabled = False
        End If

        'adjust the tonnage filtering gb if it is NOT supported
        gbTonFiltering.Visible = tonMonitor.bConfigTonFilter

        'tonnage mode radio buttons Enabled/Disabled based on monitor model
        Dim bBaudSetings_Enabled As Boolean  'boolean variable doing inits
        ' This starting value is overwritten before it is read. After the model checks it takes
        ' gbBaudSettings.Enabled, which then holds tonMonitor.bConfigBaud. It is read in the
        ' serial branch, after the comm mode code may already have changed gbBaudSettings.
        bBaudSetings_Enabled = True          'doing inits
        btnStandard.Enabled = tonMonitor.bConfigTonMode
        btnFirstLevel.Enabled = tonMonitor.bConfigTonMode
        btnSTI.Enabled = tonMonitor.bConfigTonMode
        btnTFP.Enabled = tonMonitor.bConfigTonMode
        btnServo.Enabled = tonMonitor.bConfigTonMode
        btnMultiStrike.Enabled = tonMonitor.bConfigTonMode

        'tonnage channel address Enabled/Disabled based on monitor model
        gbAddress.Enabled = tonMonitor.bConfigAddr

        'baud settings Enabled/Disabled based on monitor model
        gbBaudSettings.Enabled = tonMonitor.bConfigBaud

        'max number of dynamic channels Enabled/Disabled based on monitor model
        gbChannels.Enabled = tonMonitor.bConfigMaxChan

        'autoset Enabled/Disabled based on monitor model
        If iMonModel = 3 Then                            'SLIM TM-1XA autoset is always on
            ' Model 3 shows the autoset group but locks its checkbox, so the setting can be seen
            ' but not changed here.
            gbAutoSet.Enabled = True
            chkEnableAutoset.Enabled = False
        Else
            gbAutoSet.Enabled = tonMonitor.bConfigAutoSet
        End If

        'envelopeing Enabled/Disabled based on monitor model
        gbEnveloping.Visible = tonMonitor.bEnvelopesSupported

        'dec point Enabled/Disabled based on monitor model
        gbDecPoint.Enabled = tonMonitor.bConfigDecPt

        'capacity Enabled/Disabled based on monitor model
        grpCap_Outer.Enabled = tonMonitor.bConfigCap

        'threshold Enabled/Disabled based on monitor model
        gbThreshold.Enabled = tonMonitor.bConfigThresh

        'trigger mode Enabled/Disabled based on monitor model
        gbTriggerMethod.Enabled = tonMonitor.bConfigTriggerMode

        'resolver enable/disable based on monitor model
        gbResolver.Visible = tonMonitor.bResolverSupported
        btnResolver.Visible = tonMonitor.bResolverSupported

        ' Every listed model hides gbShunt, so it stays visible only for model numbers outside 0
        ' to 11. Models 0 to 4 hide the same buttons, and model 9 also blocks calibration. Any
        ' button not hidden here keeps its designer visibility.
        Select Case (iMonModel)
            '      SlimwellTM-1 / SlimwellTM-2B / SlimwellTM-Meg                   
            Case 0, 1, 2, 4
                btnTFP.Visible = False
                btnServo.Visible = False
                btnMultiStrike.Visible = False
                gbShunt.Visible = False

                '      SlimwellTM-2A----------------------------------------------       
            Case 3
                btnTFP.Visible = False
                btnServo.Visible = False
                btnMultiStrike.Visible = False
                gbShunt.Visible = False

                '      SlimwellTM-3B------------   SlimwellTM-4 / SlimwellTM-5 / 
            Case 5, 6, 7
                btnFirstLevel.Visible = False
                btnSTI.Visible = False
                btnTFP.Visible = False
                btnServo.Visible = False
                btnMultiStrike.Visible = False
                gbShunt.Visible = False

                '      SlimwellTM-6
            Case 8
                btnServo.Visible = False
                btnMultiStrike.Visible = False
                gbShunt.Visible = False

                '      SlimwellTS-2/TS-4/TS-6/TS-8
            Case 9
                btnFirstLevel.Visible = False
                btnSTI.Visible = False
                btnTFP.Visible = False
                btnServo.Visible = False
                btnMultiStrike.Visible = False
                gbShunt.Visible = False
                btnCalibrate.Enabled = False

                '      SlimTM-1X
            Case 10
                gbShunt.Visible = False

                '      SlimTM-2X
            Case 11
                gbShunt.Visible = False
        End Select

        'dynamic baud settings Enabled all the time
        'must be called outside of the Case statement
        'because this serial port setting does not
        'depend on the type of SlimWell used
        bBaudSetings_Enabled = gbBaudSettings.Enabled

        'real-time alarm config group box
        grpBypass.Text = Alarm_grp_AlarmConfig

        'first tab page
        TabPage1.Text = Alarm_tab_CH0_4
        Label32.Text = Alarm_lbl_StopType
        lblAlmCapOuter.Text = Alarm_lbl_Capacity
        lblAlmCCMOuter.Text = Alarm_lbl_CCM
        lblAlmHiSPOuter.Text = Alarm_lbl_HISetpoint
        lblAlmLoSPOuter.Text = Alarm_lbl_LOSetpoint
        lblAlmRevOuter.Text = Alarm_lbl_Reverse
        lblAlmHiEnvOuter.Text = Alarm_lbl_HIEnv
        lblAlmLoEnvOuter.Text = Alarm_lbl_LOEnv

        'second tab page
        TabPage2.Text = Alarm_tab_CH5_9
        Label40.Text = Alarm_lbl_StopType
        lblAlmCapInner.Text = Alarm_lbl_Capacity
        lblAlmCCMInner.Text = Alarm_lbl_CCM
        lblAlmHiSPInner.Text = Alarm_lbl_HISetpoint
        lblAlmLoSPInner.Text = Alarm_lbl_LOSetpoint
        lblAlmRevInner.Text = Alarm_lbl_Reverse
        lblAlmHiEnvInner.Text = Alarm_lbl_HIEnv
        lblAlmLoEnvInner.Text = Alarm_lbl_LOEnv


        'alarm limits Disabled if flag set false
        If Not tonMonitor.bAlarmsConfigurable Then
            ' Only buttons that sit directly on a TabPage of a TabControl directly inside
            ' grpBypass are disabled. Labels and controls inside nested containers are left alone.
            For Each objControl As Control In grpBypass.Controls.OfType(Of TabControl)()
                For Each objTabPg As Control In objControl.Controls.OfType(Of TabPage)()
                    For Each objBtn As Control In objTabPg.Controls.OfType(Of Button)()
                        objBtn.Enabled = False
                    Next
                Next
            Next
        End If

        'Per model enable/disable cap alarm
        lblAlmCapOuter.Visible = tonMonitor.bAlarmsShowCap
        ' Visibility here comes only from the model flags; the channel-count Select Case further
        ' down hides the rows of missing channels afterwards.
        btnCap0_Byp.Visible = tonMonitor.bAlarmsShowCap
        btnCap1_Byp.Visible = tonMonitor.bAlarmsShowCap
        btnCap2_Byp.Visible = tonMonitor.bAlarmsShowCap
        btnCap3_Byp.Visible = tonMonitor.bAlarmsShowCap
        btnCap4_Byp.Visible = tonMonitor.bAlarmsShowCap
        btnCap_Stop.Visible = tonMonitor.bAlarmsShowCap

        'Per model enable/disable CCM alarm
        lblAlmCCMOuter.Visible = tonMonitor.bAlarmsShowCCM
        btnCCM0_Byp.Visible = tonMonitor.bAlarmsShowCCM
        btnCCM1_Byp.Visible = tonMonitor.bAlarmsShowCCM
        btnCCM2_Byp.Visible = tonMonitor.bAlarmsShowCCM
        btnCCM3_Byp.Visible = tonMonitor.bAlarmsShowCCM
        btnCCM4_Byp.Visible = tonMonitor.bAlarmsShowCCM
        btnCCM_Stop.Visible = tonMonitor.bAlarmsShowCCM

        'Per model enable/disable hi/low setpoint
        lblAlmHiSPOuter.Visible = tonMonitor.bAlarmsShowHiLo
        btnHighS0_Byp.Visible = tonMonitor.bAlarmsShowHiLo
        btnHighS1_Byp.Visible = tonMonitor.bAlarmsShowHiLo
        btnHighS2_Byp.Visible = tonMonitor.bAlarmsShowHiLo
        btnHighS3_Byp.Visible = tonMonitor.bAlarmsShowHiLo
        btnHighS4_Byp.Visible = tonMonitor.bAlarmsShowHiLo
        btnHighS_Stop.Visible = tonMonitor.bAlarmsShowHiLo
        lblAlmLoSPOuter.Visible = tonMonitor.bAlarmsShowHiLo
        btnLowS0_Byp.Visible = tonMonitor.bAlarmsShowHiLo
        btnLowS1_Byp.Visible = tonMonitor.bAlarmsShowHiLo
        btnLowS2_Byp.Visible = tonMonitor.bAlarmsShowHiLo
        btnLowS3_Byp.Visible = tonMonitor.bAlarmsShowHiLo
        btnLowS4_Byp.Visible = tonMonitor.bAlarmsShowHiLo
        btnLowS_Stop.Visible = tonMonitor.bAlarmsShowHiLo

        'Per model enable/disable reverse alarm
        lblAlmRevOuter.Visible = tonMonitor.bAlarmsShowRev
        btnRev0_Byp.Visible = tonMonitor.bAlarmsShowRev
        btnRev1_Byp.Visible = tonMonitor.bAlarmsShowRev
        btnRev2_Byp.Visible = tonMonitor.bAlarmsShowRev
        btnRev3_Byp.Visible = tonMonitor.bAlarmsShowRev
        btnRev4_Byp.Visible = tonMonitor.bAlarmsShowRev
        btnReverse_Stop.Visible = tonMonitor.bAlarmsShowRev

        'Per model enable/disable envelope alarm
        lblAlmHiEnvOuter.Visible = tonMonitor.bAlarmsShowEnv
        btnHighEnv0_Byp.Visible = tonMonitor.bAlarmsShowEnv
        btnHighEnv1_Byp.Visible = tonMonitor.bAlarmsShowEnv
        btnHighEnv2_Byp.Visible = tonMonitor.bAlarmsShowEnv
        btnHighEnv3_Byp.Visible = tonMonitor.bAlarmsShowEnv
        btnHighEnv4_Byp.Visible = tonMonitor.bAlarmsShowEnv
        btnHighEnv_Stop.Visible = tonMonitor.bAlarmsShowEnv
        lblAlmLoEnvOuter.Visible = tonMonitor.bAlarmsShowEnv
        btnLowEnv0_Byp.Visible = tonMonitor.bAlarmsShowEnv
        btnLowEnv1_Byp.Visible = tonMonitor.bAlarmsShowEnv
        btnLowEnv2_Byp.Visible = tonMonitor.bAlarmsShowEnv
        btnLowEnv3_Byp.Visible = tonMonitor.bAlarmsShowEnv
        btnLowEnv4_Byp.Visible = tonMonitor.bAlarmsShowEnv
        btnLowEnv_Stop.Visible = tonMonitor.bAlarmsShowEnv

        ' Only Enabled changes here, so a stop button hidden above stays hidden.
        If Not tonMonitor.bAlarmsStopConfigurable Then
            btnCap_Stop.Enabled = False
            btnCCM_Stop.Enabled = False
            btnHighS_Stop.Enabled = False
            btnLowS_Stop.Enabled = False
            btnReverse_Stop.Enabled = False
            btnHighEnv_Stop.Enabled = False
            btnLowEnv_Stop.Enabled = False
        End If


        'Per model enable/disable cap alarm
        If iNum_Channels > 4 Then
            ' Inner-slide alarm rows are set only with more than four channels. With fewer,
            ' TabPage2 is removed near the end, so these controls are not shown.
            lblAlmCapInner.Visible = tonMonitor.bAlarmsShowCap
            btnCap5_Byp.Visible = tonMonitor.bAlarmsShowCap
            btnCap6_Byp.Visible = tonMonitor.bAlarmsShowCap
            btnCap7_Byp.Visible = tonMonitor.bAlarmsShowCap
            btnCap8_Byp.Visible = tonMonitor.bAlarmsShowCap
            btnCap9_Byp.Visible = tonMonitor.bAlarmsShowCap
            btnCap_Stop_CH59.Visible = tonMonitor.bAlarmsShowCap

            'Per model enable/disable CCM alarm
            lblAlmCCMInner.Visible = tonMonitor.bAlarmsShowCCM
            btnCCM5_Byp.Visible = tonMonitor.bAlarmsShowCCM
            btnCCM6_Byp.Visible = tonMonitor.bAlarmsShowCCM
            btnCCM7_Byp.Visible = tonMonitor.bAlarmsShowCCM
            btnCCM8_Byp.Visible = tonMonitor.bAlarmsShowCCM
            btnCCM9_Byp.Visible = tonMonitor.bAlarmsShowCCM
            btnCCM_Stop_CH59.Visible = tonMonitor.bAlarmsShowCCM

            'Per model enable/disable hi/low setpoint
            lblAlmHiSPInner.Visible = tonMonitor.bAlarmsShowHiLo
            btnHighS5_Byp.Visible = tonMonitor.bAlarmsShowHiLo
            btnHighS6_Byp.Visible = tonMonitor.bAlarmsShowHiLo
            btnHighS7_Byp.Visible = tonMonitor.bAlarmsShowHiLo
            btnHighS8_Byp.Visible = tonMonitor.bAlarmsShowHiLo
            btnHighS9_Byp.Visible = tonMonitor.bAlarmsShowHiLo
            btnHighS_Stop_CH59.Visible = tonMonitor.bAlarmsShowHiLo
            lblAlmLoSPInner.Visible = tonMonitor.bAlarmsShowHiLo
            btnLowS5_Byp.Visible = tonMonitor.bAlarmsShowHiLo
            btnLowS6_Byp.Visible = tonMonitor.bAlarmsShowHiLo
            btnLowS7_Byp.Visible = tonMonitor.bAlarmsShowHiLo
            btnLowS8_Byp.Visible = tonMonitor.bAlarmsShowHiLo
            btnLowS9_Byp.Visible = tonMonitor.bAlarmsShowHiLo
            btnLowS_Stop_CH59.Visible = tonMonitor.bAlarmsShowHiLo

            'Per model enable/disable reverse alarm
            lblAlmRevInner.Visible = tonMonitor.bAlarmsShowRev
            btnRev5_Byp.Visible = tonMonitor.bAlarmsShowRev
            btnRev6_Byp.Visible = tonMonitor.bAlarmsShowRev
            btnRev7_Byp.Visible = tonMonitor.bAlarmsShowRev
            btnRev8_Byp.Visible = tonMonitor.bAlarmsShowRev
            btnRev9_Byp.Visible = tonMonitor.bAlarmsShowRev
            btnReverse_Stop_CH59.Visible = tonMonitor.bAlarmsShowRev

            'Per model enable/disable envelope alarm
            lblAlmHiEnvInner.Visible = tonMonitor.bAlarmsShowEnv
            btnHighEnv5_Byp.Visible = tonMonitor.bAlarmsShowEnv
            btnHighEnv6_Byp.Visible = tonMonitor.bAlarmsShowEnv
            btnHighEnv7_Byp.Visible = tonMonitor.bAlarmsShowEnv
            btnHighEnv8_Byp.Visible = tonMonitor.bAlarmsShowEnv
            btnHighEnv9_Byp.Visible = tonMonitor.bAlarmsShowEnv
            btnHighEnv_Stop_CH59.Visible = tonMonitor.bAlarmsShowEnv
            lblAlmLoEnvInner.Visible = tonMonitor.bAlarmsShowEnv
            btnLowEnv5_Byp.Visible = tonMonitor.bAlarmsShowEnv
            btnLowEnv6_Byp.Visible = tonMonitor.bAlarmsShowEnv
            btnLowEnv7_Byp.Visible = tonMonitor.bAlarmsShowEnv
            btnLowEnv8_Byp.Visible = tonMonitor.bAlarmsShowEnv
            btnLowEnv9_Byp.Visible = tonMonitor.bAlarmsShowEnv
            btnLowEnv_Stop_CH59.Visible = tonMonitor.bAlarmsShowEnv

            If Not tonMonitor.bAlarmsStopConfigurable Then
                btnCap_Stop_CH59.Enabled = False
                btnCCM_Stop_CH59.Enabled = False
                btnHighS_Stop_CH59.Enabled = False
                btnLowS_Stop_CH59.Enabled = False
                btnReverse_Stop_CH59.Enabled = False
                btnHighEnv_Stop_CH59.Enabled = False
                btnLowEnv_Stop_CH59.Enabled = False
            End If
        End If

        ' This runs after the per-model visibility above so it can hide the rows of channels the
        ' monitor does not have; moving it earlier would let those flags show them again. Counts
        ' below 2 hide channels 1 to 4, and 2 or 3 hide channels 3 and 4. Counts of 5 to 8 hide
        ' channels 8 and 9, while 4, or 9 and above, hide nothing here.
        Select Case iNum_Channels
            Case Is < 2        'only ch 0 on
                lblLR.Visible = False
                btnCap1_Byp.Visible = False
                btnCCM1_Byp.Visible = False
                btnHighS1_Byp.Visible = False
                btnLowS1_Byp.Visible = False
                btnHighEnv1_Byp.Visible = False
                btnLowEnv1_Byp.Visible = False
                btnRev1_Byp.Visible = False
                lblRR.Visible = False
                btnCap2_Byp.Visible = False
                btnCCM2_Byp.Visible = False
                btnHighS2_Byp.Visible = False
                btnLowS2_Byp.Visible = False
                btnHighEnv2_Byp.Visible = False
                btnLowEnv2_Byp.Visible = False
                btnRev2_Byp.Visible = False
                lblLF.Visible = False
                btnCap3_Byp.Visible = False
                btnCCM3_Byp.Visible = False
                btnHighS3_Byp.Visible = False
                btnLowS3_Byp.Visible = False
                btnHighEnv3_Byp.Visible = False
                btnLowEnv3_Byp.Visible = False
                btnRev3_Byp.Visible = False
                lblRF.Visible = False
                btnCap4_Byp.Visible = False
                btnCCM4_Byp.Visible = False
                btnHighS4_Byp.Visible = False
                btnLowS4_Byp.Visible = False
                btnHighEnv4_Byp.Visible = False
                btnLowEnv4_Byp.Visible = False
                btnRev4_Byp.Visible = False
            Case Is < 4        'only ch 0-2 on
                lblLF.Visible = False
                btnCap3_Byp.Visible = False
                btnCCM3_Byp.Visible = False
                btnHighS3_Byp.Visible = False
                btnLowS3_Byp.Visible = False
                btnHighEnv3_Byp.Visible = False
                btnLowEnv3_Byp.Visible = False
                btnRev3_Byp.Visible = False
                lblRF.Visible = False
                btnCap4_Byp.Visible = False
                btnCCM4_Byp.Visible = False
                btnHighS4_Byp.Visible = False
                btnLowS4_Byp.Visible = False
                btnHighEnv4_Byp.Visible = False
                btnLowEnv4_Byp.Visible = False
                btnRev4_Byp.Visible = False
            Case 5 To 8        'only ch 0-7 on
                lblCH8.Visible = False
                btnCap8_Byp.Visible = False
                btnCCM8_Byp.Visible = False
                btnHighS8_Byp.Visible = False
                btnLowS8_Byp.Visible = False
                btnHighEnv8_Byp.Visible = False
                btnLowEnv8_Byp.Visible = False
                btnRev8_Byp.Visible = False
                lblCH9.Visible = False
                btnCap9_Byp.Visible = False
                btnCCM9_Byp.Visible = False
                btnHighS9_Byp.Visible = False
                btnLowS9_Byp.Visible = False
                btnHighEnv9_Byp.Visible = False
                btnLowEnv9_Byp.Visible = False
                btnRev9_Byp.Visible = False
        End Select

        'real-time communications group box
        grpComms.Text = Com_grp_ComNet

        'serial port group box
        gbComportSettings.Text = Com_grp_ComSettings
        Label9.Text = Com_lbl_ComStop
        GroupBox38.Text = Com_grp_AvlComPort
        Button1.Text = Com_btn_FindSLIM
        Label8.Text = Com_lbl_AvlComPort

        'opc group box
        GroupBox6.Text = Com_grp_OPC
        chkOPC.Text = Com_chk_EnableOPC
        Label57.Text = Com_lbl_ServerName
        Label56.Text = Com_lbl_ServerIP
        Label55.Text = Com_lbl_JobTag
        Label54.Text = Com_lbl_LoginTag

        'slimwell dynamic baud group box
        gbBaudSettings.Text = Com_grp_SlimBaudSet

        'serial port 1 group box
        gbSerialPort1.Text = Com_grp_Port1
        Label10.Text = Com_lbl_SlimAddress

        'serial port 2 group box
        gbSerialPort2.Text = Com_grp_Port2

        'serial port 3 group box
        gbSerialPort3.Text = Com_grp_Port3

        'software load and store to database group box
        GroupBox9.Text = Com_grp_Network
        chkNetwork.Text = Com_chk_EnableNet
        Label14.Text = Com_lbl_ServerIP
        Label11.Text = Com_lbl_Path
        btnBrowseNetworkFolder.Text = Com_btn_Browse
        Label15.Text = Com_lbl_DBUser
        Label16.Text = Com_lbl_DBPass
        Label17.Text = Com_lbl_PressName
        btnNetwork_TestConnection.Text = Com_btn_TestDB
        chkPromptForEnet.Text = Com_lbl_PromptForEnet

        'real-time calibration group box
        grpCalibration.Text = Cal_grp_Calibration

        tbCalTonHeading.Text = Cal_lbl_Tonnage
        tbCalLoadCellHeading.Text = Cal_lbl_LoadCell
        tbCalNewGainHeading.Text = Cal_lbl_NewGain
        btnReinitializeCal.Text = Cal_btn_ResetFactory

        'setup appearance of light button
        btnSoftware.BackColor = Color.Orange
        btnAlarm.BackColor = Color.WhiteSmoke
        btnCalibrate.BackColor = Color.WhiteSmoke
        btnBypass.BackColor = Color.WhiteSmoke
        btnComms.BackColor = Color.WhiteSmoke

        'setup the appearance of either SAVE/CANCEL or OK
        btnApply.Visible = False
        btnCancel.Visible = False

        'setup the proper location of the config_grp_X
        grpSettings.Top = 1 : grpSettings.Left = 3       'Settings group box
        grpAlarms.Top = 1 : grpAlarms.Left = 3         'Alarm Configurations group box
        grpBypass.Top = 1 : grpBypass.Left = 3          'User Bypass group box
        grpComms.Top = 1 : grpComms.Left = 3          'Comms and Netoworking group box
        grpCalibration.Top = 1 : grpCalibration.Left = 3          'Calibration group box

        'load the channel names into labels so user can see
        lblTotal.Text = Software_Corner_Name(0)
        lblLR.Text = Software_Corner_Name(1)
        lblRR.Text = Software_Corner_Name(2)
        lblLF.Text = Software_Corner_Name(3)
        lblRF.Text = Software_Corner_Name(4)
        lblCH5.Text = Software_Corner_Name(5)
        lblCH6.Text = Software_Corner_Name(6)
        lblCH7.Text = Software_Corner_Name(7)
        lblCH8.Text = Software_Corner_Name(8)
        lblCH9.Text = Software_Corner_Name(9)

        ' Channels 0 and 5 have no calibration label; the gain code below also skips those two
        ' indexes.
        lblLR_Cal.Text = Software_Corner_Name(1)
        lblRR_Cal.Text = Software_Corner_Name(2)
        lblLF_Cal.Text = Software_Corner_Name(3)
        lblRF_Cal.Text = Software_Corner_Name(4)
        lblCH6_Cal.Text = Software_Corner_Name(6)
        lblCH7_Cal.Text = Software_Corner_Name(7)
        lblCH8_Cal.Text = Software_Corner_Name(8)
        lblCH9_Cal.Text = Software_Corner_Name(9)

        grpCal_Outer.Text = Software_Slide_Name(0)
        grpCal_Inner.Text = Software_Slide_Name(1)

        grpCap_Outer.Text = Software_Slide_Name(0)
        grpCap_Inner.Text = Software_Slide_Name(1)

        'load the slde names into labels so user can see
        TabPage1.Text = Software_Slide_Name(0)
        TabPage2.Text = Software_Slide_Name(1)

        'corner names
        lblCap0.Text = Software_Corner_Name(0)
        lblCap1.Text = Software_Corner_Name(1)
        lblCap2.Text = Software_Corner_Name(2)
        lblCap3.Text = Software_Corner_Name(3)
        lblCap4.Text = Software_Corner_Name(4)
        lblCap5.Text = Software_Corner_Name(5)
        lblCap6.Text = Software_Corner_Name(6)
        lblCap7.Text = Software_Corner_Name(7)
        lblCap8.Text = Software_Corner_Name(8)
        lblCap9.Text = Software_Corner_Name(9)

        grpCap_Outer.Text = Software_Slide_Name(0)
        grpCap_Inner.Text = Software_Slide_Name(1)

        'load the Save/Reload step into the combo boxes so user can see
        cbSave.Text = Job_Settings(Settings.SAVE)
        cbLogin.Text = Job_Settings(Settings.LOGIN)

        'load the network settings into the labels so user can see
        If Software_Network = True Then
            chkNetwork.Checked = True
            btnNetwork_TestConnection.Enabled = True
            txtNetwork_Pathname.Enabled = True
            txtNetwork_IP.Enabled = True
            txtNetwork_DBUsername.Enabled = True
            txtNetwork_DBPassword.Enabled = True
            txtNetwork_Pressname.Enabled = True
            lblNetwork_Status.Visible = True
            chkSaveHardhit.Enabled = False
        Else
            chkNetwork.Checked = False
            btnNetwork_TestConnection.Enabled = False
            txtNetwork_Pathname.Enabled = False
            txtNetwork_IP.Enabled = False
            txtNetwork_DBUsername.Enabled = False
            txtNetwork_DBPassword.Enabled = False
            txtNetwork_Pressname.Enabled = False
            lblNetwork_Status.Visible = False
            chkSaveHardhit.Enabled = True
        End If
        ' The stored values are filled in either way, so disabled fields still show them.
        txtNetwork_Pathname.Text = Software_Network_Connections(0)
        txtNetwork_IP.Text = Software_Network_Connections(1)
        txtNetwork_DBUsername.Text = Software_Network_Connections(2)
        txtNetwork_DBPassword.Text = Software_Network_Connections(3)
        txtNetwork_Pressname.Text = Software_Press_Name

        'Load the logout timer minutes.
        txtLogoutMinutes.Text = Convert.ToString(Software_Logout_Timer)

        ' bRev2 units lose the 9600 option; other units lose 57600 and the two faster rates.
        If bRev2 Then
            Radio9600.Enabled = False
        Else
            Radio57600.Enabled = False
            Radio230.Enabled = False
            Radio460.Enabled = False
        End If

        ' Ethernet can be picked only when the model supports it. The Ethernet branch below still
        ' checks this radio from Hardware_Enet alone.
        rbCommModeEnet.Enabled = tonMonitor.bSupportsEnet

        ' Serial is tested first, so if both Hardware_Serial and Hardware_Enet are set the form
        ' opens in serial mode. With neither set, the last branch runs.
        If Hardware_Serial Then
            rbCommModeSerial.Checked = True
            ' In serial mode the baud group follows the value captured after the model checks.
            If bBaudSetings_Enabled Then
                gbBaudSettings.Enabled = True
            Else
                gbBaudSettings.Enabled = False
            End If

            ' Serial ports 2 and 3 are offered only for models 8 and 9.
            If iMonModel = 8 Or iMonModel = 9 Then
                gbSerialPort2.Visible = True
                gbSerialPort3.Visible = True
            Else
                gbSerialPort2.Visible = False
                gbSerialPort3.Visible = False
            End If
            gbComportSettings.Enabled = True

            ' Models 10 and 11 in serial mode still get their TCP/IP, PLC, Bluetooth and PN fields
            ' filled and enabled; only the connect button stays off.
            If iMonModel = 10 Or iMonModel = 11 Then   'SlimTM-1X or SlimTM-2X
                btnTCPconnect.Enabled = False      'already connected
                'update gtb TCP/IP Settings
                txtRemoteIPAddr.Text = Hardware_Remote_IP
                txtRemoteSubnet.Text = Hardware_Remote_SubNet
                txtGatewayAddr.Text = Hardware_Gateway_IP
                txtTCPport.Text = CStr(Hardware_TCP_Port)

                'update the IPv4 address
                lblTCP_Status.Text = ""

                'update SlimwellTM-1X/2X PLC Configuration
                gbPLCconfig.Enabled = True

                'update Bluetooth device
                gbBTDeviceName.Enabled = True

                'update Bluetooth device name
                gbBTPairing.Enabled = True

                gbPNTCPsettings.Enabled = True
                ' The PN TCP port is read from Map(5,6).
                txtPNTCPport.Text = CStr(Map(5, 6))

                ' Index 0 to 3 of each octet array holds the first to fourth octet.
                txtSlimIP_Oct1.Text = Hardware_Rem_IP_Oct(0).ToString
                txtSlimIP_Oct2.Text = Hardware_Rem_IP_Oct(1).ToString
                txtSlimIP_Oct3.Text = Hardware_Rem_IP_Oct(2).ToString
                txtSlimIP_Oct4.Text = Hardware_Rem_IP_Oct(3).ToString
                txtSubMsk_Oct1.Text = Hardware_Rem_SM_Oct(0).ToString
                txtSubMsk_Oct2.Text = Hardware_Rem_SM_Oct(1).ToString
                txtSubMsk_Oct3.Text = Hardware_Rem_SM_Oct(2).ToString
                txtSubMsk_Oct4.Text = Hardware_Rem_SM_Oct(3).ToString
                txtGateway_Oct1.Text = Hardware_Rem_GW_Oct(0).ToString
                txtGateway_Oct2.Text = Hardware_Rem_GW_Oct(1).ToString
                txtGateway_Oct3.Text = Hardware_Rem_GW_Oct(2).ToString
                txtGateway_Oct4.Text = Hardware_Rem_GW_Oct(3).ToString
            Else
                ' Other models in serial mode get every network-side group disabled.
                gbTCPIPsettings.Enabled = False
                gbPLCconfig.Enabled = False
                gbBTDeviceName.Enabled = False
                gbBTPairing.Enabled = False
                gbPNTCPsettings.Enabled = False
            End If
        ElseIf Hardware_Enet Then
            rbCommModeEnet.Checked = True
            btnTCPconnect.Enabled = True
            ' In Ethernet mode the baud group is enabled whatever the model flag says.
            gbBaudSettings.Enabled = True
            gbSerialPort2.Visible = False
            gbSerialPort3.Visible = False
            gbComportSettings.Enabled = False
            'update gtb TCP/IP Settings
            txtRemoteIPAddr.Text = Hardware_Remote_IP
            txtRemoteSubnet.Text = Hardware_Remote_SubNet
            txtGatewayAddr.Text = Hardware_Gateway_IP
            txtTCPport.Text = CStr(Hardware_TCP_Port)

            txtSlimIP_Oct1.Text = Hardware_Rem_IP_Oct(0).ToString
            txtSlimIP_Oct2.Text = Hardware_Rem_IP_Oct(1).ToString
            txtSlimIP_Oct3.Text = Hardware_Rem_IP_Oct(2).ToString
            txtSlimIP_Oct4.Text = Hardware_Rem_IP_Oct(3).ToString
            txtSubMsk_Oct1.Text = Hardware_Rem_SM_Oct(0).ToString
            txtSubMsk_Oct2.Text = Hardware_Rem_SM_Oct(1).ToString
            txtSubMsk_Oct3.Text = Hardware_Rem_SM_Oct(2).ToString
            txtSubMsk_Oct4.Text = Hardware_Rem_SM_Oct(3).ToString
            txtGateway_Oct1.Text = Hardware_Rem_GW_Oct(0).ToString
            txtGateway_Oct2.Text = Hardware_Rem_GW_Oct(1).ToString
            txtGateway_Oct3.Text = Hardware_Rem_GW_Oct(2).ToString
            txtGateway_Oct4.Text = Hardware_Rem_GW_Oct(3).ToString
            If Main.bTCPconnected Then                'is connected, disable search button
                lblTCP_Status.Text = "Connected."
                btnTCPconnect.Enabled = False
            Else                                    'is not connected, enable search button
                lblTCP_Status.Text = "Disconnected."        'update IPv4 status
                If Hardware_Enet Then                       'do not enable connect button if comms disabled
                    btnTCPconnect.Enabled = True
                End If
            End If
            txtPNTCPport.Text = CStr(Map(5, 6))
            btnFindAddrTCP.Visible = False
        Else
            ' The no-comms branch also disables controls and resets labels on Main. They are not
            ' re-enabled in this method, so they stay that way after this form closes.
            rbCommModeNone.Checked = True
            gbTCPIPsettings.Enabled = False
            gbPNTCPsettings.Enabled = False
            gbComportSettings.Enabled = False
            gbBaudSettings.Enabled = False
            gbComportSettings.Enabled = False
            gbPLCconfig.Enabled = False
            gbAddress.Enabled = False
            GroupBox9.Enabled = False
            GroupBox6.Enabled = False
            gbBTDeviceName.Enabled = False
            gbBTPairing.Enabled = False
            btnFindAddrTCP.Visible = False
            btnAlarm.Enabled = False
            btnBypass.Enabled = False
            btnCalibrate.Enabled = False
            Main.btnStatistics.Enabled = False
            Main.btnSetpoints.Enabled = False
            Main.Panel1.Enabled = False
            Main.lblResolverAngle.Text = "---"
            Main.lblSPM.Text = "---"            'used as strk/m counter - does not increment

            ' Both indicators get the same off image, loaded from the images folder under the
            ' program directory.
            Main.imgTransmit.ImageLocation = My.Application.Info.DirectoryPath & "\images\transmit_off.gif"
            Main.imgReceive.ImageLocation = My.Application.Info.DirectoryPath & "\images\transmit_off.gif"
            Main.lblStatus.Text = StatBar_lbl_ViewerMode
        End If

        ' This button is hidden in every comm mode, whichever branch ran above.
        btnFindAddrTCP.Visible = False

        If (iMonModel = 10) Or (iMonModel = 11) Then     'is a SlimTM-1X or SlimTM-2X
            'update the SlimTM-1X/2X PLC Configuration
            'the PLC Communications are enabled
            'port 4 is now capturing both PLC and DOT enable in byte(1)
            If ((Map(13, 4) >> 8) And &H1) = 1 Then
                bPLC_Comm_Enabled = True
            Else
                bPLC_Comm_Enabled = False
            End If
            ' Map(14,4) and Map(14,5) each pack two octets, high byte first. Example: Map(14,4) =
            ' &H0A01 and Map(14,5) = &H0002 give 10.1.0.2.
            iPLC_Address(0) = Map(14, 4) >> 8
            iPLC_Address(1) = Map(14, 4) And &HFF
            iPLC_Address(2) = Map(14, 5) >> 8
            iPLC_Address(3) = Map(14, 5) And &HFF
            chkEnablePLC.Checked = bPLC_Comm_Enabled
            txtPLCIPAddr.Text = iPLC_Address(0).ToString & "." & iPLC_Address(1).ToString & "." & iPLC_Address(2).ToString & "." & iPLC_Address(3).ToString
            txtPLCIP_Oct1.Text = iPLC_Address(0).ToString
            txtPLCIP_Oct2.Text = iPLC_Address(1).ToString
            txtPLCIP_Oct3.Text = iPLC_Address(2).ToString
            txtPLCIP_Oct4.Text = iPLC_Address(3).ToString
            ' The low byte must be below the item count of cbPLCDeviceNo; a larger value makes the
            ' SelectedIndex setter throw.
            cbPLCDeviceNo.SelectedIndex = Map(13, 4) And &HFF
            'set the PLC Comm mode based on Map(13,4) SB
            If ((Map(13, 4) >> 8) And &H4) = &H4 Then
                bPLC_Full_Comms = False
                rbPartialPLCcomms.Checked = True
                lblPLCMssg2.Visible = True
            Else
                bPLC_Full_Comms = True
                rbFullPLCcomms.Checked = True
                lblPLCMssg2.Visible = False     'assume DOT not enabled in real time
            End If
            ' The PLC address and device fields can be edited only while PLC comms are off.
            If bPLC_Comm_Enabled Then
                txtPLCIPAddr.Enabled = False
                cbPLCDeviceNo.Enabled = False
                txtPLCIP_Oct1.Enabled = False
                txtPLCIP_Oct2.Enabled = False
                txtPLCIP_Oct3.Enabled = False
                txtPLCIP_Oct4.Enabled = False
            Else
                txtPLCIPAddr.Enabled = True
                cbPLCDeviceNo.Enabled = True
                txtPLCIP_Oct1.Enabled = True
                txtPLCIP_Oct2.Enabled = True
                txtPLCIP_Oct3.Enabled = True
                txtPLCIP_Oct4.Enabled = True
            End If

            'update the Bluetooth Configuration
            'the Bluetooth Communications are enabled
            If ((Map(10, 7) >> 8) And &H8) = 0 Then     'Port 7 SB not enabled, disable all BT configuration
                gbBTDeviceName.Enabled = False          'disable access to BT device name configuration on Configure Form
                gbBTPairing.Enabled = False             'disable access to BT pairing configuration on Configure Form
                txtBTnotEnabled.Visible = True          'show the message Bt not enabled
            End If
            getBlueToothAlias()                         'get the last change alias from the Communications thread

            txtDiscoverAs.Text = Com_lbl_BTname
            If ((Map(10, 7) >> 8) And &H10) = &H10 Then     'displaying Bluetooth PC pairing
                lblBTPairStatus.Text = "Pairing..."
            Else
                lblBTPairStatus.Text = ""
            End If

        Else                       'Remove the appropriate TabPage from the TabControl

            ' For these models the Bluetooth tab is always removed. The TCP/IP tab is removed only
            ' when the model has no Ethernet support; otherwise only its PN group is hidden and
            ' the caption names the model.
            If Not tonMonitor.bSupportsEnet Then 'remove the TCP/IP and PN TCP tabs
                CommNetTabCtrl.TabPages.RemoveByKey("tabCommTCP")
            Else
                gbPNTCPsettings.Visible = False
                gbTCPIPsettings.Text = strMonModel & " TCP/IP Settings"
            End If

            CommNetTabCtrl.TabPages.RemoveByKey("tabCommBT")
            gbPLCconfig.Enabled = False
        End If

        'clear all the load cell values
        txtLRLoad_Cell.Clear()
        txtRRLoad_Cell.Clear()
        txtLFLoad_Cell.Clear()
        txtRFLoad_Cell.Clear()
        txtCH6Load_Cell.Clear()
        txtCH7Load_Cell.Clear()
        txtCH8Load_Cell.Clear()
        txtCH9Load_Cell.Clear()

        'load gain variables
        'dim tonGain, with 10 elements to hold the computed tonnage
        'declareing to [10] just to map directly to the channel array
        'dim uses elements [1 -> 9] and is directly mapped to channel number
        'dim intDP, with 10 values to determin the display decimal point
        Dim tonGain(9) As Double    '1 -> 9, used for holding the computed tonnage
        Dim intDP(9) As Integer     '1 -> 9, used for Decimal Point

        ' Without bRev2 no gain is computed and the NewGain boxes are left as they are.
        If bRev2 Then
            '****
            '**** Standard Calibration
            '****
            If bStandardCal Then
                'calculate new gain based on load cell values
                'NewGain(Channel) calculated from shunt mode (map9*map21)/(1024*10^DP)
                'encoder / graycode computed from actual instantaneous tonnage measurement
                'calculate gain for Outer Slide
                For i = 1 To 4        'does not compute tonGain(0)=0, tonGain(5)=0
                    ' Gain = Map(i,9) * Map(i,21) / 1024 / 10^Hardware_DP_Int. Example with
                    ' Hardware_DP_Int = 1: Map(i,9) = 5000 and Map(i,21) = 2048 give
                    ' 5000*2048/1024/10 = 1000. Because Map(i,21) cancels in the ratio tested
                    ' next, the test reduces to Map(i,9) < 0.2*1024*10^DP. With DP = 1 that is
                    ' Map(i,9) < 2048, so 5000 keeps one decimal while 1500 gets two. If Map(i,21)
                    ' is 0 the gain is 0 and the ratio is NaN, so the test is false and the plain
                    ' DP is used.
                    tonGain(i) = (Map(i, 9) * Map(i, 21)) / 1024 / Pow(10, Hardware_DP_Int)
                    'dimension the DP
                    'compute the tonnage on the channel
                    If (((tonGain(i) / Map(i, 21)))) < 0.2 Then          'enough bits on channel to read float value
                        intDP(i) = Hardware_DP_Int + 1                   'display more precision has Hardware_DP_Int
                    Else
                        intDP(i) = Hardware_DP_Int                       'dispay no more precision has Hardware_DP_Int
                    End If
                Next i
                ' Math.Round accepts 0 to 15 digits, so Hardware_DP_Int + 1 must stay at most 15
                ' or this line throws. The rounded Double becomes text by implicit conversion.
                NewGainCh1.Text = Math.Round(tonGain(Channel.LEFT_REAR), intDP(Channel.LEFT_REAR))     'to display encoder cal gain correctly
                NewGainCh2.Text = Math.Round(tonGain(Channel.RIGHT_REAR), intDP(Channel.RIGHT_REAR))     'to display encoder cal gain correctly
                NewGainCh3.Text = Math.Round(tonGain(Channel.LEFT_FRONT), intDP(Channel.LEFT_FRONT))     'to display encoder cal gain correctly
                NewGainCh4.Text = Math.Round(tonGain(Channel.RIGHT_FRONT), intDP(Channel.RIGHT_FRONT))     'to display encoder cal gain correctly

                'calculate gain for Inner Slide if has Inner channels
                If iNum_Channels > 4 Then
                    ' This loop runs only with more than four channels; otherwise NewGainCh6 to
                    ' NewGainCh9 keep whatever text they already had. It uses the same formula and
                    ' decimal rule as the outer loop.
                    For i = 6 To 9    'does not compute tonGain(0)=0, tonGain(5)=0
                        tonGain(i) = (Map(i, 9) * Map(i, 21)) / 1024 / Pow(10, Hardware_DP_Int)
                        'dimension the DP
                        'compute the tonnage on the channel
                        If (((tonGain(i) / Map(i, 21)))) < 0.2 Then          'enough bits on channel to read float value
                            intDP(i) = Hardware_DP_Int + 1                   'display more precision has Hardware_DP_Int
                        Else
                            intDP(i) = Hardware_DP_Int                       'dispay no more precision has Hardware_DP_Int
                        End If
                    Next i
                    NewGainCh6.Text = Math.Round(tonGain(Channel.LEFT_REAR_2), intDP(Channel.LEFT_REAR_2))     'to display encoder cal gain correctly
                    NewGainCh7.Text = Math.Round(tonGain(Channel.RIGHT_REAR_2), intDP(Channel.RIGHT_REAR_2))     'to display encoder cal gain correctly
                    NewGainCh8.Text = Math.Round(tonGain(Channel.LEFT_FRONT_2), intDP(Channel.LEFT_FRONT_2))     'to display encoder cal gain correctly
                    NewGainCh9.Text = Math.Round(tonGain(Channel.RIGHT_FRONT_2), intDP(Channel.RIGHT_FRONT_2))     'to display encoder cal gain correctly
                End If
            Else
                '****
                '**** PPT/Encoder Calibration
                '****
                'actual gain calculated from map9/10
                'calculate gain for Outer Slide
                For i = 1 To 4				'does not compute tonGain(0)=0, tonGain(5)=0
                    ' In PPT/encoder mode Map(i,9) holds the gain in tenths, so 1234 becomes 123.4
                    ' and is shown as "123.4". Map(i,21) and the decimal point setting play no
                    ' part here.
                    tonGain(i) = CDbl((Map(i, 9) / 10))
                Next i
                NewGainCh1.Text = Format(tonGain(Channel.LEFT_REAR), "0.0")     'display actual value
                NewGainCh2.Text = Format(tonGain(Channel.RIGHT_REAR), "0.0")     'actual value
                NewGainCh3.Text = Format(tonGain(Channel.LEFT_FRONT), "0.0")     'actual value
                NewGainCh4.Text = Format(tonGain(Channel.RIGHT_FRONT), "0.0")     'actual value

                'calculate gain for Inner Slide if has Inner channels
                If iNum_Channels > 4 Then

                    For i = 6 To 9      'does not compute tonGain(0)=0, tonGain(5)=0
                        tonGain(i) = CDbl((Map(i, 9) / 10))
                    Next
                    NewGainCh6.Text = Format(tonGain(Channel.LEFT_REAR_2), "0.0")    'display actual value
                    NewGainCh7.Text = Format(tonGain(Channel.RIGHT_REAR_2), "0.0")    'actual value
                    NewGainCh8.Text = Format(tonGain(Channel.LEFT_FRONT_2), "0.0")    'actual value
                    NewGainCh9.Text = Format(tonGain(Channel.RIGHT_FRONT_2), "0.0")    'actual value
                End If  'more than 5 channels
                'newGainx.text has bee set based on Map(1->9, 9) containing the actual gain
            End If	'standard cal or  PPT/AI
        End If          'revision 2 or later load gain


        'Standard calibration hides the following
        'This module will be called whenever the standard calibration form is loaded
        '+ new gain column,
        '+ load cell column = disable all text boxes
        '+ enable the balance gain input in the balance gain column (not for STI)
        If bStandardCal Then             'using the old calibration technique
            'disable the new gain column
            calEnableNewGainColumn(False)
            'disable the load cell column
            calEnableLoadCellColumn(False)
            'show the balance gain column
            If (map_TonMode And 2) <> 0 Then            'STI is not supported for standard calibration
                ' The balance gain column is enabled only when bit 1 of map_TonMode is set; any
                ' other mode disables it.
                calEnableBalGainColumn(True)
            Else                                        'first level, TFP, or Servo
                calEnableBalGainColumn(False)
            End If
            tbCalNewGainHeading.Text = Cal_lbl_NewGain
        Else                'using the new calibration technique
            'enable both Water Mark columns
            calEnableNewGainColumn(True)
            'enable the loadCell column
            calEnableLoadCellColumn(True)
            ' Below, cbCalVoltage takes the high byte of Map(11,8) as its index. That byte must be
            ' a valid item index or the setter throws.
            calEnableBalGainColumn(True)
            'set the tbCalNewGainHeading depending on whether configuration window mode is enabled or disabled
            If tonMonitor.bCalibrationSupported Then
                tbCalNewGainHeading.Text = Cal_lbl_NewGain
            Else
                tbCalNewGainHeading.Text = Cal_lbl_PPT
            End If

            ' Match the combobox to the current (memory mapped) value.
            cbCalVoltage.SelectedIndex = Map(11, 8) >> 8 '&H0022 byte 1 contains the voltage index value.
        End If


        'hide grpCalStyle - legacy
        gbCalStyle.Visible = False
        ' This group is forced visible here and hidden again further down when there are fewer
        ' than five channels.
        grpCal_Inner.Visible = True     'will be handle for single slide calibration at start-up
        ' GRP_STI is placed at the outer slide group's left edge.
        GRP_STI.Left = grpCal_Outer.Left
        'enable/disable the zero and balance group box based on monitor that will pay attention to this flag
        'tonMonitor.bAutoZeroSupported is defaulted to true in the MonitorActual class constructor
        'tonMonitor.bAutoZeroSupported is overwritten in the MonitorModel class constructors
        'tonMonitor.bAutoZeroSupported is disabled for SlimwellTS models only
        gbCalZeroBal.Visible = tonMonitor.bAutoZeroSupported
        'enable/disable the capture tonnage menu selection
        'tonMonitor.bCalibrationSupported is defaulted to true in the MonitorActual class constructor
        'tonMonitor.bCalibrationSupported is overwritten to false in the MonitorModel class constructors
        'tonMonitor.bCalibrationSupported is disabled for the SlimwellTS and SlimwellTM-2B/Meg model with TOP calibration
        gbCalCaptTon.Enabled = tonMonitor.bCalibrationSupported
        gbCalDispBalGain.Enabled = tonMonitor.bCalibrationSupported
        'when below flag is disabled - the shunt calibration message can be shown in the load cell column
        txtShuntOrGainMsg.Visible = tonMonitor.bCalibrationSupported

        ' txtShuntOrGainMsg.Visible is set three times in all. The net effect is that it ends up
        ' visible only when calibration is supported, the model is 10 or 11, and standard
        ' calibration is in use.
        If tonMonitor.bCalibrationSupported And (iMonModel <> 10) And (iMonModel <> 11) Then        'shunt calibration supported (including the 2B/Meg)
            txtShuntOrGainMsg.Visible = False
            txtAdjustZeroMsg.Visible = False
            btnReinitializeCal.Visible = True
        End If
        'if iMonModel has new calibration
        If bStandardCal Then              'using older calibration technique
            ' cbCalVoltage is given a value only in the new calibration branch above, and it is
            ' shown only in that case too.
            btnApplyPPT.Visible = False     'hide the apply PPT percentage for PPT CAL
            cbCalVoltage.Visible = False    'hide the select capacity voltage combobox
        Else                                'using new calibration technique
            btnApplyPPT.Visible = True     'show the apply PPT percentage for PPT CAL
            cbCalVoltage.Visible = True     'show the select capacity voltage combobox
            txtShuntOrGainMsg.Visible = False   'hide the gain messge
        End If

        If (iMonModel = 8) Or (iMonModel = 9) Then
            tbShuntVal.Visible = True
            ' A clear bit 5 in Map(2,7) sets b1MegShunt. For models other than 8 and 9, b1MegShunt
            ' keeps its previous value.
            If (Map(2, 7) And &H20) = 0 Then    'SW is supported, MD/dir is 0
                b1MegShunt = True
            Else
                b1MegShunt = False
            End If
        End If

        ' This counter is reset on every open.
        iCalUpdateCnt = 0           'initialize the counter to zero

        'Hide TOP Ckt Calibration settings
        grpSettings.BringToFront()

        ' The monitor address is the high byte of Write_Map(4,4). Masking with &HFF00 before the
        ' shift keeps the result within 0 to 255; for example, &H0701 gives 7.
        AddressWriteWord = Write_Map(4, 4)          'get a copy of the slim's address from Write_Map(4,4)
        AddressHighByte = AddressWriteWord And &HFF00   'grab the high byte by and'ing out the low byte
        AddressHighByte = AddressHighByte >> 8          'shift the high byte to the right by a byte

        AddressOfSlimtxt.Text = CStr(AddressHighByte)   'convert address of slim from int to string for textbox

        'Invisible group box if slimwell has < or 4 channels
        If iNum_Channels < 5 Then
            grpCal_Inner.Visible = False
            ' With fewer than five channels, the inner slide tab is removed from the alarm tabs
            ' and the inner calibration group is hidden.
            TBCNTRL_Bypass.TabPages.Remove(TabPage2)
        End If

        'Verify that the Config_Options.ini is updated with the INI variables.
        Load_Config_Options_INI()

    End Sub
End Class

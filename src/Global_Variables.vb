' Keeps the program's shared state in one module of Public fields and constants, so forms,
' communication routines and database code exchange values by reading and writing the same fields
' instead of passing arguments. The central data is a PLC word image Map with an outgoing copy
' Write_Map, per-channel curve arrays for signatures, envelopes and CCM data, job and setpoint
' string tables, and a TonMonitorProfile of feature switches. These are indexed by the CHANNEL_,
' SIGNATURE_ and slide constants declared near the end. Caption strings, window-scaling factors,
' hardware and software settings, serial and TCP counters and login flags sit beside them, and
' nothing in this module assigns most of them. Fields without initializers start at 0, False or
' Nothing. Nothing here enforces an order of assignment or guards access from more than one
' thread, so every reader depends on the writer having run first.
Option Strict On

Imports MySql.Data.MySqlClient

''' <summary>
''' As a Module, every member is implicitly Shared and reachable unqualified from any file in the
''' project. The field initializers below, including each As New object, run once before the module
''' is first used, so each such object is a single instance shared program-wide.
''' </summary>
Module Global_Variables

    '^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^

    '*************************************************************************************************************************************

    '*************************************************************************************************************************************


    'In the PLC MAP, The word address in the PLC is represented by "Map"  PLC word 100 would be Map(1,os)   "os" stands for an offset starting at 1

    '                 "Write Map" is the PLC word or bit value the PC writes to the PLC.

    '                  MDB=0      SLIM=1      N40=2

    ' Following are the PLC MAP variables.
    Public Map(16, 110) As Integer
    ''' <summary>
    ''' Write_Map has the same shape as Map: VB upper bounds are inclusive, so both are 17 by 111
    ''' (indices 0–16 and 0–110). A word at Map(r, c) therefore has its outgoing counterpart at
    ''' Write_Map(r, c). Change both declarations together, or the matching index on one side will
    ''' fall out of range.
    ''' </summary>
    Public Write_Map(16, 110) As Integer 'Map Changes
    ''' <summary>
    ''' map_MaxChan and the map_ Integers after it have no initializers, so each reads 0 until
    ''' assigned. They are plain fields separate from the Map array, so assigning one never changes
    ''' a Map element, and vice versa.
    ''' </summary>
    Public map_MaxChan As Integer

    Public map_DecPt As Integer
    Public map_DiagMode As Integer
    Public map_TimeMode As Integer
    Public map_AvgMode As Integer
    Public map_Stop As Integer
    Public map_Shunt As Integer
    Public map_LED As Integer
    Public map_JobNo As Integer
    Public map_Status As Integer
    Public map_HiImmed As Integer
    Public map_PctBenchCap As Integer
    Public map_TFPNo1 As Integer
    Public map_TFPNo2 As Integer
    Public map_STINo As Integer
    Public map_DelayTime As Integer
    Public map_DelayPos As Integer
    Public map_RsvrOffset As Integer
    Public map_RsvrPos As Integer
    Public map_Threshold As Integer
    ''' <summary>
    ''' map_CntHi and map_CntLo, like the Upper/Lower pairs further down, are independent Integers.
    ''' Nothing in this module combines a pair into one value, so any joining of halves happens
    ''' where they are read.
    ''' </summary>
    Public map_CntHi As Integer
    Public map_CntLo As Integer
    Public map_SPM As Integer
    Public map_SetupCnt As Integer
    Public map_Address As Integer
    Public map_ROM As Integer
    Public map_BatchLimUpper As Integer
    Public map_BatchLimLower As Integer
    Public map_DowntimeUpper As Integer
    Public map_DowntimeLower As Integer
    Public map_BatchCntUpper As Integer
    Public map_BatchCntLower As Integer
    Public map_PartCntUpper As Integer
    Public map_PartCntLower As Integer
    Public map_BaudUpperLower As Integer
    Public map_AutosetMode As Integer
    Public map_RunMode As Integer
    Public map_FreeRunCnt As Integer
    Public map_PressType As Integer
    Public map_CaptureMode As Integer
    Public map_TonMode As Integer
    Public map_TriggerMode As Integer
    Public map_CalibrationVoltage As Integer
    Public map_TonFilter As Integer
    Public map_RsvrStatus As Integer
    Public map_Baud As Integer
    Public map_LoginLevel As Integer
    '===========================================

    '*************************************************************************************************************************************
    'Current Language
    Public Language As String

    '*************************************************************************************************************************************
    'Variables for common messages
    Public Version_Number As String = "5.2.0.0"


    Public Version_Year As String = "2011"

    ''' <summary>
    ''' These caption strings have no initializer, so each is Nothing until assigned from outside
    ''' this module. The part of the name before the first underscore (StatBar, Main, Ton, Sig,
    ''' Stat, Setpt, Settings, HW, Alarm, Com, Cal, Config, Job, Alpha) groups them, and the middle
    ''' part (lbl, btn, grp, tab, chk, cb, rd) separates entries within a group.
    ''' </summary>
    Public StatBar_lbl_NoFaults As String
    Public StatBar_lbl_CommError As String
    Public StatBar_lbl_ResolverAlarm As String
    Public StatBar_lbl_ViewerMode As String
    Public Main_btn_Tonnage As String
    Public Main_btn_Signature As String
    Public Main_btn_Statistics As String
    Public Main_btn_Setpoints As String
    Public Main_btn_Configure As String
    Public Main_btn_Login As String
    Public Main_btn_Logout As String
    Public Main_lbl_ResolverAngle As String
    Public Main_lbl_SPM As String
    Public Main_lbl_Job As String
    Public Main_lbl_JobName As String
    Public Main_lbl_JobDescription As String
    Public Main_lbl_Number As String
    Public Main_lbl_ReverseAlarm As String
    Public Main_lbl_LowAlarm As String
    Public Main_lbl_CCMAlarm As String
    Public Main_lbl_CapacityAlarm As String
    Public Main_lbl_HighAlarm As String
    Public Ton_lbl_Peak As String
    Public Ton_btn_SetupMode As String
    Public Ton_btn_LearnMode As String
    Public Ton_btn_RevTonnage As String
    Public Ton_btn_ZeroDisplay As String
    Public Ton_btn_ResetMon As String
    Public Ton_lbl_Total As String
    Public Ton_lbl_LeftRear As String
    Public Ton_lbl_RightRear As String
    Public Ton_lbl_LeftFront As String
    Public Ton_lbl_RightFront As String
    Public Ton_lbl_Outer As String
    Public Ton_lbl_Inner As String
    Public Ton_lbl_LearnNewBench As String
    Public Sig_lbl_Downloaded As String
    Public Sig_lbl_Slide As String
    Public Sig_btn_Outer As String
    Public Sig_btn_Inner As String
    Public Sig_lbl_Views As String
    Public Sig_btn_All As String
    Public Sig_btn_Total As String
    Public Sig_lbl_Signature As String
    Public Sig_btn_Monitor As String
    Public Sig_btn_Alarm As String
    Public Sig_btn_File As String
    Public Sig_btn_Save As String
    Public Sig_btn_Print As String
    Public Sig_lbl_Envelope As String
    Public Sig_btn_Hide As String
    Public Sig_btn_Show As String
    Public Sig_lbl_Overlay As String
    Public Sig_btn_Open As String
    Public Sig_btn_Signal As String
    Public Sig_btn_CCM As String
    Public Sig_btn_HighEnv As String
    Public Sig_btn_LowEnv As String
    Public Sig_lbl_HighEnv As String
    Public Sig_lbl_LowEnv As String
    Public Sig_lbl_Deg As String
    Public Sig_lbl_SelectSig As String
    Public Sig_lbl_SigSelected As String
    Public Sig_lbl_Recent As String
    Public Sig_lbl_Oldest As String
    Public Sig_btn_Select As String
    Public Sig_btn_Cancel As String
    Public Sig_lbl_Load As String
    Public Stat_lbl_OuterSlide As String
    Public Stat_lbl_InnerSlide As String
    Public Stat_lbl_HighestLoad As String
    Public Stat_lbl_LowestLoad As String
    Public Stat_lbl_LastAlarm As String
    Public Stat_lbl_LastHighAlarm As String
    Public Stat_lbl_LastLowAlarm As String
    Public Stat_lbl_NumCapAlarms As String
    Public Stat_lbl_NumCCMAlarms As String
    Public Stat_lbl_NumHighAlarms As String
    Public Stat_lbl_NumLowAlarms As String
    Public Stat_lbl_NumRevAlarms As String
    Public Setpt_lbl_StdSetpts As String
    Public Setpt_lbl_EnvSetpts As String
    Public Setpt_lbl_StdSetptsOut As String
    Public Setpt_lbl_StdSetptsIn As String
    Public Setpt_lbl_EnvSetptsOut As String
    Public Setpt_lbl_EnvSetptsIn As String
    Public Setpt_lbl_HighSetpt As String
    Public Setpt_lbl_PeakTonnage As String
    Public Setpt_lbl_Benchmark As String
    Public Setpt_lbl_LowSetpt As String
    Public Setpt_lbl_HighPerct As String
    Public Setpt_lbl_LowPerct As String
    Public Setpt_lbl_RevTonnage As String
    Public Setpt_lbl_RevSetpt As String
    Public Setpt_lbl_Channel As String
    ''' <summary>
    ''' Setpt_lbl_Channel_, Setpt_lbl__HighPerct and Setpt_lbl__LowPerct differ from
    ''' Setpt_lbl_Channel, Setpt_lbl_HighPerct and Setpt_lbl_LowPerct only by underscores. They are
    ''' distinct fields, so assigning one leaves its look-alike unchanged.
    ''' </summary>
    Public Setpt_lbl_Channel_ As String
    Public Setpt_lbl__HighPerct As String
    Public Setpt_lbl__LowPerct As String
    Public Setpt_lbl_Position As String
    Public Setpt_lbl_Zone As String
    Public Setpt_btn_Apply As String
    Public Setpt_btn_Cancel As String
    Public Setpt_lbl_AutoSetMssg1 As String
    Public Setpt_lbl_AutoSetMssg2 As String
    Public Settings_btn_Settings As String
    Public Settings_grp_SettingsConfig As String
    Public Settings_btn_About As String
    Public Settings_grp_ChanNames As String
    Public Settings_lbl_ChNum As String
    ''' <summary>
    ''' The CH0 to CH9 captions run over the same numbers, 0 to 9, as the CHANNEL_ constants
    ''' declared later: 0–4 on the Outer side and 5–9 on the Inner side.
    ''' </summary>
    Public Settings_lbl_CH0Total As String
    Public Settings_lbl_CH1LR As String
    Public Settings_lbl_CH2RR As String
    Public Settings_lbl_CH3LF As String
    Public Settings_lbl_CH4RF As String
    Public Settings_lbl_CH5Total As String
    Public Settings_lbl_CH6LR As String
    Public Settings_lbl_CH7RR As String
    Public Settings_lbl_CH8LF As String
    Public Settings_lbl_CH9RF As String
    Public Settings_grp_Permissions As String
    Public Settings_lbl_VirtualKeypad As String
    Public Settings_lbl_SetupDataEntry As String
    Public Settings_lbl_OperDataEntry As String
    Public Settings_lbl_ResetAlarms As String
    Public Settings_lbl_ExtJobManage As String
    Public Settings_lbl_SerialJobLoad As String
    Public Settings_lbl_FullScreen As String
    Public Settings_lbl_KeepOnTop As String
    Public Settings_lbl_AlarmLogging As String
    Public Settings_lbl_ExitWoutPass As String
    Public Settings_grp_SigAnalysis As String
    Public Settings_lbl_AutoHHSave As String
    Public Settings_lbl_AutoSigSave As String
    Public Settings_lbl_ShowSetptMarkers As String
    Public Settings_lbl_LimitSigs As String
    Public Settings_grp_PressNames As String
    Public Settings_lbl_Name As String
    Public Settings_grp_SlideNames As String
    Public Settings_lbl_Outer As String
    Public Settings_lbl_Inner As String
    Public Settings_grp_ExtAppHotkey As String
    Public Settings_lbl_ExtApp As String
    Public Settings_lbl_Label As String
    Public Settings_lbl_AppName As String
    Public Settings_lbl_Service As String
    Public Settings_lbl_AppPath As String
    Public Settings_btn_Browse As String
    Public HW_btn_HardwareTrig As String
    Public HW_grp_HardwareConfig As String
    Public HW_grp_TonnageMode As String
    Public HW_lbl_TonnageMode As String
    Public HW_btn_NormalPeak As String
    Public HW_btn_B4Mode As String
    Public HW_btn_1stLevel As String
    Public HW_btn_2ndLevel As String
    Public HW_btn_PIT As String
    Public HW_grp_HWConfig As String
    Public HW_grp_Channels As String
    Public HW_grp_DP As String
    Public HW_grp_CaptureSettings As String
    Public HW_lbl_HWConfig As String
    Public HW_lbl_Channels As String
    Public HW_lbl_DP As String
    Public HW_lbl_CaptureSettings As String
    Public HW_lbl_Position As String
    Public HW_lbl_Time As String
    Public HW_grp_Autoset As String
    Public HW_lbl_PressType As String
    Public HW_btn_Standard As String
    Public HW_btn_STI As String
    Public HW_btn_TFP As String
    Public HW_lbl_Autoset As String
    Public HW_lbl_EnableAutoset As String
    Public HW_lbl_PerctCap As String
    Public HW_lbl_PerctBench As String
    Public HW_grp_Enveloping As String
    Public HW_grp_TonFilter As String
    Public HW_lbl_TonFilterNormal As String
    Public HW_lbl_TonFilterMedium As String
    Public HW_lbl_TonFilterNone As String
    Public HW_lbl_Enveloping As String
    Public HW_lbl_EnableEnv As String
    Public HW_grp_JobSettings As String
    Public HW_lbl_LookupID As String
    Public HW_lbl_LIDNumber As String
    Public HW_lbl_LIDName As String
    Public HW_lbl_Save As String
    Public HW_lbl_SaveNever As String
    Public HW_lbl_SavePrompt As String
    Public HW_lbl_SaveAlways As String
    Public HW_lbl_Level As String
    Public HW_lbl_LevelNoLogin As String
    Public HW_lbl_LevelOper As String
    Public HW_lbl_LevelSetup As String
    Public HW_lbl_LevelMaster As String
    Public HW_grp_Trigger As String
    Public HW_btn_Threshold As String
    Public HW_btn_Resolver As String
    Public HW_btn_Probe As String
    Public HW_btn_Encoder As String
    Public HW_btn_GrayCode As String
    Public HW_grp_Threshold As String
    Public HW_lbl_Threshold As String
    Public HW_grp_Resolver As String
    Public HW_lbl_Resolver As String
    Public HW_lbl_Angle As String
    Public HW_lbl_Offset As String
    Public HW_grp_Capacity As String
    Public HW_btn_ChangePass As String
    Public HW_lbl_Capacity As String
    Public Alarm_btn_AlarmSet As String
    Public Alarm_grp_AlarmConfig As String
    Public Alarm_tab_CH0_4 As String
    Public Alarm_lbl_StopType As String
    Public Alarm_lbl_Capacity As String
    Public Alarm_lbl_CCM As String
    Public Alarm_lbl_HISetpoint As String
    Public Alarm_lbl_LOSetpoint As String
    Public Alarm_lbl_Reverse As String
    Public Alarm_lbl_HIEnv As String
    Public Alarm_lbl_LOEnv As String
    Public Alarm_tab_CH5_9 As String
    Public Alarm_btn_Bypassed As String
    Public Alarm_btn_Active As String
    Public Alarm_btn_Immediate As String
    Public Alarm_btn_Top As String
    Public Com_btn_ComNet As String
    Public Com_grp_ComNet As String
    Public Com_grp_ComSettings As String
    Public Com_lbl_ComStop As String
    Public Com_grp_AvlComPort As String
    Public Com_btn_FindSLIM As String
    Public Com_lbl_AvlComPort As String
    Public Com_grp_OPC As String
    Public Com_chk_EnableOPC As String
    Public Com_lbl_ServerName As String
    Public Com_lbl_ServerIP As String
    Public Com_lbl_JobTag As String
    Public Com_lbl_LoginTag As String
    Public Com_grp_SlimBaudSet As String
    Public Com_grp_Port1 As String
    Public Com_lbl_SlimAddress As String
    Public Com_grp_Port2 As String
    Public Com_grp_Port3 As String
    Public Com_grp_Network As String
    Public Com_chk_EnableNet As String
    Public Com_lbl_Path As String
    Public Com_btn_Browse As String
    Public Com_lbl_DBUser As String
    Public Com_lbl_DBPass As String
    Public Com_lbl_PressName As String
    Public Com_btn_TestDB As String
    Public Com_lbl_BTname As String
    Public Com_lbl_PromptForEnet As String
    Public Cal_btn_Calibration As String
    Public Cal_grp_Calibration As String
    Public Cal_lbl_Tonnage As String
    Public Cal_lbl_LoadCell As String
    Public Cal_lbl_NewGain As String
    Public Cal_lbl_PPT As String
    Public Cal_btn_AcceptGain As String
    Public Cal_btn_ResetFactory As String
    Public Config_btn_Apply As String
    Public Config_btn_Cancel As String
    Public Config_cb_Language As String
    Public Job_lbl_LoadCreateJob As String
    Public Job_tab_Load As String
    Public Job_tab_Edit As String
    Public Job_tab_SetpointsOut As String
    Public Job_lbl_JobNumber As String
    Public Job_lbl_JobName As String
    Public Job_lbl_JobDescription As String
    Public Job_lbl_Channel0 As String
    Public Job_lbl_Channel1 As String
    Public Job_lbl_Channel2 As String
    Public Job_lbl_Channel3 As String
    Public Job_lbl_Channel4 As String
    Public Job_tab_EnvOuter As String
    Public Job_lbl_Zone1 As String
    Public Job_lbl_Zone2 As String
    Public Job_lbl_Zone3 As String
    Public Job_lbl_Zone4 As String
    Public Job_lbl_Zone5 As String
    Public Job_lbl_Position As String
    Public Job_tab_SetpointsIn As String
    Public Job_lbl_Channel5 As String
    Public Job_lbl_Channel6 As String
    Public Job_lbl_Channel7 As String
    Public Job_lbl_Channel8 As String
    Public Job_lbl_Channel9 As String
    Public Job_tab_EnvInner As String
    Public Job_tab_CreateJob As String
    Public Job_tab_DeleteJob As String
    Public Job_lbl_SaveJob As String
    Public Job_lbl_Delete As String
    Public Job_tab_Setpoints As String
    Public Job_tab_Env As String
    Public Alpha_btn_Backspace As String
    Public Alpha_btn_Enter As String
    Public Alpha_btn_Clr As String
    Public Alpha_btn_CAP As String
    Public Alpha_btn_Space As String
    Public Alpha_rd_Master As String
    Public Alpha_rd_Setup As String
    Public Alpha_rd_Operator As String


    Public STI_Value As Integer
    Public STI_Course As Integer
    Public STI_Fine As Integer
    ''' <summary>
    ''' The directory strings start as Nothing. Data_Dir, Data_Dir_Root and Prog_Dir are independent
    ''' fields, so setting Data_Dir_Root does not update Data_Dir.
    ''' </summary>
    Public Data_Dir As String
    Public Data_Dir_Root As String
    Public Prog_Dir As String
    Public cmdLineFileName As String

    Public Instance_Number As Integer

    Public DBSlimAddress As Integer
    '***************************************************************************************************************************************

    '*************************************************************************************************************************
    'Variables for the screen resize
    Public bLinePanel As Boolean
    ''' <summary>
    ''' Because map_a and map_b are module-wide, one copy loop that sets them and another that runs
    ''' before the first finishes share the same bounds. Each caller must set both immediately
    ''' before its own copy.
    ''' </summary>
    Public map_a As Integer 'these are used to iterate through the PLC map
    Public map_b As Integer 'they define the first word in the map to copy and the last word to copy


    ''' <summary>
    ''' bSend_Data and Page_ID start as False and 0. They are shared by every form, so the last
    ''' writer's value is what all readers see.
    ''' </summary>
    Public bSend_Data As Boolean
    Public Page_ID As Integer

    ''' <summary>
    ''' The scale factors are Decimal, so fractional values are kept. An Integer field would round a
    ''' ratio such as 1280 / 1024 = 1.25 to 1.
    ''' </summary>
    Public xResize As Decimal
    Public yResize As Decimal
    Public xCtrlPanel As Decimal
    Public yCtrlPanel As Decimal

    ''' <summary>
    ''' xBar_Height, Screen_Size and Screen_Position each have indices 0 to 2 (three entries). They
    ''' are declared side by side with equal bounds, so one index can address all three.
    ''' </summary>
    Public xBar_Height(2) As Decimal
    Public Screen_Size(2) As String
    Public Screen_Position(2) As String
    ''' <summary>
    ''' bUseSizeIni is typed Object, and its initializer stores a boxed False. Under Option Strict
    ''' On it cannot be tested directly as a Boolean; it needs an explicit conversion such as
    ''' CBool(bUseSizeIni).
    ''' </summary>
    Public bUseSizeIni As Object = False
    ''' <summary>
    ''' New_Width and New_Height start at 0, so a ratio that divides by either before it is assigned
    ''' would raise a divide-by-zero error for Decimal.
    ''' </summary>
    Public New_Width As Decimal = 0
    Public New_Height As Decimal = 0

    ''' <summary>
    ''' These are compile-time constants that serve as reference sizes. The window pair is 8 wider
    ''' (1032 - 1024) and 5 taller (740 - 735) than the screen pair.
    ''' </summary>
    Public Const Orig_Screen_Size_X As Integer = 1024
    Public Const Orig_Screen_Size_Y As Integer = 735
    Public Const Orig_Window_Size_X As Integer = 1032
    Public Const Orig_Window_Size_Y As Integer = 740
    ''' <summary>
    ''' The alphapad width equals Orig_Screen_Size_X (both 1024), so a horizontal scale taken
    ''' against either constant is identical. Only the heights differ: 445 here against 735.
    ''' </summary>
    Public Const Orig_Alphapad_Size_X As Integer = 1024
    Public Const Orig_Alphapad_Size_Y As Integer = 445
    ''' <summary>
    ''' Last_Main_Width/Height and Resize_Start_Width/Height are two separate snapshots of the main
    ''' window size. Both start at 0 until assigned.
    ''' </summary>
    Public Last_Main_Width As Decimal
    Public Last_Main_Height As Decimal
    Public Resize_Start_Width As Decimal
    Public Resize_Start_Height As Decimal
    ''' <summary>
    ''' The keypad has its own scale pair, apart from xResize/yResize, so resizing one does not
    ''' rescale the other.
    ''' </summary>
    Public xResize_Keypad As Decimal
    Public yResize_Keypad As Decimal

    ''' <summary>
    ''' The child panel reference size, 796 by 548, is smaller than the screen reference size, 1024
    ''' by 735, on both axes.
    ''' </summary>
    Public Const Orig_Child_Panel_Size_X As Integer = 796
    Public Const Orig_Child_Panel_Size_Y As Integer = 548
    '****************************************************************************************************************************

    '****************************************************************************************************************************
    'Variables for OPC
    Public OPC_Job As String
    ''' <summary>
    ''' OPC_Job, OPC_Bolster and OPC_Login are independent strings that start as Nothing.
    ''' </summary>
    Public OPC_Bolster As String
    Public OPC_Login As String
    ''' <summary>
    ''' OPC_INI_Values has indices 0–4 (five slots), and Password has indices 0–2 (three slots). An
    ''' index past the upper bound throws IndexOutOfRangeException.
    ''' </summary>
    Public OPC_INI_Values(4) As String
    Public Login_Password As String
    Public Password(2) As String
    '****************************************************************************************************************************

    '****************************************************************************************************************************
    'Variables for full screen mode
    Public bFullScreen As Boolean = False
    ''' <summary>
    ''' The FS and Norm pairs are separate Decimal fields, so the full-screen and normal scale
    ''' factors can be kept apart.
    ''' </summary>
    Public xResizeFS As Decimal
    Public yResizeFS As Decimal
    Public xResizeNorm As Decimal
    Public yResizeNorm As Decimal
    '****************************************************************************************************************************

    '****************************************************************************************************************************
    'Some Constants
    '_____________________________________________________________________________________________________________________________
    'Note: PressMon should be limited to 10 channels for computational reasons
    '_____________________________________________________________________________________________________________________________
    Public Const indexFileName = 199
    '____End of Constant___________________________________________________________________________

    '****************************************************************************************************************************
    'Some Flags
    '_____________________________________________________________________________________________________________________________
    'Note: PressMon should be limited to 10 channels for computational reasons
    '_____________________________________________________________________________________________________________________________
    Public bSave_Job_Setpoints As Boolean
    ''' <summary>
    ''' bSend_Bench_Env, bContinue_Benchmark_load and Default_Signature_Load start as False. They
    ''' are module-wide, so a flag set by one routine stays set for every later reader until it is
    ''' cleared.
    ''' </summary>
    Public bSend_Bench_Env As Boolean
    Public bContinue_Benchmark_load As Boolean
    Public Default_Signature_Load As Boolean
    '____End of Flags________________________________________________________________________________

    '****************************************************************************************************************************
    'Variables for job management
    '----Hardware Tab----
    Public Serial_Job As String

    ''' <summary>
    ''' The hardware strings start as Nothing, and the Booleans start as False. Hardware_Serial and
    ''' Hardware_Enet are independent fields, so nothing here prevents both from being True at once.
    ''' </summary>
    Public Hardware_Type As String
    Public Hardware_Serial As Boolean
    Public Hardware_Enet As Boolean
    Public Hardware_Remote_IP As String
    Public Hardware_Remote_SubNet As String
    ''' <summary>
    ''' Hardware_TCP_Port is an Integer that starts at 0.
    ''' </summary>
    Public Hardware_TCP_Port As Integer
    Public Hardware_Gateway_IP As String
    ''' <summary>
    ''' These octet holders are typed Object and start as Nothing. Under Option Strict On, each read
    ''' must be explicitly converted (CInt, CStr, DirectCast) before use as a number, string or
    ''' array.
    ''' </summary>
    Public Hardware_Rem_IP_Oct As Object
    Public Hardware_Rem_SM_Oct As Object
    Public Hardware_Rem_GW_Oct As Object

    Public Hardware_Communications As String
    Public Hardware_Baud As String
    Public Hardware_Port As String
    Public Hardware_Address As String
    ''' <summary>
    ''' Hardware_DP_Int and Hardware_DP_String are kept separately, so updating one does not update
    ''' the other.
    ''' </summary>
    Public Hardware_DP_Int As Integer
    Public Hardware_DP_String As String
    ''' <summary>
    ''' These four fields are typed Object, so they accept values of any type. As with the octet
    ''' holders, reads need explicit conversion under Option Strict On.
    ''' </summary>
    Public Hardware_Press_Type As Object
    Public Hardware_Trigger_Method As Object
    Public Hardware_Capture_Mode As Object
    Public Hardware_Ton_Mode As Object

    '----Software Tab----
    Public Software_Keypad As Boolean
    Public Software_External_App As Boolean
    Public Software_Auto_Sig As Boolean

    ''' <summary>
    ''' Software_Limit_Sigs is a switch, and Software_Sig_Limit holds a count. The count starts at 0
    ''' even when the switch is later set True.
    ''' </summary>
    Public Software_Limit_Sigs As Boolean
    Public Software_Sig_Limit As Integer
    Public Software_Save_Hardhit As Boolean
    Public Software_Network As Boolean
    Public Software_Setpoint_Markers As Boolean
    Public Software_External_Management As Boolean
    Public Software_Prompt_For_Enet As Boolean
    Public Software_Serial_Job_Load As Boolean
    Public Software_Reset_Without_Pass As Boolean
    Public Software_Exit_Without_Pass As Boolean
    Public Software_Operator_Reset As Boolean
    Public Software_Setup_Data As Boolean
    Public Software_Data_Log As Boolean
    Public Software_Maximize As Boolean
    Public Software_Sig_Dir As String
    Public Software_App_Name As String
    Public Software_App_Label As String
    Public Software_App_Service_Name As String
    Public Software_App_Service As String
    Public Software_Press_Label As String
    Public Software_Press_Name As String
    ''' <summary>
    ''' These are constants, so they cannot be changed at run time. SigStoreLowMBytes (1000) is
    ''' twice SigStoreOutMBytes (500).
    ''' </summary>
    Public Const SigStoreLowMBytes As Integer = 1000
    Public Const SigStoreOutMBytes As Integer = 500

    '*************************************************************************************************************************
    'Variables for user IDs
    Public User_Logged_In As Boolean
    ''' <summary>
    ''' User_Logged_In and User_Logged_Level are independent: the level keeps its last value when
    ''' the flag is cleared, unless it is reset as well.
    ''' </summary>
    Public User_Logged_Level As Integer
    Public bBlock_User As Boolean
    Public User_ID As String
    Public Alnolor_User As Boolean
    Public Resolver_Angle As String

    '********************************************************************************
    'Variables for keypad commands
    Public bLearn_On As Boolean
    ''' <summary>
    ''' bLearn_On2 is declared Integer, not Boolean, so under Option Strict On it cannot be assigned
    ''' a Boolean without explicit conversion.
    ''' </summary>
    Public bLearn_On2 As Integer
    Public bReverse As Boolean
    Public bReset As Boolean
    Public bTrack_On As Boolean
    Public bTrack_Off As Boolean

    'Calibration variables
    Public bGain_On As Boolean
    ''' <summary>
    ''' On and Off are separate Boolean fields, not one value. Nothing in these declarations stops
    ''' both of a pair from being True together.
    ''' </summary>
    Public bGain_Off As Boolean
    Public Autozero_On As Boolean
    Public Autozero_Off As Boolean
    Public Accept_Gain As Boolean

    'Calibration variables
    Public b1MegShunt As Boolean
    Public ReInitialize_Gain As Boolean

    '********************************************************************************
    'Variables for signatures
    Public returnSignature() As Byte
    ''' <summary>
    ''' Arrays declared with empty parentheses start as Nothing. Reading Length or an element before
    ''' one is assigned throws NullReferenceException.
    ''' </summary>
    Public returnFileHeader() As Byte
    Public returnSavedBenchmark() As Byte
    Public Signature_Number As Integer
    Public iAutoSig_Counter As Integer
    Public bLearned_Signature_To_Be_Downloaded As Boolean
    Public Auto_Signature_To_Be_Saved As Boolean

    ''' <summary>
    ''' iChannels_To_Draw starts at 0, and the flags after it start as False.
    ''' </summary>
    Public iChannels_To_Draw As Integer
    Public Alarm_Signature_To_Be_Saved As Boolean
    Public Monitor_Recall As Boolean
    Public Screen_Update_Pause As Boolean
    Public strRemoteSigFileOpen As String

    '*******************************************************************************
    'Variables for capture mode
    Public bTimeMode As Boolean
    ''' <summary>
    ''' Each capture option is its own Boolean, so exclusivity among bNormalPeak, bB4, bFirstLevel,
    ''' bSecondLevel and bPointInTime is not enforced by these declarations.
    ''' </summary>
    Public bNormalPeak As Boolean
    Public bB4 As Boolean
    Public bFirstLevel As Boolean
    Public bSecondLevel As Boolean
    Public bPointInTime As Boolean

    Public bRev2 As Boolean

    '********************************************************************************
    'Variables for Monitor Model
    Public iMonModel As Integer

    ''' <summary>
    ''' The model constants run without gaps from 0 (MODEL_LS_RV1) to 11 (MODEL_LS_ZT), twelve
    ''' values in all. A table with upper bound 11 can therefore be indexed by any of them.
    ''' </summary>
    Public Const MODEL_LS_RV1 = 0
    Public Const MODEL_N260 = 1
    Public Const MODEL_N600 = 2
    Public Const MODEL_PWI = 3
    Public Const MODEL_PW_PLUS = 4
    Public Const MODEL_QL = 5
    Public Const MODEL_SLIM_RV1 = 6
    Public Const MODEL_TQM = 7
    Public Const MODEL_LS_RV2 = 8
    Public Const MODEL_SLIM_RV2 = 9
    Public Const MODEL_ZT_SLIM = 10
    Public Const MODEL_LS_ZT = 11


    '*******************************************************************************
    'Variables for trigger method
    Public bThreshold As Boolean
    ''' <summary>
    ''' As with the capture options, each trigger choice is a separate Boolean; the declarations do
    ''' not make them mutually exclusive.
    ''' </summary>
    Public bProbe As Boolean
    Public bResolver As Boolean
    Public bEncoder As Boolean
    Public bGrayCode As Boolean

    '*****************************************************************************************************
    'Variables for AutoSet command
    Public iPress_Type As Integer
    ''' <summary>
    ''' iPress_Type and iNum_Channels start at 0.
    ''' </summary>
    Public iNum_Channels As Integer

    '***************************************************************************************************************************************
    'Variables for Percent Capacity command
    Public bPerCap As Boolean

    '***************************************************************************************************************************************
    'Variables for Tonnage Filter command
    Public iTonFilter As Integer

    '***************************************************************************************************************************************
    'Variables for Capture Mode
    Public iCaptureMode As Integer
    Public iDegree_Min As Integer

    '***************************************************************************************************************************************
    'Variables for Channel Alarms
    Public Const pptConst As Double = 99.9969482421875

    Public Alarm_Mode As Boolean
    '***************************************************************************************************************************************
    'Variables for serial communications
    Public BaudRate As Double
    ''' <summary>
    ''' ComPort starts as Nothing, and Slim_Address and Slim_Address_ini start at 0. They are
    ''' separate fields, so one does not follow changes to the other.
    ''' </summary>
    Public ComPort As String
    Public Slim_Address As Integer
    Public Slim_Address_ini As Integer
    Public iSlim_Captured_Address As Integer
    ''' <summary>
    ''' The upper bound 15000 gives 15001 bytes, indices 0 to 15000. The buffer is allocated once at
    ''' module initialization and shared by every reader.
    ''' </summary>
    Public recBuff As Byte() = New Byte(15000) {}
    Public ComStartStop As Boolean
    Public Commerror As Boolean
    ''' <summary>
    ''' RetryCnts and CntsToSend are Short, so they hold -32768 to 32767. Incrementing past 32767
    ''' raises OverflowException under VB's default overflow checking.
    ''' </summary>
    Public RetryCnts As Short
    Public CntsToSend As Short
    ''' <summary>
    ''' Bytesread, TCPBytesRead and TCPBytesExpected are independent counters that start at 0.
    ''' </summary>
    Public Bytesread As Integer
    Public TCPBytesRead As Integer
    Public TCPBytesExpected As Integer
    Public FillMap As Boolean
    ''' <summary>
    ''' iPLC_Address has five entries, at indices 0 to 4.
    ''' </summary>
    Public iPLC_Address(4) As Integer
    ''' <summary>
    ''' sIniFile, sSection, sKeyName and sValue are module-wide, so whatever one caller leaves in
    ''' them is still there for the next caller.
    ''' </summary>
    Public sIniFile As String
    Public sSection As String
    Public sKeyName As String
    Public sValue As String
    Public RadiosUpdated As Boolean
    Public bChangeSerial As Boolean
    Public GettingSigs As Boolean
    Public bTCPdataReady As Boolean
    Public bPLC_Comm_Enabled As Boolean
    Public bMonModel_Changed As Boolean
    Public bPLC_Full_Comms As Boolean
    Public bBypass_Poll As Boolean

    Public CntsToReceive As Double ' Count of received bytes
    Public ComErrorCnts As Integer
    Public DataReceived As Boolean
    Public SerialSendTimerSet As Boolean
    Public DataGot As Boolean
    ''' <summary>
    ''' SlimAddressSend is a Byte, so it holds 0 to 255. Assigning a larger Integer needs CByte
    ''' under Option Strict On, and it throws OverflowException when out of range.
    ''' </summary>
    Public SlimAddressSend As Byte
    Public FindTry As Integer ' two tries before getting to next com port
    Public TryCounts As Integer
    Public SignatureUpdated As Boolean
    Public CCMCurveUpdated As Boolean
    ''' <summary>
    ''' The three numbered baud fields are Integers, whereas BaudRate above is a Double. Moving a
    ''' value between them needs explicit conversion under Option Strict On.
    ''' </summary>
    Public BaudRate1 As Integer
    Public BaudRate2 As Integer
    Public BaudRate3 As Integer

    'Columns variables for Job Load
    Public ColumnIndexer As Integer
    ''' <summary>
    ''' ColumnIndexer and ColumnNumber start at 0.
    ''' </summary>
    Public ColumnNumber As Integer

    ''' <summary>
    ''' The Checkout Integers start at 0 and are independent of the non-Checkout capture and
    ''' decimal-point fields.
    ''' </summary>
    Public CaptureMode_Checkout As Integer
    Public CheckoutDecimalPoint As Integer
    Public CheckoutTimeMode As Integer
    Public CheckoutCaptPosition As Integer
    Public CheckoutFunction As Integer
    '****************************************************************************************************************************
    'Variables for Benchmark
    Public bGetHiEnv As Boolean
    Public bGetLoEnv As Boolean
    ''' <summary>
    ''' These are two fixed interval values; the fast one, 100, is less than a third of the slow
    ''' one, 350.
    ''' </summary>
    Public Const sendTimerInterval_Slow As Integer = 350
    Public Const sendTimerInterval_Fast As Integer = 100
    '****************************************************************************************************************************

    '****************************************************************************************************************************
    'Variables for network
    Public bNetwork_Connection_Valid As Boolean
    ''' <summary>
    ''' returnValue is typed Object and starts as Nothing. Callers must convert it explicitly before
    ''' use under Option Strict On.
    ''' </summary>
    Public returnValue As Object
    Public iLocal_Rows As Integer
    Public HardHit_Timestamp As String
    Public HardHit_Timestamp_FileFormat As String
    Public bBypass_Local_Hard_Hit As Boolean
    Public bIPAddr_Changed As Boolean
    '***************************************************************************************************************************

    '***************************************************************************************************************************
    'Variables for MEWTOCOL protocol
    Public bPLC_Comms_On As Boolean
    '***************************************************************************************************************************
    Public bLocalDBConnection As Boolean
    Public bDBMaximize As Boolean

    ''' <summary>
    ''' Each command is created once at module initialization and reused. No connection string or
    ''' command text is set in this module, so each must be configured before it is executed.
    ''' </summary>
    Public cmd As New MySqlCommand
    Public numrows_command As New MySqlCommand
    Public delete_command As New MySqlCommand
    Public copy_command As New MySqlCommand
    ''' <summary>
    ''' connect is one shared MySqlConnection, created closed. Any command that uses it must be
    ''' associated with it and run while it is open.
    ''' </summary>
    Public connect As New MySqlConnection

    '***************************************************************************************************************************
    'Front Panel Maunal PTT Calibration and setup
    Public iBalance_Values(9) As Decimal

    ''' <summary>
    ''' The flag starts False and the step counter starts at 0, so a sequence driven by them begins
    ''' at step 0.
    ''' </summary>
    Public bBal2AutoZero2Gain As Boolean = False
    Public iBal2AZ2GainStep As Integer = 0
    '***************************************************************************************************************************

    Public ps As Process

    'Integer for current step in the checkout process
    Public Alnolor_Checkout_Step As Integer

    'Integer to store results of bitshift
    Public Convert_Hex_BitShift_Result As Integer

    ''' <summary>
    ''' TalsaRo_Part_Variables and TalsaRo_Stat_Variables each have five string slots, indices 0 to
    ''' 4, and start as Nothing.
    ''' </summary>
    Public TalsaRo_Part_Variables(4) As String
    Public TalsaRo_Stat_Variables(4) As String

    ''' <summary>
    ''' Software_Corner_Name has indices 0–9, matching the CHANNEL_ constants. Software_Slide_Name
    ''' has indices 0–1, the values of OUTER_SLIDE and INNER_SLIDE.
    ''' </summary>
    Public Software_Corner_Name(9) As String
    Public Software_Slide_Name(1) As String

    ''' <summary>
    ''' Software_Network_Connections has four entries, indices 0 to 3.
    ''' </summary>
    Public Software_Network_Connections(3) As String

    ''' <summary>
    ''' These software settings have explicit defaults (0, "Normal", False, False), which are what
    ''' readers see before they are changed.
    ''' </summary>
    Public Software_Logout_Timer As Integer = 0
    Public Software_Window_Appearance As String = "Normal"
    Public Software_Window_On_Top As Boolean = False
    Public bSoftINI_Initialized As Boolean = False

    ''' <summary>
    ''' Resolver_Status has eleven entries, 0 to 10, all starting False.
    ''' </summary>
    Public Resolver_Status(10) As Boolean

    Public bStandardCal As Boolean = True

    ''' <summary>
    ''' Write_bits has 101 entries, indices 0 to 100, all starting False.
    ''' </summary>
    Public Write_bits(100) As Boolean

    ''' <summary>
    ''' bShow_Slide covers indices 0 and 1, the values of OUTER_SLIDE and INNER_SLIDE; both start
    ''' False.
    ''' </summary>
    Public bShow_Slide(1) As Boolean

    ''' <summary>
    ''' bSaveCSVsigs and bGetFirstSig start True, while bAutoSigRequested, nTmSigInverval and
    ''' nTmSigSampleRate start False, 0 and 0.
    ''' </summary>
    Public bSaveCSVsigs As Boolean = True
    Public bGetFirstSig As Boolean = True
    Public bAutoSigRequested As Boolean = False
    Public nTmSigInverval As Integer = 0
    Public nTmSigSampleRate As Integer = 0

    ''' <summary>
    ''' All four directory flags start True, so each reads as unavailable until it is cleared.
    ''' </summary>
    Public bAutoSigDirUnavailable As Boolean = True
    Public bAutoSigDirUnavailable_SIG As Boolean = True
    Public bAutoSigDirUnavailable_CSV As Boolean = True
    Public bAutoSigDirUnavailable_HH As Boolean = True

    Public bOpenRemoteSigFile As Boolean = False

    ''' <summary>
    ''' strMonModel and strMonModelChosen are separate strings, both starting "". iMonModelInitIndex
    ''' starts at 0.
    ''' </summary>
    Public strMonModel As String = ""
    Public strMonModelChosen As String = ""
    Public iMonModelInitIndex As Integer = 0
    Public bMonModelWasInit As Boolean = False

    Public bStartInVeiwerMode As Boolean = False

    Public pollNum As Integer = 0
    Public setptsSendNum As Integer = 0

    Public bStartupCommsUpdated As Boolean = False

    ''' <summary>
    ''' bAutoSet has twelve entries, 0 to 11, the same range as the MODEL_ constants.
    ''' </summary>
    Public bAutoSet(11) As Boolean
    Public bAutoSetChanged As Boolean = False
    ''' <summary>
    ''' iBenchPer has 21 entries, indices 0 to 20.
    ''' </summary>
    Public iBenchPer(20) As Integer
    ''' <summary>
    ''' iEnvelopePer is 6 by 2 by 10, which is 120 Integers. The middle index 0–1 matches
    ''' OUTER_SLIDE/INNER_SLIDE, and the last index 0–9 matches the CHANNEL_ range.
    ''' </summary>
    Public iEnvelopePer(5, 1, 9) As Integer
    ''' <summary>
    ''' iZoneStop has five entries, indices 0 to 4.
    ''' </summary>
    Public iZoneStop(4) As Integer

    ''' <summary>
    ''' MAXINDEX equals the upper bound of bCaptureMode and Monitor_Mode, so a loop For i = 0 To
    ''' MAXINDEX visits all 16 entries of each. Change the constant and the bounds together.
    ''' </summary>
    Public Const MAXINDEX As Integer = 15
    Public bCaptureMode(15) As Boolean

    Public Monitor_Mode(15) As Boolean

    ''' <summary>
    ''' Alarm_Status is 10 by 4 by 11, which is 440 Booleans. Its first index has the same 0–9 range
    ''' as the CHANNEL_ constants.
    ''' </summary>
    Public Alarm_Status(9, 3, 10) As Boolean

    ''' <summary>
    ''' iBaud_Captured_rate has six entries, indices 0 to 5.
    ''' </summary>
    Public iBaud_Captured_rate(5) As Integer

    ''' <summary>
    ''' The upper bound of 3 gives four elements, indices 0 to 3.
    ''' </summary>
    Public Job_Info(3) As String        '(0)=Number (1)=Name (2)=Descrip
    ''' <summary>
    ''' Job_Setpoints and Edit_Setpoints both have 201 strings, indices 0 to 200. Because they have
    ''' equal bounds, an element-by-element copy between them stays in range.
    ''' </summary>
    Public Job_Setpoints(200) As String
    Public Edit_Setpoints(200) As String
    Public Job_Settings(2) As String       '(0)=Save (1)=LookupID

    ''' <summary>
    ''' iSavedBenchmarkSig is 10 by 285 by 2, which is 5700 Integers, indices 0–9, 0–284 and 0–1.
    ''' </summary>
    Public iSavedBenchmarkSig(9, 284, 1) As Integer  'This is for viewing benchmark sigs, which come from the MonLib as 1.5ms
    Public Job_Loading As Boolean = False
    Public Serial_Job_Loaded As Boolean = False

    ''' <summary>
    ''' Each curve array is 10 by 361 (indices 0–9 and 0–360), or 3610 Integers. Point 0 and point
    ''' 360 both exist.
    ''' </summary>
    Public Sigs(9, 360) As Integer
    ''' <summary>
    ''' These arrays share Sigs' shape, so the same (channel, point) pair lines up across Sigs,
    ''' HighEnvelope, LowEnvelope, BmarkEnvelope, CCMCurve and PosCurve.
    ''' </summary>
    Public HighEnvelope(9, 360) As Integer
    Public LowEnvelope(9, 360) As Integer
    Public BmarkEnvelope(9, 360) As Integer
    Public CCMCurve(9, 360) As Integer
    Public PosCurve(9, 360) As Integer


    ''' <summary>
    ''' CheckoutCapacity has ten entries, 0–9, and CheckoutOutputs has four, 0–3.
    ''' </summary>
    Public CheckoutCapacity(9) As Integer
    Public CheckoutOutputs(3) As Boolean
    '_______________________________________________________________________________
    '   Constants
    '_______________________________________________________________________________
    Public Const TYP_SIGNATURE As Integer = 0
    ''' <summary>
    ''' The TYP_ codes run 0 to 3 with TYP_SIGNATURE at 0, so a four-entry table indexed by them has
    ''' no unused slot.
    ''' </summary>
    Public Const TYP_CCM As Integer = 1
    Public Const TYP_HIGH_ENVELOPE As Integer = 2
    Public Const TYP_LOW_ENVELOPE As Integer = 3

    ''' <summary>
    ''' OUTER_SLIDE and INNER_SLIDE are 0 and 1, which fit the 0–1 dimensions of bShow_Slide,
    ''' Software_Slide_Name and iEnvelopePer.
    ''' </summary>
    Public Const OUTER_SLIDE As Integer = 0
    Public Const INNER_SLIDE As Integer = 1

    ''' <summary>
    ''' Outer channels are 0–4 and inner channels 5–9, each inner one equal to its outer one plus 5.
    ''' For example, CHANNEL_LEFT_REAR_INNER is 6, and CHANNEL_LEFT_REAR_OUTER is 1, and 1 + 5 = 6.
    ''' </summary>
    Public Const CHANNEL_TOTAL_OUTER As Integer = 0
    Public Const CHANNEL_LEFT_REAR_OUTER As Integer = 1
    Public Const CHANNEL_RIGHT_REAR_OUTER As Integer = 2
    Public Const CHANNEL_LEFT_FRONT_OUTER As Integer = 3
    Public Const CHANNEL_RIGHT_FRONT_OUTER As Integer = 4
    Public Const CHANNEL_TOTAL_INNER As Integer = 5
    Public Const CHANNEL_LEFT_REAR_INNER As Integer = 6
    Public Const CHANNEL_RIGHT_REAR_INNER As Integer = 7
    Public Const CHANNEL_LEFT_FRONT_INNER As Integer = 8
    Public Const CHANNEL_RIGHT_FRONT_INNER As Integer = 9

    ''' <summary>
    ''' Each slide gets a block of 17 codes in the same order: five signature, two CCM, five
    ''' high-envelope and five low-envelope. The outer block is 0–16 and the inner block 17–33.
    ''' </summary>
    Public Const SIGNATURE_TOTAL_OUTER As Integer = 0
    Public Const SIGNATURE_LEFT_REAR_OUTER As Integer = 1
    Public Const SIGNATURE_RIGHT_REAR_OUTER As Integer = 2
    Public Const SIGNATURE_LEFT_FRONT_OUTER As Integer = 3
    Public Const SIGNATURE_RIGHT_FRONT_OUTER As Integer = 4
    Public Const SIGNATURE_CCM_OUTER As Integer = 5
    Public Const SIGNATURE_CCM_OUTER_TOTAL As Integer = 6
    ''' <summary>
    ''' High-envelope codes begin 7 after their slide's first code, and low-envelope codes 5 after
    ''' that. For example, ENVHIGH_TOTAL_OUTER is 7 and ENVLOW_TOTAL_OUTER is 12.
    ''' </summary>
    Public Const ENVHIGH_TOTAL_OUTER As Integer = 7
    Public Const ENVHIGH_LEFT_REAR_OUTER As Integer = 8
    Public Const ENVHIGH_RIGHT_REAR_OUTER As Integer = 9
    Public Const ENVHIGH_LEFT_FRONT_OUTER As Integer = 10
    Public Const ENVHIGH_RIGHT_FRONT_OUTER As Integer = 11
    Public Const ENVLOW_TOTAL_OUTER As Integer = 12
    Public Const ENVLOW_LEFT_REAR_OUTER As Integer = 13
    Public Const ENVLOW_RIGHT_REAR_OUTER As Integer = 14
    Public Const ENVLOW_LEFT_FRONT_OUTER As Integer = 15
    Public Const ENVLOW_RIGHT_FRONT_OUTER As Integer = 16
    ''' <summary>
    ''' Each inner code is its outer code plus 17. For example, SIGNATURE_LEFT_REAR_INNER is 18,
    ''' SIGNATURE_LEFT_REAR_OUTER is 1, and 1 + 17 = 18.
    ''' </summary>
    Public Const SIGNATURE_TOTAL_INNER As Integer = 17
    Public Const SIGNATURE_LEFT_REAR_INNER As Integer = 18
    Public Const SIGNATURE_RIGHT_REAR_INNER As Integer = 19
    Public Const SIGNATURE_LEFT_FRONT_INNER As Integer = 20
    Public Const SIGNATURE_RIGHT_FRONT_INNER As Integer = 21
    Public Const SIGNATURE_CCM_INNER As Integer = 22
    Public Const SIGNATURE_CCM_INNER_TOTAL As Integer = 23
    Public Const ENVHIGH_TOTAL_INNER As Integer = 24
    Public Const ENVHIGH_LEFT_REAR_INNER As Integer = 25
    Public Const ENVHIGH_RIGHT_REAR_INNER As Integer = 26
    Public Const ENVHIGH_LEFT_FRONT_INNER As Integer = 27
    Public Const ENVHIGH_RIGHT_FRONT_INNER As Integer = 28
    Public Const ENVLOW_TOTAL_INNER As Integer = 29
    Public Const ENVLOW_LEFT_REAR_INNER As Integer = 30
    Public Const ENVLOW_RIGHT_REAR_INNER As Integer = 31
    Public Const ENVLOW_LEFT_FRONT_INNER As Integer = 32
    Public Const ENVLOW_RIGHT_FRONT_INNER As Integer = 33

    ''' <summary>
    ''' SIGNATURE_NULL (34) is one past ENVLOW_RIGHT_FRONT_INNER (33). It lies outside the 0–33
    ''' range used by the real codes, so a 34-entry table indexed by those codes does not include
    ''' it.
    ''' </summary>
    Public Const SIGNATURE_NULL As Integer = 34

    Public iCalUpdateCnt As Integer
    ''' <summary>
    ''' These are typed Byte, so they can be stored in a Byte buffer such as recBuff without
    ''' conversion under Option Strict On. The four values step by 3: &amp;H66, &amp;H69, &amp;H6C,
    ''' &amp;H6F.
    ''' </summary>
    Public Const CCMAddr As Byte = &H66
    Public Const HiEnvAddr As Byte = &H69
    Public Const LoEnvAddr As Byte = &H6C
    Public Const BenchAddr As Byte = &H6F

    '***************************************************************************************************************************************
    'Variables for SQL
    Public map_AvgTons(9) As Integer
    Public map_BMarkTons(9) As Integer
    Public map_Capacity(9) As Integer
    Public map_CalNum(9) As Integer
    Public map_AutoSetPct(9) As Integer
    Public map_FirstLvlTons(9) As Integer
    Public map_HighestHi(9) As Integer
    Public map_HiSetpt(9) As Integer
    Public map_LastHiAlm(9) As Integer
    Public map_LastAlm(9) As Integer
    Public map_LowestLo(9) As Integer
    Public map_LoSetpt(9) As Integer
    Public map_LastLoAlm(9) As Integer
    Public map_PeakTons(9) As Integer
    Public map_PtInTimeTons(9) As Integer
    Public map_B4Tons(9) As Integer
    Public map_RevTons(9) As Integer
    Public map_SecondLvlTons(9) As Integer
    Public map_TrackTons(9) As Integer
    Public map_RevPct(9) As Integer
    Public map_VariationDisp(9) As Integer
    Public map_RevSetpt(9) As Integer
    Public map_HiAlmCnt(9) As Integer
    Public map_LoAlmCnt(9) As Integer
    Public map_TFPTons(9) As Integer
    Public map_CapAlm(9) As Integer
    Public map_RevAlm(9) As Integer
    Public map_HiAlm(9) As Integer
    Public map_LoAlm(9) As Integer
    Public map_CCMAlm(9) As Integer
    Public map_HiEnvAlm(9) As Integer
    Public map_LoEnvAlm(9) As Integer

    'Top Signature Variables for log CSVs and .SIGs
    Public mySigHeader As New SigHeader
    Public SigFileCurve(249, 1, 4) As Single            'Holds all top sig values, 5 channels.  Leaves Channel 4 empty, for Outer 5 channel.  Leaves Channel 0 empty, for inner 5 channel. Leaves two empty channels arrays for when channel 1 and/or 2 are not in use.
    ''' <summary>
    ''' SigFileHiEnv and SigFileLoEnv have the same 250 by 2 by 5 shape as SigFileCurve, so one
    ''' (point, slot, channel) index addresses matching values in all three.
    ''' </summary>
    Public SigFileHiEnv(249, 1, 4) As Single
    Public SigFileLoEnv(249, 1, 4) As Single
    Public SigFileCCM(249, 1, 1) As Single        'Holds two channels, total and a zone.
    Public SigFileDegTm(249) As Single            'This holds the degrees or time values
    Public SigFileInches(249, 1) As Single        'This holds the two position curves used for the percent of capacity calculations.

    ''' <summary>
    ''' tonMonitor is a structure value, so all its Booleans start False. Assigning it to another
    ''' variable copies it, and changes made through the copy do not reach this module-level field.
    ''' </summary>
    Public tonMonitor As New TonMonitorProfile()

    ''' <summary>
    ''' TonMonitorProfile is a value type made only of Boolean fields, so New TonMonitorProfile()
    ''' and a declared but unassigned variable both give every field False.
    ''' </summary>
    Structure TonMonitorProfile
        Public bRemoteSetupAllowed As Boolean
        Public bRemoteLearnAllowed As Boolean
        ''' <summary>
        ''' The bConfig fields run from bConfigTonMode to bConfigThresh. Each is an independent
        ''' switch, with no dependency among them expressed here.
        ''' </summary>
        Public bConfigTonMode As Boolean
        Public bConfigMaxChan As Boolean
        Public bConfigDecPt As Boolean
        Public bConfigAutoSet As Boolean
        Public bConfigPctCapBench As Boolean
        Public bConfigEnv As Boolean
        Public bConfigTonFilter As Boolean
        Public bConfigCap As Boolean
        Public bConfigTriggerMode As Boolean
        Public bConfigThresh As Boolean
        Public bResolverSupported As Boolean
        ''' <summary>
        ''' bAlarmsConfigurable and the bAlarmsShow fields are separate, so any link between them is
        ''' up to the code that reads or sets them.
        ''' </summary>
        Public bAlarmsConfigurable As Boolean
        Public bAlarmsStopConfigurable As Boolean
        Public bAlarmsShowCap As Boolean
        Public bAlarmsShowCCM As Boolean
        Public bAlarmsShowHiLo As Boolean
        Public bAlarmsShowRev As Boolean
        Public bAlarmsShowEnv As Boolean
        Public bConfigBaud As Boolean
        Public bConfigAddr As Boolean
        Public bSupportsEnet As Boolean
        ''' <summary>
        ''' The three bStat switches sit apart from the matching bAlarmsShow fields, so each pair
        ''' can be set independently.
        ''' </summary>
        Public bStatCapAlarms As Boolean
        Public bStatCCMAlarms As Boolean
        Public bStatRevAlarms As Boolean
        Public bRevTonsSupported As Boolean
        Public bSetPointsConfigurable As Boolean
        Public bRevSetptSupported As Boolean
        Public bEnvelopesSupported As Boolean
        Public bAutoZeroSupported As Boolean
        Public bCalibrationSupported As Boolean
        Public bSupportsJobs As Boolean
    End Structure

End Module

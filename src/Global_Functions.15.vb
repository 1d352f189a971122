Imports System.Data.OleDb
Imports System.IO

Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Net.Sockets
Imports System.Text

Imports SoftwareToolbox
Imports System.ComponentModel


Partial Module Global_Functions

    ''' <summary>
    ''' Fills the module-level caption strings for every screen from the Language setting. It only
    ''' assigns variables and touches no control, so a screen built before this call, or not rebuilt
    ''' after it, keeps its earlier text. Language is matched against three exact keys: "English",
    ''' "Espanol" and the Chinese key with full-width parentheses. Any other value, including an
    ''' empty or unset one, is overwritten with "English" before any branch runs. The global itself
    ''' therefore changes, and one of the three branches always executes.
    ''' </summary>
    Public Sub Load_Language()

        ' These two captions are set before and outside the language branches, so they read the
        ' same in every language. A language switch at run time never changes them, and
        ' translating them would need an assignment in each branch.
        Main_lbl_JobDescription = "Desc:"
        ' Main_lbl_Number gets no per-language assignment. The job screen's Job_lbl_JobNumber is
        ' set in each branch, and so is Job_lbl_JobDescription, which reads "Job Description:" in
        ' all three. The main screen and the job screen therefore take their number and
        ' description captions from different variables.
        Main_lbl_Number = "Number"
        '*****************************************
        'Verify Language File
        '*****************************************


        If Language <> "English" And Language <> "Espanol" And Language <> "中文（简体）" Then Language = "English"

        '*****************************************
        'Read The Language File...
        '*****************************************
        If Language = "English" Then

            '***************************************
            'Load Messages
            '***************************************

            StatBar_lbl_NoFaults = "No Faults Present"
            ' Every branch has to assign the same set of variables. A variable a branch leaves out
            ' is not reset. After a language switch at run time it keeps the previous language's
            ' text, and on the first call it keeps its initial value.
            StatBar_lbl_CommError = "Communication Error"
            ' Only the caption text of the four status-bar messages comes from this routine.
            ' Nothing here decides which message is shown or when.
            StatBar_lbl_ResolverAlarm = "Resolver Alarm"
            StatBar_lbl_ViewerMode = "Viewer Mode"

            '***************************************
            'Load Main Form Controls
            '***************************************

            Main_btn_Tonnage = "Tonnage"
            ' Main_btn_Signature and Sig_lbl_Signature are separate variables. Here they differ
            ' only by the plural, and each branch sets both. Rewording one leaves the other as it
            ' is.
            Main_btn_Signature = "Signatures"
            Main_btn_Statistics = "Statistics"
            Main_btn_Setpoints = "Setpoints"
            Main_btn_Configure = "Configure"
            ' Login and Logout are two captions, not one toggled string. Every call fills both
            ' regardless of who is logged in, so after a language switch both texts are in the new
            ' language.
            Main_btn_Login = "Login"
            Main_btn_Logout = "Logout"

            ' Main_lbl_Job and Main_lbl_JobName end in a colon. Main_lbl_Number, set above the
            ' branches, has none, and its text stays the same for every language.
            Main_lbl_Job = "Job:"
            Main_lbl_JobName = "Name:"
            ' The visible text reads as a press angle, while the variable is named for the
            ' resolver. Only the text reaches the screen, so rewording needs no rename.
            Main_lbl_ResolverAngle = "Press Angle:"
            Main_lbl_SPM = "SPM:"
            ' The five main-screen alarm labels carry no colon, unlike the field labels just
            ' above. In the Chinese branch four of them keep this English text, and only
            ' Main_lbl_HighAlarm gets a Chinese caption.
            Main_lbl_ReverseAlarm = "Reverse Alarm"
            Main_lbl_LowAlarm = "Low Alarm"
            Main_lbl_CCMAlarm = "CCM Alarm"
            Main_lbl_CapacityAlarm = "Capacity Alarm"
            Main_lbl_HighAlarm = "High Alarm"

            '***************************************
            'Load Tonnage Form Controls
            '***************************************

            Ton_lbl_Peak = "Normal Peak"
            ' Each tonnage-screen mode and action button has its own variable. Ton_btn_RevTonnage
            ' and Setpt_lbl_RevTonnage share wording but not a variable, so rewording one does not
            ' change the other.
            Ton_btn_SetupMode = "Setup Mode"
            Ton_btn_LearnMode = "Learn Mode"
            Ton_btn_RevTonnage = "Reverse Tonnage"
            Ton_btn_ZeroDisplay = "Zero Display"
            Ton_btn_ResetMon = "Reset Monitor"
            ' Ton_lbl_Outer and Ton_lbl_Inner have no colon, while Settings_lbl_Outer and
            ' Settings_lbl_Inner carry one. The two pairs are independent, and every branch sets
            ' all four.
            Ton_lbl_Outer = "Outer"
            Ton_lbl_Inner = "Inner"

            '***************************************
            'Load Signature Form Controls
            '***************************************
            Sig_lbl_Slide = "Slide"
            Sig_lbl_Views = "Views"
            Sig_btn_All = "All"
            Sig_btn_Total = "Total"
            Sig_lbl_Signature = "Signature"
            Sig_btn_Monitor = "Monitor"
            Sig_btn_Alarm = "Alarm"
            Sig_btn_File = "File"
            ' Sig_btn_Save and HW_lbl_Save, further down, are separate variables. The Spanish
            ' branch gives them the same word, adding only a colon to the label, but they can
            ' still be changed independently.
            Sig_btn_Save = "Save"
            Sig_btn_Print = "Print"
            Sig_lbl_Envelope = "Envelope"
            Sig_lbl_Overlay = "Overlay"
            Sig_btn_Open = "Open"
            ' Show and Hide are separate captions. In the Chinese branch Sig_btn_Show keeps this
            ' English text while Sig_btn_Hide gets a Chinese caption, so under that setting the
            ' pair appears in two languages.
            Sig_btn_Show = "Show"
            Sig_btn_Hide = "Hide"
            Sig_btn_Signal = "Signal"
            Sig_btn_CCM = "CCM"
            ' The button and label for each envelope are separate variables with the same text, so
            ' either can be reworded without affecting the other.
            Sig_btn_HighEnv = "High Envelope"
            Sig_btn_LowEnv = "Low Envelope"
            Sig_lbl_HighEnv = "High Envelope"
            Sig_lbl_LowEnv = "Low Envelope"
            Sig_lbl_Deg = "Degree"
            Sig_lbl_Load = "Load"
            ' Recent and Oldest are separate captions. The Chinese branch assigns these exact
            ' English strings to them, and to Sig_lbl_Load, Sig_btn_Select and Sig_btn_Cancel as
            ' well.
            Sig_lbl_Recent = "Recent"
            Sig_lbl_Oldest = "Oldest"
            ' Sig_btn_Cancel, Setpt_btn_Cancel and Config_btn_Cancel all read "Cancel" here, but
            ' they are three variables, so each screen's cancel caption can be reworded on its
            ' own. The Spanish branch gives all three "Cancelar".
            Sig_btn_Select = "Select"
            Sig_btn_Cancel = "Cancel"

            '***************************************
            'Statistics Form Controls
            '***************************************

            Stat_lbl_HighestLoad = "Highest Load:"
            ' All five of these statistics labels end in a colon in every branch. Last Alarm is a
            ' separate caption from the high and low variants, so each of the three needs its own
            ' translation.
            Stat_lbl_LowestLoad = "Lowest Load:"
            Stat_lbl_LastAlarm = "Last Alarm:"
            Stat_lbl_LastHighAlarm = "Last High Alarm:"
            Stat_lbl_LastLowAlarm = "Last Low Alarm:"
            ' The leading # stands for "number of". The Spanish branch spells that out for
            ' capacity alarms and keeps # for the others.
            Stat_lbl_NumCapAlarms = "# Capacity Alarms:"
            Stat_lbl_NumCCMAlarms = "# CCM Alarms:"
            Stat_lbl_NumHighAlarms = "# High Alarms:"
            Stat_lbl_NumLowAlarms = "# Low Alarms:"
            Stat_lbl_NumRevAlarms = "# Reverse Alarms:"

            '***************************************
            'Load Setpoint Form Controls
            '***************************************

            Setpt_lbl_StdSetpts = "Standard Setpoints"
            ' Setpt_lbl_EnvSetpts shares no variable with the envelope captions on the signature
            ' screen, such as Sig_lbl_Envelope. Rewording the envelope term means changing each of
            ' them.
            Setpt_lbl_EnvSetpts = "Envelope Setpoints"
            Setpt_lbl_HighSetpt = "High Setpoint:"
            Setpt_lbl_PeakTonnage = "Peak Tonnage:"
            Setpt_lbl_Benchmark = "Benchmark:"
            Setpt_lbl_LowSetpt = "Low Setpoint:"
            Setpt_lbl_HighPerct = "High %:"
            Setpt_lbl_LowPerct = "Low %:"
            Setpt_lbl_RevTonnage = "Reverse Tonnage:"
            Setpt_lbl_RevSetpt = "Reverse Setpoint:"
            Setpt_lbl_Zone = "Zone"
            Setpt_lbl_Channel = "Channel"
            Setpt_lbl_Position = "Position:"
            Setpt_btn_Apply = "Apply"
            Setpt_btn_Cancel = "Cancel"
            ' The AutoSet message is split over two variables. AutoSetMssg2 refers to the % values
            ' labelled by Setpt_lbl_HighPerct and Setpt_lbl_LowPerct, so rewording those labels
            ' may call for rewording this text too.
            Setpt_lbl_AutoSetMssg1 = "AutoSet is enabled..."
            Setpt_lbl_AutoSetMssg2 = "Setpoints are automatically calculated using % values."
            '***************************************
            'Load Settings Form Controls
            '***************************************

            Settings_btn_Settings = "Settings"
            ' The English and Chinese branches assign identical text here, while the Spanish
            ' branch uses a generic caption. A change to this title has to be made in two
            ' branches.
            Settings_grp_SettingsConfig = "TalsaRo Configuration"
            Settings_btn_About = "About"
            Settings_grp_ChanNames = "Channel Names"
            ' "Channel #" puts the number sign after the word, where the statistics labels put it
            ' before. Nothing in this routine substitutes a channel number into the text.
            Settings_lbl_ChNum = "Channel #"
            Settings_grp_Permissions = "Permissions"
            Settings_lbl_VirtualKeypad = "Virtual Keypad"
            Settings_lbl_SetupDataEntry = "Setup Personnel Data Entry"
            ' The variable name speaks of data entry, but the text, like Settings_lbl_ResetAlarms
            ' on the next line, is about resetting alarms. Check which caption each variable feeds
            ' before rewording either one.
            Settings_lbl_OperDataEntry = "Operator Personnel Reset Alarms"
            Settings_lbl_ResetAlarms = "Reset Alarms Without Password"
            Settings_lbl_ExtJobManage = "External Job and Data Management"
            ' The English text says the job load is remote while the variable name says serial.
            ' The Spanish text keeps the serial sense, so the two languages describe this setting
            ' differently.
            Settings_lbl_SerialJobLoad = "Remote Job Load"
            Settings_lbl_FullScreen = "Full Screen Mode"
            Settings_lbl_KeepOnTop = "Keep On Top"
            Settings_lbl_AlarmLogging = "Data and Alarm Logging"
            ' All three branches assign this same English text, including the Spanish one. The
            ' caption therefore never changes on a language switch, even though it sits inside the
            ' branches.
            Settings_lbl_ExitWoutPass = "Enable Exit Without Password"
            Settings_grp_PressNames = "Press Name"
            Settings_lbl_Name = "Name:"
            Settings_grp_SlideNames = "Slide Names"
            Settings_lbl_Outer = "Outer:"
            Settings_lbl_Inner = "Inner:"
            Settings_grp_SigAnalysis = "Signature Analysis"
            ' These four signature-analysis captions come in a different order in the Spanish and
            ' Chinese branches. Each line is an independent assignment, so order within a section
            ' has no effect; only the set of variables matters.
            Settings_lbl_AutoHHSave = "Automatic HardHit Save"
            Settings_lbl_AutoSigSave = "Automatic Signature Save"
            Settings_lbl_ShowSetptMarkers = "Show Setpoint Markers on Graph"
            Settings_lbl_LimitSigs = "Limit Signatures To:"
            Settings_grp_ExtAppHotkey = "External Application Hotkey"
            Settings_lbl_ExtApp = "External App"
            Settings_lbl_Label = "Label:"
            Settings_lbl_AppName = "App Name:"
            Settings_lbl_Service = "Service:"
            ' Settings_lbl_AppPath and Settings_btn_Browse are independent of Com_lbl_Path and
            ' Com_btn_Browse further down. All four deal with a path or browsing, but each screen
            ' reads its own variable.
            Settings_lbl_AppPath = "Application Path:"
            Settings_btn_Browse = "Browse"

            '***************************************
            'Load Hardware / Trigger Form Controls
            '***************************************

            HW_btn_HardwareTrig = "Hardware / Trigger"
            ' This and HW_grp_HWConfig are separate captions. They share the same English text,
            ' but the Spanish branch gives them different text, so merging them would change the
            ' Spanish screen.
            HW_grp_HardwareConfig = "Hardware Configuration"
            ' Standard and First Level are the only two of the four tonnage-mode captions that
            ' differ between the English and Spanish branches. The Chinese branch keeps all four
            ' in English.
            HW_grp_TonnageMode = "Tonnage Mode"
            HW_btn_Standard = "Standard"
            HW_btn_1stLevel = "First Level"
            ' STI and TFP keep the same text in every branch, as do CCM, OPC and SPM elsewhere in
            ' this routine.
            HW_btn_STI = "STI"
            HW_btn_TFP = "TFP"
            HW_grp_HWConfig = "Hardware Configuration"
            HW_grp_Channels = "Channels"
            ' The caption spells out the abbreviation in parentheses. The Spanish branch reorders
            ' it to "PD", so a text search for "DP" finds only the English and Chinese captions.
            HW_grp_DP = "DP (Decimal Point)"
            ' The caption names two of the tonnage modes. Keep it in step with HW_btn_1stLevel and
            ' HW_btn_STI if those mode captions are reworded.
            HW_grp_CaptureSettings = "Capture Settings (First Level and STI)"
            HW_lbl_Position = "Position:"
            HW_lbl_Time = "Time:"
            ' HW_grp_Autoset reads "Autoset" in all three branches, while HW_lbl_EnableAutoset is
            ' translated in the Spanish one. The setpoint messages spell the word "AutoSet", with
            ' a capital S.
            HW_grp_Autoset = "Autoset"
            HW_lbl_EnableAutoset = "Enable Autoset"
            ' These two labels put the % sign first. The setpoint screen's High % and Low % labels
            ' put it last, so wording changes should decide on one placement for both screens.
            HW_lbl_PerctCap = "% Capacity"
            HW_lbl_PerctBench = "% Benchmark"
            HW_grp_Enveloping = "Enveloping"
            HW_lbl_EnableEnv = "Enable Enveloping"
            HW_grp_TonFilter = "Tonnage Filter"
            ' HW_lbl_TonFilterNormal reads "Normal" in all three branches. Medium and None get
            ' different text only in the Spanish branch.
            HW_lbl_TonFilterNormal = "Normal"
            HW_lbl_TonFilterMedium = "Medium"
            HW_lbl_TonFilterNone = "None"
            HW_grp_JobSettings = "Job Settings"
            HW_lbl_LookupID = "Lookup ID:"
            HW_lbl_Save = "Save:"
            HW_lbl_Level = "Level:"
            HW_grp_Trigger = "Trigger"
            ' There are five trigger buttons, but this routine sets group headings only for
            ' Threshold and Resolver, each with the same text as its button. Probe, Encoder and
            ' Gray Code have a button caption only.
            HW_btn_Threshold = "Threshold"
            HW_btn_Resolver = "Resolver"
            HW_btn_Probe = "Probe"
            HW_btn_Encoder = "Encoder"
            HW_btn_GrayCode = "Gray Code"
            HW_grp_Threshold = "Threshold"
            HW_lbl_Threshold = "Threshold:"
            HW_grp_Resolver = "Resolver"
            HW_lbl_Angle = "Angle:"
            HW_lbl_Offset = "Offset:"
            HW_grp_Capacity = "Capacity"
            ' The Spanish branch keeps the English word "password" in this caption, as it does in
            ' Settings_lbl_ResetAlarms and Com_lbl_DBPass. A change of term for passwords has to
            ' cover all three.
            HW_btn_ChangePass = "Change Password"

            '***************************************
            'Load Alarm Form Controls
            '***************************************

            Alarm_btn_AlarmSet = "Alarm Settings"
            ' Alarm_btn_AlarmSet and Alarm_grp_AlarmConfig are separate variables with different
            ' English text. The Spanish branch gives them identical text.
            Alarm_grp_AlarmConfig = "Alarm Configuration"
            ' Channel ranges 0-4 and 5-9 match the two runs of channel labels on the job screen. A
            ' change to one range should be carried to the other tab and to the job labels.
            Alarm_tab_CH0_4 = "Channel 0-4"
            ' The stop-type heading and the four button captions at the end of this section,
            ' Bypassed, Active, Immediate and Top, are set together. The labels between them end
            ' in a colon; the button captions do not.
            Alarm_lbl_StopType = "Stop Type"
            Alarm_lbl_Capacity = "Capacity:"
            Alarm_lbl_CCM = "CCM:"
            ' Alarm_lbl_HISetpoint has the same English text as Setpt_lbl_HighSetpt, but the two
            ' are separate variables on separate screens and can drift apart when reworded.
            Alarm_lbl_HISetpoint = "High Setpoint:"
            Alarm_lbl_LOSetpoint = "Low Setpoint:"
            Alarm_lbl_Reverse = "Reverse:"
            Alarm_lbl_HIEnv = "High Envelope:"
            Alarm_lbl_LOEnv = "Low Envelope:"
            Alarm_tab_CH5_9 = "Channel 5-9"
            Alarm_btn_Bypassed = "Bypassed"
            Alarm_btn_Active = "Active"
            Alarm_btn_Immediate = "Immediate"
            Alarm_btn_Top = "Top"

            '***************************************
            'Load Communication Form Controls
            '***************************************

            Com_btn_ComNet = "Comms / Network"
            ' The button uses the short form and the group heading the long form of the same
            ' phrase. Both are set in every branch.
            Com_grp_ComNet = "Communication / Network"
            Com_grp_ComSettings = "Device Comport Settings"
            Com_grp_AvlComPort = "Available Communication Ports"
            ' In every branch the caption speaks of a device, not the term in the variable name.
            ' Search for this button by its variable name, not its visible text; the same holds
            ' for Com_lbl_SlimAddress and Com_grp_SlimBaudSet.
            Com_btn_FindSLIM = "Find Device"
            Com_lbl_AvlComPort = "Available Com Ports"
            ' This is message text only. Nothing in this routine stops a port change while
            ' communication is running.
            Com_lbl_ComStop = "Communication Must Be Stopped To Change Ports"
            ' Com_grp_OPC reads "OPC" in all three branches. Com_chk_EnableOPC is translated only
            ' in the Spanish branch.
            Com_grp_OPC = "OPC"
            Com_chk_EnableOPC = "Enable OPC"
            Com_lbl_ServerName = "Server Name:"
            Com_lbl_ServerIP = "Server IP:"
            Com_lbl_JobTag = "Job Tag:"
            Com_lbl_LoginTag = "Login Tag:"
            ' Com_grp_SlimBaudSet reads "Device Baud Settings" in all three branches. The port
            ' headings are numbered from 1, as zones are, while channels start at 0.
            Com_grp_SlimBaudSet = "Device Baud Settings"
            Com_grp_Port1 = "Port #1"
            Com_lbl_SlimAddress = "Comm Address:"
            Com_grp_Port2 = "Port #2"
            Com_grp_Port3 = "Port #3"
            ' Only the English branch gives this group a heading about a remote log. The Spanish
            ' and Chinese branches call it a network group, so the wording, not just the language,
            ' differs between branches.
            Com_grp_Network = "Remote HardHit Log"
            ' The English caption is the bare word "Enable", while the Chinese branch assigns
            ' "Enable Network". The two English-text versions of this caption therefore differ.
            Com_chk_EnableNet = "Enable"
            Com_lbl_ServerIP = "Server IP:"
            Com_lbl_Path = "Path:"
            Com_btn_Browse = "Browse"
            ' These are field captions only. This routine assigns no user name, password or
            ' connection value.
            Com_lbl_DBUser = "DB Username:"
            Com_lbl_DBPass = "DB Password:"
            Com_lbl_PressName = "Press Name:"
            Com_btn_TestDB = "Test DB Connection"
            ' The Spanish text for this caption contains an accented letter, one of the few in the
            ' Spanish branch.
            Com_lbl_PromptForEnet = "Prompt for connection settings at startup"


            '***************************************
            'Load Calibration Form Controls
            '***************************************

            Cal_btn_Calibration = "Calibration"
            ' Cal_btn_Calibration and Cal_grp_Calibration receive identical text in every branch,
            ' but each is assigned separately. Changing the word in one place leaves the other
            ' unchanged.
            Cal_grp_Calibration = "Calibration"
            Cal_lbl_Tonnage = "Channel Tonnage"
            Cal_lbl_LoadCell = "Load Cells"
            ' Desired Gain and Points Per Ton are plain captions. No calibration value is read or
            ' computed in this routine.
            Cal_lbl_NewGain = "Desired Gain"
            Cal_lbl_PPT = "Points Per Ton"
            ' This button text reuses the PPT abbreviation that Cal_lbl_PPT spells out just above,
            ' so the two captions change together.
            Cal_btn_AcceptGain = "Apply PPT"
            ' Cal_btn_ResetFactory reads "Reset to Factory" in all three branches.
            Cal_btn_ResetFactory = "Reset to Factory"

            '***************************************
            'Load Configuration Form Controls
            '***************************************

            Config_btn_Apply = "Apply"
            ' Config_btn_Apply and Setpt_btn_Apply both read "Apply" here, and the Spanish branch
            ' gives both "Aplicacion". They are still separate variables.
            Config_btn_Cancel = "Cancel"
            ' This must equal, letter for letter, the key this branch was matched on, so the
            ' language selector shows the active entry. Renaming a language means changing this
            ' value, its If or ElseIf test and the fallback check together.
            Config_cb_Language = "English"

            '***************************************
            'Load Job Form Controls
            '***************************************

            Job_lbl_LoadCreateJob = "Load / Create Jobs"
            ' The load and edit tab captions here pair with Job_tab_CreateJob and
            ' Job_tab_DeleteJob near the end of this section. All four are set in every branch.
            Job_tab_Load = "Load Existing Job"
            Job_tab_Edit = "Edit Existing Job"
            Job_tab_SetpointsOut = "Setpoints (Outer)"
            Job_lbl_JobNumber = "Job Number:"
            Job_lbl_JobName = "Job Name:"
            Job_lbl_JobDescription = "Job Description:"
            ' Channels 0 to 4 are listed after the outer setpoint tab text and 5 to 9 after the
            ' inner one. This is the same five-and-five split as Alarm_tab_CH0_4 and
            ' Alarm_tab_CH5_9, and the Spanish and Chinese branches keep that split too.
            Job_lbl_Channel0 = "Channel 0"
            Job_lbl_Channel1 = "Channel 1"
            Job_lbl_Channel2 = "Channel 2"
            Job_lbl_Channel3 = "Channel 3"
            Job_lbl_Channel4 = "Channel 4"
            ' The tab caption abbreviates envelope to "Env." while Sig_lbl_Envelope spells it out.
            ' Job_tab_Env, at the end of this section, uses the same abbreviation without the
            ' slide name.
            Job_tab_EnvOuter = "Env. (Outer)"
            ' Zones are numbered from 1 to 5, while channels start at 0.
            Job_lbl_Zone1 = "Zone 1"
            Job_lbl_Zone2 = "Zone 2"
            Job_lbl_Zone3 = "Zone 3"
            Job_lbl_Zone4 = "Zone 4"
            Job_lbl_Zone5 = "Zone 5"
            ' Job_lbl_Position, Setpt_lbl_Position and HW_lbl_Position are three separate
            ' captions. Only this job-screen one has no colon.
            Job_lbl_Position = "Position"
            Job_tab_SetpointsIn = "Setpoints (Inner)"
            Job_lbl_Channel5 = "Channel 5"
            Job_lbl_Channel6 = "Channel 6"
            Job_lbl_Channel7 = "Channel 7"
            Job_lbl_Channel8 = "Channel 8"
            Job_lbl_Channel9 = "Channel 9"
            Job_tab_EnvInner = "Env. (Inner)"
            Job_tab_CreateJob = "Create New Job"
            Job_tab_DeleteJob = "Delete Existing Job"
            Job_lbl_SaveJob = "Save Job Settings"
            Job_lbl_Delete = "Delete Job"
            ' Job_tab_Setpoints and Job_tab_Env are the plain forms of the outer and inner tab
            ' captions, with no slide name. Every branch sets them alongside the outer and inner
            ' forms.
            Job_tab_Setpoints = "Setpoints"
            Job_tab_Env = "Env."

            '***************************************
            'Load Alpha Numeric Form Controls
            '***************************************

            Alpha_btn_Backspace = "Backspace"
            ' The keypad captions are set in every branch. The Chinese branch assigns these exact
            ' English strings to all eight captions of this section.
            Alpha_btn_Enter = "Enter"
            Alpha_btn_Clr = "Clear"
            Alpha_btn_CAP = "Caps"
            Alpha_btn_Space = "Space"
            ' Setup and Operator echo the "Setup Personnel" and "Operator Personnel" wording of
            ' the permission captions on the settings screen. Rewording a role name may mean
            ' rewording those captions too.
            Alpha_rd_Master = "Master"
            Alpha_rd_Setup = "Setup"
            Alpha_rd_Operator = "Operator"

        ElseIf Language = "Espanol" Then '******************* Begin Spanish Language File Code here******************

            '***************************************
            'Load Messages
            '***************************************

            StatBar_lbl_NoFaults = "Sin fallas presentes"
            ' Keep this branch's variable list in step with the English branch. A variable missing
            ' here goes on showing whichever language was loaded before.
            StatBar_lbl_CommError = "Error de comunicacion"
            StatBar_lbl_ResolverAlarm = "Alarma de resolver"
            StatBar_lbl_ViewerMode = "Modo espectador"

            '***************************************
            'Load Main Form Controls
            '***************************************

            Main_btn_Tonnage = "Tonelaje"
            Main_btn_Signature = "Firma"
            Main_btn_Statistics = "Estadistica"
            ' The Spanish text writes "Set points" as two words, while other Spanish setpoint
            ' captions use "Setpoints", "Setpoint" or "Set point". A text search for one spelling
            ' misses the others.
            Main_btn_Setpoints = "Set points"
            Main_btn_Configure = "Confugurar"
            Main_btn_Login = "Entrar"
            Main_btn_Logout = "Salir"
            Main_lbl_Job = "Trabajo:"
            Main_lbl_JobName = "Nombre:"
            ' Unlike the English text, the Spanish caption names the resolver. The three branches
            ' word this label differently.
            Main_lbl_ResolverAngle = "Angulo de resolver:"
            Main_lbl_SPM = "SPM:"
            Main_lbl_ReverseAlarm = "Alarma inversas"
            Main_lbl_LowAlarm = "Alarma bajas"
            ' This caption puts CCM first, as the English one does, while the other Spanish alarm
            ' labels put the alarm word first.
            Main_lbl_CCMAlarm = "CCM Alarma"
            Main_lbl_CapacityAlarm = "Alarma capacidad"
            Main_lbl_HighAlarm = "Alarma altas"

            '***************************************
            'Load Tonnage Form Controls
            '***************************************

            Ton_lbl_Peak = "Pico normal"
            Ton_btn_SetupMode = "Modo de ajuste"
            Ton_btn_LearnMode = "Modo de aprendizaje"
            Ton_btn_RevTonnage = "Tonelaje inverso"
            Ton_btn_ZeroDisplay = "Display cero"
            Ton_btn_ResetMon = "Reset de monitor"
            Ton_lbl_Outer = "Exterior"
            Ton_lbl_Inner = "Interior"

            '***************************************
            'Load Signature Form Controls
            '***************************************
            Sig_lbl_Slide = "Deslizable"
            Sig_lbl_Views = "Vistas"
            Sig_btn_All = "Todo"
            ' Sig_btn_Total and Sig_btn_Monitor keep the English spelling in the Spanish branch.
            Sig_btn_Total = "Total"
            Sig_lbl_Signature = "Firma"
            Sig_btn_Monitor = "Monitor"
            Sig_btn_Alarm = "Alarma"
            Sig_btn_File = "Archivo"
            Sig_btn_Save = "Salvar"
            Sig_btn_Print = "Imprimir"
            Sig_lbl_Envelope = "Envoltura"
            Sig_lbl_Overlay = "Cubrir"
            Sig_btn_Open = "Abrir"
            Sig_btn_Show = "Mostrar"
            Sig_btn_Hide = "Oculto"
            Sig_btn_Signal = "Senal"
            Sig_btn_CCM = "CCM"
            ' The four high and low envelope captions use one Spanish word, while Sig_lbl_Envelope
            ' and HW_grp_Enveloping use another. A change of term has to cover both sets.
            Sig_btn_HighEnv = "Cubierta alta"
            Sig_btn_LowEnv = "Cubierta Baja"
            Sig_lbl_HighEnv = "Cubierta alta"
            Sig_lbl_LowEnv = "Cubierta Baja"
            Sig_lbl_Deg = "Grado"
            Sig_lbl_Load = "Carga"
            Sig_lbl_Recent = "Actual"
            Sig_lbl_Oldest = "Antiguo/anterior"
            Sig_btn_Select = "Seleccionar"
            Sig_btn_Cancel = "Cancelar"

            '***************************************
            'Statistics Form Controls
            '***************************************

            Stat_lbl_HighestLoad = "Carga maxima:"
            Stat_lbl_LowestLoad = "Carga minima:"
            Stat_lbl_LastAlarm = "Alarma final:"
            Stat_lbl_LastHighAlarm = "Ultima alarma alta:"
            Stat_lbl_LastLowAlarm = "Ultima alarma baja:"
            Stat_lbl_NumCapAlarms = "Numero de capacidad de alarmas:"
            Stat_lbl_NumCCMAlarms = "# CCM Alarmas:"
            Stat_lbl_NumHighAlarms = "#  alarmas altas:"
            Stat_lbl_NumLowAlarms = "#  alarmas bajas:"
            Stat_lbl_NumRevAlarms = "# alarmas inversas:"

            '***************************************
            'Load Setpoint Form Controls
            '***************************************

            Setpt_lbl_StdSetpts = "Setpoints estandar"
            Setpt_lbl_EnvSetpts = "Setpoints de referencia"
            Setpt_lbl_HighSetpt = "Setpoint alto:"
            Setpt_lbl_PeakTonnage = "Tonelaje pico:"
            Setpt_lbl_Benchmark = "Punto de referencia:"
            Setpt_lbl_LowSetpt = "Set point bajo:"
            Setpt_lbl_HighPerct = "% Alto:"
            Setpt_lbl_LowPerct = "% Bajo:"
            Setpt_lbl_RevTonnage = "Tonelaje inverso:"
            Setpt_lbl_RevSetpt = "Set point inverso:"
            Setpt_lbl_Zone = "Zona"
            Setpt_lbl_Channel = "Canal"
            Setpt_lbl_Position = "Posicion:"
            Setpt_btn_Apply = "Aplicacion"
            Setpt_btn_Cancel = "Cancelar"
            ' These two strings and Com_lbl_PromptForEnet contain accented letters, while most
            ' Spanish strings here are written without them. The source file's encoding must keep
            ' these letters and the Chinese text intact.
            Setpt_lbl_AutoSetMssg1 = "AutoSet está habilitado..."
            Setpt_lbl_AutoSetMssg2 = "Los puntos de ajuste se calculan automáticamente utilizando valores %."

            '***************************************
            'Load Settings Form Controls
            '***************************************

            Settings_btn_Settings = "Ajustes"
            Settings_grp_SettingsConfig = "Configuracion de ajustes"
            Settings_btn_About = "Sobre"
            Settings_grp_ChanNames = "Nombre de canales"
            Settings_lbl_ChNum = "Canal #"
            Settings_grp_Permissions = "Permisos"
            Settings_lbl_VirtualKeypad = "Teclado virtual"
            Settings_lbl_SetupDataEntry = "Entrada de datos de ajustador"
            Settings_lbl_OperDataEntry = "Reset de alarmas de operador"
            Settings_lbl_ResetAlarms = "reset de alarmas sin password"
            Settings_lbl_ExtJobManage = "Trabajo externo y gestion de datos"
            Settings_lbl_SerialJobLoad = "Serie de carga Job"
            Settings_lbl_FullScreen = "Modo pantalla completa"
            Settings_lbl_KeepOnTop = "Mantenerse en la cima"
            Settings_lbl_AlarmLogging = "Registro de datos y alarmas"
            ' The Spanish branch assigns the English text here, the same as the other two
            ' branches.
            Settings_lbl_ExitWoutPass = "Enable Exit Without Password"
            Settings_grp_PressNames = "Nombre de prensa"
            Settings_lbl_Name = "Nombre:"
            Settings_grp_SlideNames = "Nombre de correderas"
            Settings_lbl_Outer = "Exterior:"
            Settings_lbl_Inner = "Interior:"
            Settings_grp_SigAnalysis = "Analisis de nombre"
            Settings_lbl_AutoHHSave = "Guardado automatico"
            Settings_lbl_AutoSigSave = "Recuperacion automatica de nombre"
            Settings_lbl_LimitSigs = "Limitar firmas a:"
            Settings_lbl_ShowSetptMarkers = "Mostrar marcas de ajustes en grafica"
            Settings_grp_ExtAppHotkey = "Aplicacion externa de tecla de acceso directo"
            Settings_lbl_ExtApp = "Aplicacion externa "
            Settings_lbl_Label = "Etiqueta:"
            Settings_lbl_AppName = "Nombre de la aplicacion:"
            Settings_lbl_Service = "Servicio:"
            Settings_lbl_AppPath = "Ruta de aplicacion:"
            Settings_btn_Browse = "Buscar / importar"

            '***************************************
            'Load Hardware / Trigger Form Controls
            '***************************************

            HW_btn_HardwareTrig = "Equipo / disparador"
            HW_grp_HardwareConfig = "Equipo/disparador"
            HW_grp_TonnageMode = "Modo de tonelaje"
            HW_btn_Standard = "Estandar"
            HW_btn_1stLevel = "Primer nivel"
            HW_btn_STI = "STI"
            HW_btn_TFP = "TFP"
            HW_grp_HWConfig = "Configuracion de hardware"
            HW_grp_Channels = "Canales"
            HW_grp_DP = "PD (Punto decimal)"
            HW_grp_CaptureSettings = "Captura de ajustes. (Primer nivel y STI)"
            HW_lbl_Position = "Posicion:"
            HW_lbl_Time = ",Tiempo:"
            HW_grp_Autoset = "Autoset"
            HW_lbl_EnableAutoset = "Habilitar autoset"
            HW_lbl_PerctCap = "% de Capacidad"
            HW_lbl_PerctBench = "% de referencia"
            HW_grp_Enveloping = "Envoltura"
            HW_lbl_EnableEnv = "Habilitar Envoltura"
            HW_grp_TonFilter = "Filtro de tonelaje"
            HW_lbl_TonFilterNormal = "Normal"
            HW_lbl_TonFilterMedium = "Medio"
            HW_lbl_TonFilterNone = "Ninguno"
            HW_grp_JobSettings = "Ajustes de trabajo"
            HW_lbl_LookupID = "Busqueda de ID:"
            HW_lbl_Save = "Salvar:"
            HW_lbl_Level = "Nivel:"
            HW_grp_Trigger = "Disparo"
            HW_btn_Threshold = "Umbral"
            ' HW_btn_Resolver, HW_btn_Encoder, HW_btn_GrayCode, HW_grp_Resolver and HW_lbl_Offset
            ' keep their English text in the Spanish branch.
            HW_btn_Resolver = "Resolver"
            HW_btn_Probe = "Sondeo"
            HW_btn_Encoder = "Encoder"
            HW_btn_GrayCode = "Gray Code"
            HW_grp_Threshold = "Umbral"
            HW_lbl_Threshold = "Umbral:"
            HW_grp_Resolver = "Resolver"
            HW_lbl_Angle = "Angulo:"
            HW_lbl_Offset = "Offset:"
            HW_grp_Capacity = "Capacidad"
            HW_btn_ChangePass = "Cambiar password"

            '***************************************
            'Load Alarm Form Controls
            '***************************************

            Alarm_btn_AlarmSet = "Ajuste de alarmas"
            ' The Spanish branch gives Alarm_grp_AlarmConfig the same text as Alarm_btn_AlarmSet,
            ' where English uses two different captions.
            Alarm_grp_AlarmConfig = "Ajuste de alarmas"
            Alarm_tab_CH0_4 = "Canal 0-4"
            Alarm_lbl_StopType = "Tipo de paro"
            Alarm_lbl_Capacity = "Capacidad:"
            Alarm_lbl_CCM = "CCM:"
            Alarm_lbl_HISetpoint = "Setpoint alto:"
            Alarm_lbl_LOSetpoint = "Set point bajo:"
            Alarm_lbl_Reverse = "Inverso:"
            Alarm_lbl_HIEnv = "Cubierta alta:"
            Alarm_lbl_LOEnv = "Cubierta Baja:"
            Alarm_tab_CH5_9 = "Canal 5-9"
            Alarm_btn_Bypassed = "Anulado"
            Alarm_btn_Active = "Activo"
            Alarm_btn_Immediate = "Inmediato"
            Alarm_btn_Top = "Superior"

            '***************************************
            'Load Communication Form Controls
            '***************************************

            Com_btn_ComNet = "Comunicaciones / Network"
            Com_grp_ComNet = "Comunicacion / Network"
            ' The Spanish branch assigns English text here, and it differs from the English
            ' branch's own text for Com_grp_ComSettings.
            Com_grp_ComSettings = "Tonnage Monitor"
            Com_grp_AvlComPort = "Puertos de comunicacion disponibles"
            Com_btn_FindSLIM = "Encontrar Dispositivo"
            Com_lbl_AvlComPort = "Puertos com disponibles"
            Com_lbl_ComStop = "Comunicaciones deben detenerse para cambiar puertos."
            Com_grp_OPC = "OPC"
            Com_chk_EnableOPC = "Abilitar OPC"
            Com_lbl_ServerName = "Nombre de servidor:"
            Com_lbl_ServerIP = "IP de servidor:"
            Com_lbl_JobTag = "Etiqueta de trabajo:"
            Com_lbl_LoginTag = "Etiqueta de entrar:"
            ' Com_grp_SlimBaudSet is English text in this branch too.
            Com_grp_SlimBaudSet = "Device Baud Settings"
            Com_grp_Port1 = "Puerto 1"
            Com_lbl_SlimAddress = "Direccion de Dispositivo:"
            Com_grp_Port2 = "Puerto 2"
            Com_grp_Port3 = "Puerto 3"
            ' The Spanish network heading and checkbox refer to a network, like the Chinese
            ' branch, not to the remote log named in the English branch.
            Com_grp_Network = "Network"
            Com_chk_EnableNet = "Activar Network"
            Com_lbl_ServerIP = "IP de servidor:"
            Com_lbl_Path = "Ruta:"
            Com_btn_Browse = "Buscar/ importar"
            Com_lbl_DBUser = "Nombre de usuario DB:"
            Com_lbl_DBPass = "Password DB:"
            Com_lbl_PressName = "Nombre de prensa:"
            Com_btn_TestDB = "Prueba de coneccion DB"
            Com_lbl_PromptForEnet = "Solicitud de configuración de conexión al inicio"

            '***************************************
            'Load Calibration Form Controls
            '***************************************

            Cal_btn_Calibration = "Calilbracion"
            Cal_grp_Calibration = "Calilbracion"
            Cal_lbl_Tonnage = "Canal de tonelaje"
            Cal_lbl_LoadCell = "Celdas de carga"
            Cal_lbl_NewGain = "Ganancia deseada"
            Cal_lbl_PPT = "Puntos por tonelada"
            ' This reuses the PPT abbreviation spelled out by Cal_lbl_PPT on the line above, as
            ' the English branch does.
            Cal_btn_AcceptGain = "Aplicar PPT"
            ' The Spanish branch assigns the English text here.
            Cal_btn_ResetFactory = "Reset to Factory"

            '***************************************
            'Load Configuration Form Controls
            '***************************************

            Config_btn_Apply = "Aplicacion"
            Config_btn_Cancel = "Cancelar"
            ' Spelled without the tilde to match the "Espanol" key exactly. A setting such as
            ' "Español" is a different string and would fall back to English.
            Config_cb_Language = "Espanol"

            '***************************************
            'Load Job Form Controls
            '***************************************

            Job_lbl_LoadCreateJob = "Caga/Crear tarea"
            Job_tab_Load = "Carga existente en tarea"
            Job_tab_Edit = "editar tarea existente"
            Job_tab_SetpointsOut = "Set points (Exterior)"
            Job_lbl_JobNumber = "Numero de trabajo:"
            Job_lbl_JobName = "Nombre del trabajo:"
            ' Job_lbl_JobDescription is English text in this branch too.
            Job_lbl_JobDescription = "Job Description:"
            Job_lbl_Channel0 = "Canal 0"
            Job_lbl_Channel1 = "Canal 1"
            Job_lbl_Channel2 = "Canal 2"
            Job_lbl_Channel3 = "Canal 3"
            Job_lbl_Channel4 = "Canal 4"
            Job_tab_EnvOuter = "Env. (Exterior)"
            Job_lbl_Zone1 = "Zona 1"
            Job_lbl_Zone2 = "Zona 2"
            Job_lbl_Zone3 = "Zona 3"
            Job_lbl_Zone4 = "Zona 4"
            Job_lbl_Zone5 = "Zona 5"
            Job_lbl_Position = "Posicion"
            Job_tab_SetpointsIn = "Set points (Interior)"
            Job_lbl_Channel5 = "Canal 5"
            Job_lbl_Channel6 = "Canal 6"
            Job_lbl_Channel7 = "Canal 7"
            Job_lbl_Channel8 = "Canal 8"
            Job_lbl_Channel9 = "Canal 9"
            Job_tab_EnvInner = "Env. (Interior)"
            Job_tab_CreateJob = "Crear nueva tarea"
            Job_tab_DeleteJob = "Borrar tarea existente"
            Job_lbl_SaveJob = "Salvar ajustes de tarea"
            Job_lbl_Delete = "Borrar tarea"
            Job_tab_Setpoints = "Set points"
            Job_tab_Env = "Env."

            '***************************************
            'Load Alpha Numeric Form Controls
            '***************************************

            Alpha_btn_Backspace = "Reatoceder"
            ' Alpha_btn_Enter and Alpha_rd_Master read the same in all three branches.
            Alpha_btn_Enter = "Enter"
            Alpha_btn_Clr = "Limpiar"
            Alpha_btn_CAP = "Mayusculas"
            Alpha_btn_Space = "Espacio"
            Alpha_rd_Master = "Master"
            Alpha_rd_Setup = "Ajuste"
            Alpha_rd_Operator = "Operador"

        ElseIf Language = "中文（简体）" Then

            '***************************************
            'Load Messages
            '***************************************

            StatBar_lbl_NoFaults = "无故障显示"
            ' Keep this branch's variable list in step with the English branch. A variable missing
            ' here goes on showing whichever language was loaded before.
            StatBar_lbl_CommError = "通信故障"
            StatBar_lbl_ResolverAlarm = "解析器警报"
            StatBar_lbl_ViewerMode = "查看器模式"

            '***************************************
            'Load Main Form Controls
            '***************************************

            Main_btn_Tonnage = "吨位"
            ' Main_btn_Signature and Sig_lbl_Signature receive identical text in this branch, as
            ' they do in the Spanish branch.
            Main_btn_Signature = "曲线"
            Main_btn_Statistics = "统计"
            Main_btn_Setpoints = "参数设定"
            Main_btn_Configure = "配置"  'Config
            Main_btn_Login = "登录"
            Main_btn_Logout = "退出"
            ' Chinese labels here end in an ASCII colon, the same character the other branches
            ' use.
            Main_lbl_Job = "工程:"
            Main_lbl_JobName = "工程名:"
            Main_lbl_ResolverAngle = "角度:"
            Main_lbl_SPM = "SPM:"
            ' Under the Chinese setting these four alarm labels show the same English text the
            ' English branch assigns.
            Main_lbl_ReverseAlarm = "Reverse Alarm"
            Main_lbl_LowAlarm = "Low Alarm"
            Main_lbl_CCMAlarm = "CCM Alarm"
            Main_lbl_CapacityAlarm = "Capacity Alarm"
            Main_lbl_HighAlarm = "高吨位报警"

            '***************************************
            'Load Tonnage Form Controls
            '***************************************

            Ton_lbl_Peak = "Normal Peak"
            Ton_btn_SetupMode = "设置模式"
            Ton_btn_LearnMode = "学习模式"
            Ton_btn_RevTonnage = "反向吨位"
            Ton_btn_ZeroDisplay = "清零"
            Ton_btn_ResetMon = "复位"
            ' The Chinese text assigned to Ton_lbl_Outer and Ton_lbl_Inner is repeated inside the
            ' parentheses of the job tabs below. They are separate strings, so rewording one does
            ' not change the others.
            Ton_lbl_Outer = "外滑块"
            Ton_lbl_Inner = "内滑块"

            '***************************************
            'Load Signature Form Controls
            '***************************************
            Sig_lbl_Slide = "Slide"
            Sig_lbl_Views = "显示"
            Sig_btn_All = "全部"
            Sig_btn_Total = "合计"
            Sig_lbl_Signature = "曲线"
            Sig_btn_Monitor = "监控"
            Sig_btn_Alarm = "报警"
            Sig_btn_File = "文档"
            Sig_btn_Save = "保存"
            Sig_btn_Print = "打印"
            Sig_lbl_Envelope = "曲线限位"
            Sig_lbl_Overlay = "覆盖"
            Sig_btn_Open = "打开"
            Sig_btn_Show = "Show"
            Sig_btn_Hide = "隐藏"
            Sig_btn_Signal = "信号"
            Sig_btn_CCM = "CCM"
            Sig_btn_HighEnv = "曲线上限"
            Sig_btn_LowEnv = "曲线下限"
            Sig_lbl_HighEnv = "曲线上限"
            Sig_lbl_LowEnv = "曲线下限"
            Sig_lbl_Deg = "角度值"
            ' From Sig_lbl_Load through Sig_btn_Cancel this branch assigns the English text.
            Sig_lbl_Load = "Load"
            Sig_lbl_Recent = "Recent"
            Sig_lbl_Oldest = "Oldest"
            Sig_btn_Select = "Select"
            Sig_btn_Cancel = "Cancel"

            '***************************************
            'Statistics Form Controls
            '***************************************

            Stat_lbl_HighestLoad = "最高吨位:"
            Stat_lbl_LowestLoad = "最低吨位:"
            Stat_lbl_LastAlarm = "最近报警:"
            Stat_lbl_LastHighAlarm = "最近高位报警:"
            Stat_lbl_LastLowAlarm = "最近低位报警:"
            ' These two statistics captions keep the # prefix. The three after them drop it, so
            ' the Chinese statistics labels do not share one pattern.
            Stat_lbl_NumCapAlarms = "#容量报警:"
            Stat_lbl_NumCCMAlarms = "#CCM报警:"
            Stat_lbl_NumHighAlarms = "高位报警次数:"
            Stat_lbl_NumLowAlarms = "低位报警次数:"
            Stat_lbl_NumRevAlarms = "反向吨位报警次数:"

            '***************************************
            'Load Setpoint Form Controls
            '***************************************

            Setpt_lbl_StdSetpts = "标准设定"
            Setpt_lbl_EnvSetpts = "曲线限位设定"
            Setpt_lbl_HighSetpt = "上限报警值:"
            Setpt_lbl_PeakTonnage = "峰值吨位:"
            Setpt_lbl_Benchmark = "基准吨位:"
            Setpt_lbl_LowSetpt = "下限报警值:"
            ' These two captions use the full-width percent sign, not the ASCII % of the other
            ' branches. A text search for "%" does not find them.
            Setpt_lbl_HighPerct = "上限％:"
            Setpt_lbl_LowPerct = "下限％:"
            Setpt_lbl_RevTonnage = "反向吨位:"
            Setpt_lbl_RevSetpt = "反向吨位报警:"
            Setpt_lbl_Zone = "范围"
            Setpt_lbl_Channel = "通道"
            Setpt_lbl_Position = "角度范围:"
            ' The apply and cancel captions and both AutoSet messages are English text in this
            ' branch.
            Setpt_btn_Apply = "Apply"
            Setpt_btn_Cancel = "Cancel"
            Setpt_lbl_AutoSetMssg1 = "AutoSet is enabled..."
            Setpt_lbl_AutoSetMssg2 = "Setpoints are automatically calculated using % values."

            '***************************************
            'Load Settings Form Controls
            '***************************************

            Settings_btn_Settings = "Settings"
            ' In the Chinese branch's settings section only Settings_lbl_KeepOnTop gets Chinese
            ' text; every other caption here repeats the English branch.
            Settings_grp_SettingsConfig = "TalsaRo Configuration"
            Settings_btn_About = "About"
            Settings_grp_ChanNames = "Channel Names"
            Settings_lbl_ChNum = "Channel #"
            Settings_grp_Permissions = "Permissions"
            Settings_lbl_VirtualKeypad = "Virtual Keypad"
            Settings_lbl_SetupDataEntry = "Setup Personnel Data Entry"
            Settings_lbl_OperDataEntry = "Operator Personnel Reset Alarms"
            Settings_lbl_ResetAlarms = "Reset Alarms Without Password"
            Settings_lbl_ExtJobManage = "External Job and Data Management"
            Settings_lbl_SerialJobLoad = "Remote Job Load"
            Settings_lbl_FullScreen = "Full Screen Mode"
            Settings_lbl_KeepOnTop = "保持在最前"
            Settings_lbl_AlarmLogging = "Data and Alarm Logging"
            Settings_lbl_ExitWoutPass = "Enable Exit Without Password"
            Settings_grp_PressNames = "Press Name"
            Settings_lbl_Name = "Name:"
            Settings_grp_SlideNames = "Slide Names"
            Settings_lbl_Outer = "Outer:"
            Settings_lbl_Inner = "Inner:"
            Settings_grp_SigAnalysis = "Signature Analysis"
            Settings_lbl_AutoHHSave = "Automatic HardHit Save"
            Settings_lbl_LimitSigs = "Limit Signatures To:"
            Settings_lbl_AutoSigSave = "Automatic Signature Save"
            Settings_lbl_ShowSetptMarkers = "Show Setpoint Markers on Graph"
            Settings_grp_ExtAppHotkey = "External Application Hotkey"
            Settings_lbl_ExtApp = "External App"
            Settings_lbl_Label = "Label:"
            Settings_lbl_AppName = "App Name:"
            Settings_lbl_Service = "Service:"
            Settings_lbl_AppPath = "Application Path:"
            Settings_btn_Browse = "Browse"

            '***************************************
            'Load Hardware / Trigger Form Controls
            '***************************************

            HW_btn_HardwareTrig = "Hardware / Trigger"
            ' This whole hardware section assigns the same strings as the English branch.
            HW_grp_HardwareConfig = "Hardware Configuration"
            HW_grp_TonnageMode = "Tonnage Mode"
            HW_btn_Standard = "Standard"
            HW_btn_1stLevel = "First Level"
            HW_btn_STI = "STI"
            HW_btn_TFP = "TFP"
            HW_grp_HWConfig = "Hardware Configuration"
            HW_grp_Channels = "Channels"
            HW_grp_DP = "DP (Decimal Point)"
            HW_grp_CaptureSettings = "Capture Settings (First Level and STI)"
            HW_lbl_Position = "Position:"
            HW_lbl_Time = "Time:"
            HW_grp_Autoset = "Autoset"
            HW_lbl_EnableAutoset = "Enable Autoset"
            HW_lbl_PerctCap = "% Capacity"
            HW_lbl_PerctBench = "% Benchmark"
            HW_grp_Enveloping = "Enveloping"
            HW_lbl_EnableEnv = "Enable Enveloping"
            HW_grp_TonFilter = "Tonnage Filter"
            HW_lbl_TonFilterNormal = "Normal"
            HW_lbl_TonFilterMedium = "Medium"
            HW_lbl_TonFilterNone = "None"
            HW_grp_JobSettings = "Job Settings"
            HW_lbl_LookupID = "Lookup ID:"
            HW_lbl_Save = "Save:"
            HW_lbl_Level = "Level:"
            HW_grp_Trigger = "Trigger"
            HW_btn_Threshold = "Threshold"
            HW_btn_Resolver = "Resolver"
            HW_btn_Probe = "Probe"
            HW_btn_Encoder = "Encoder"
            HW_btn_GrayCode = "Gray Code"
            HW_grp_Threshold = "Threshold"
            HW_lbl_Threshold = "Threshold:"
            HW_grp_Resolver = "Resolver"
            HW_lbl_Angle = "Angle:"
            HW_lbl_Offset = "Offset:"
            HW_grp_Capacity = "Capacity"
            HW_btn_ChangePass = "Change Password"

            '***************************************
            'Load Alarm Form Controls
            '***************************************

            Alarm_btn_AlarmSet = "Alarm Settings"
            ' The alarm section in this branch assigns the same strings as the English branch.
            Alarm_grp_AlarmConfig = "Alarm Configuration"
            Alarm_tab_CH0_4 = "Channel 0-4"
            Alarm_lbl_StopType = "Stop Type"
            Alarm_lbl_Capacity = "Capacity:"
            Alarm_lbl_CCM = "CCM:"
            Alarm_lbl_HISetpoint = "High Setpoint:"
            Alarm_lbl_LOSetpoint = "Low Setpoint:"
            Alarm_lbl_Reverse = "Reverse:"
            Alarm_lbl_HIEnv = "High Envelope:"
            Alarm_lbl_LOEnv = "Low Envelope:"
            Alarm_tab_CH5_9 = "Channel 5-9"
            Alarm_btn_Bypassed = "Bypassed"
            Alarm_btn_Active = "Active"
            Alarm_btn_Immediate = "Immediate"
            Alarm_btn_Top = "Top"

            '***************************************
            'Load Communication Form Controls
            '***************************************

            Com_btn_ComNet = "Comms / Network"
            ' The communication section matches the English branch except for the two network
            ' captions.
            Com_grp_ComNet = "Communication / Network"
            Com_grp_ComSettings = "Device Comport Settings"
            Com_grp_AvlComPort = "Available Communication Ports"
            Com_btn_FindSLIM = "Find Device"
            Com_lbl_AvlComPort = "Available Com Ports"
            Com_lbl_ComStop = "Communication Must Be Stopped To Change Ports"
            Com_grp_OPC = "OPC"
            Com_chk_EnableOPC = "Enable OPC"
            Com_lbl_ServerName = "Server Name:"
            Com_lbl_ServerIP = "Server IP:"
            Com_lbl_JobTag = "Job Tag:"
            Com_lbl_LoginTag = "Login Tag:"
            Com_grp_SlimBaudSet = "Device Baud Settings"
            Com_grp_Port1 = "Port #1"
            Com_lbl_SlimAddress = "Comm Address:"
            Com_grp_Port2 = "Port #2"
            Com_grp_Port3 = "Port #3"
            ' These two captions follow the network wording, not the English branch's remote-log
            ' heading.
            Com_grp_Network = "Network"
            Com_chk_EnableNet = "Enable Network"
            Com_lbl_ServerIP = "Server IP:"
            Com_lbl_Path = "Path:"
            Com_btn_Browse = "Browse"
            Com_lbl_DBUser = "DB Username:"
            Com_lbl_DBPass = "DB Password:"
            Com_lbl_PressName = "Press Name:"
            Com_btn_TestDB = "Test DB Connection"
            Com_lbl_PromptForEnet = "Prompt for connection settings at startup"

            '***************************************
            'Load Calibration Form Controls
            '***************************************

            Cal_btn_Calibration = "Calibration"
            ' The calibration captions in this branch are the same strings as in the English
            ' branch.
            Cal_grp_Calibration = "Calibration"
            Cal_lbl_Tonnage = "Channel Tonnage"
            Cal_lbl_LoadCell = "Load Cells"
            Cal_lbl_NewGain = "Desired Gain"
            Cal_lbl_PPT = "Points Per Ton"
            Cal_btn_AcceptGain = "Apply PPT"
            Cal_btn_ResetFactory = "Reset to Factory"

            '***************************************
            'Load Configuration Form Controls
            '***************************************

            Config_btn_Apply = "Apply"
            ' Config_btn_Apply and Config_btn_Cancel are English text in this branch.
            Config_btn_Cancel = "Cancel"
            ' Uses the same full-width parentheses as the ElseIf key. A spelling with ASCII
            ' parentheses is a different string and would fall back to English.
            Config_cb_Language = "中文（简体）"
            '***************************************
            'Load Job Form Controls
            '***************************************

            Job_lbl_LoadCreateJob = "Load / Create Jobs"
            Job_tab_Load = "Load Existing Job"
            Job_tab_Edit = "Edit Existing Job"
            ' These tab captions use ASCII parentheses preceded by a space. This differs from the
            ' full-width parentheses in the language key, so changing them has no effect on
            ' language matching.
            Job_tab_SetpointsOut = "报警设定值 (外滑块)"
            Job_lbl_JobNumber = "Job Number:"
            Job_lbl_JobName = "Job Name:"
            Job_lbl_JobDescription = "Job Description:"
            Job_lbl_Channel0 = "通道0"
            Job_lbl_Channel1 = "通道1"
            Job_lbl_Channel2 = "通道2"
            Job_lbl_Channel3 = "通道3"
            Job_lbl_Channel4 = "通道4"
            Job_tab_EnvOuter = "区域设置 (外滑块)"
            ' In this branch the zone and channel digits follow the word with no space between
            ' them.
            Job_lbl_Zone1 = "区域1"
            Job_lbl_Zone2 = "区域2"
            Job_lbl_Zone3 = "区域3"
            Job_lbl_Zone4 = "区域4"
            Job_lbl_Zone5 = "区域5"
            Job_lbl_Position = "位置"
            Job_tab_SetpointsIn = "报警设定值 (内滑块)"
            Job_lbl_Channel5 = "通道5"
            Job_lbl_Channel6 = "通道6"
            Job_lbl_Channel7 = "通道7"
            Job_lbl_Channel8 = "通道8"
            Job_lbl_Channel9 = "通道9"
            Job_tab_EnvInner = "区域设置 (内滑块)"
            Job_tab_CreateJob = "Create New Job"
            Job_tab_DeleteJob = "Delete Existing Job"
            Job_lbl_SaveJob = "Save Job Settings"
            Job_lbl_Delete = "Delete Job"
            ' These two captions equal the text before the parentheses in the outer and inner tab
            ' captions above. Keep them in step when rewording.
            Job_tab_Setpoints = "报警设定值"
            Job_tab_Env = "区域设置"

            '***************************************
            'Load Alpha Numeric Form Controls
            '***************************************

            Alpha_btn_Backspace = "Backspace"
            ' The Chinese branch assigns the English branch's text to every caption in this final
            ' section.
            Alpha_btn_Enter = "Enter"
            Alpha_btn_Clr = "Clear"
            Alpha_btn_CAP = "Caps"
            Alpha_btn_Space = "Space"
            Alpha_rd_Master = "Master"
            Alpha_rd_Setup = "Setup"
            Alpha_rd_Operator = "Operator"
        End If
    End Sub


End Module

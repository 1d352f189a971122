Partial Class Configure
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnCalibrate = New System.Windows.Forms.Button()
        Me.btnAlarm = New System.Windows.Forms.Button()
        Me.btnSoftware = New System.Windows.Forms.Button()
        Me.grpSettings = New System.Windows.Forms.GroupBox()
        Me.btnChangePass = New System.Windows.Forms.Button()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtClientW = New System.Windows.Forms.TextBox()
        Me.txtClientH = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtWidth = New System.Windows.Forms.TextBox()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.btnAbout = New System.Windows.Forms.Button()
        Me.tabCtlSettings = New System.Windows.Forms.TabControl()
        Me.tabPgNames = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtChannel9_Label = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtChannel8_Label = New System.Windows.Forms.TextBox()
        Me.txtChannel5_Label = New System.Windows.Forms.TextBox()
        Me.txtChannel7_Label = New System.Windows.Forms.TextBox()
        Me.txtChannel6_Label = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtChannel0_Label = New System.Windows.Forms.TextBox()
        Me.txtChannel1_Label = New System.Windows.Forms.TextBox()
        Me.txtChannel2_Label = New System.Windows.Forms.TextBox()
        Me.txtChannel3_Label = New System.Windows.Forms.TextBox()
        Me.txtChannel4_Label = New System.Windows.Forms.TextBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtPress_Label = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtSlide_Inner_Label = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtSlide_Outer_Label = New System.Windows.Forms.TextBox()
        Me.tabPgUserPref = New System.Windows.Forms.TabPage()
        Me.gbAppearance = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.rbWinFixed = New System.Windows.Forms.RadioButton()
        Me.rbWinFullScreen = New System.Windows.Forms.RadioButton()
        Me.cbKeepOnTop = New System.Windows.Forms.CheckBox()
        Me.rbWinNormal = New System.Windows.Forms.RadioButton()
        Me.cb_Language = New System.Windows.Forms.ComboBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.chkSerialJob = New System.Windows.Forms.CheckBox()
        Me.chkDataLogging = New System.Windows.Forms.CheckBox()
        Me.chkEnableVirtualKeypad = New System.Windows.Forms.CheckBox()
        Me.chkExternalJob = New System.Windows.Forms.CheckBox()
        Me.txtLogoutMinutes = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.chkSetupDataEntry = New System.Windows.Forms.CheckBox()
        Me.chkExitWoutPwd = New System.Windows.Forms.CheckBox()
        Me.chkOperatorResetAlarms = New System.Windows.Forms.CheckBox()
        Me.chkResetAlarmsPass = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.chkLimitSigs = New System.Windows.Forms.CheckBox()
        Me.chkSetpointMarkers = New System.Windows.Forms.CheckBox()
        Me.chkSaveHardhit = New System.Windows.Forms.CheckBox()
        Me.chkSignatureAnalysis = New System.Windows.Forms.CheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtSigSaveDirectory = New System.Windows.Forms.TextBox()
        Me.btnBrowseSigSave = New System.Windows.Forms.Button()
        Me.txtSigLimit = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.tabPgExtApp = New System.Windows.Forms.TabPage()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.chkExternalApp = New System.Windows.Forms.CheckBox()
        Me.btnBrowseAppPath = New System.Windows.Forms.Button()
        Me.txtService = New System.Windows.Forms.TextBox()
        Me.txtMaximizerApp = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtServiceName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMaximizerLabel = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkExtAppMinimized = New System.Windows.Forms.CheckBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.cbLogin = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.cbSave = New System.Windows.Forms.ComboBox()
        Me.grpCalibration = New System.Windows.Forms.GroupBox()
        Me.gbCalZeroBal = New System.Windows.Forms.GroupBox()
        Me.cbCalVoltage = New System.Windows.Forms.ComboBox()
        Me.btnReinitializeCal = New System.Windows.Forms.Button()
        Me.btnAutozero = New System.Windows.Forms.Button()
        Me.txtAdjustZeroMsg = New System.Windows.Forms.TextBox()
        Me.gbCalDispBalGain = New System.Windows.Forms.GroupBox()
        Me.btnApplyPPT = New System.Windows.Forms.Button()
        Me.tbShuntVal = New System.Windows.Forms.TextBox()
        Me.btnShowBalance = New System.Windows.Forms.Button()
        Me.btnShowGain = New System.Windows.Forms.Button()
        Me.txtShuntOrGainMsg = New System.Windows.Forms.TextBox()
        Me.gbCalCaptTon = New System.Windows.Forms.GroupBox()
        Me.btnCaptureLoad = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.gbCalStyle = New System.Windows.Forms.GroupBox()
        Me.rbCalMethodGain = New System.Windows.Forms.RadioButton()
        Me.rbCalMethodPPT = New System.Windows.Forms.RadioButton()
        Me.GRP_STI = New System.Windows.Forms.GroupBox()
        Me.Cancel_STI = New System.Windows.Forms.Button()
        Me.lbl_STI = New System.Windows.Forms.Label()
        Me.Apply_STI = New System.Windows.Forms.Button()
        Me.STItxt = New System.Windows.Forms.TextBox()
        Me.tbCalNewGainHeading = New System.Windows.Forms.TextBox()
        Me.tbCalGainHeading = New System.Windows.Forms.TextBox()
        Me.tbCalLoadCellHeading = New System.Windows.Forms.TextBox()
        Me.tbCalTonHeading = New System.Windows.Forms.TextBox()
        Me.grpCal_Outer = New System.Windows.Forms.GroupBox()
        Me.lblLR_Cal = New System.Windows.Forms.Label()
        Me.txtRFtonnage = New System.Windows.Forms.TextBox()
        Me.lblRF_Cal = New System.Windows.Forms.Label()
        Me.txtLFtonnage = New System.Windows.Forms.TextBox()
        Me.txtRFGain = New System.Windows.Forms.TextBox()
        Me.txtRRtonnage = New System.Windows.Forms.TextBox()
        Me.NewGainCh4 = New System.Windows.Forms.TextBox()
        Me.lblLF_Cal = New System.Windows.Forms.Label()
        Me.txtLFGain = New System.Windows.Forms.TextBox()
        Me.txtLRtonnage = New System.Windows.Forms.TextBox()
        Me.NewGainCh1 = New System.Windows.Forms.TextBox()
        Me.lblRR_Cal = New System.Windows.Forms.Label()
        Me.txtRRGain = New System.Windows.Forms.TextBox()
        Me.txtLRLoad_Cell = New System.Windows.Forms.TextBox()
        Me.NewGainCh3 = New System.Windows.Forms.TextBox()
        Me.txtRRLoad_Cell = New System.Windows.Forms.TextBox()
        Me.txtLRGain = New System.Windows.Forms.TextBox()
        Me.txtLFLoad_Cell = New System.Windows.Forms.TextBox()
        Me.NewGainCh2 = New System.Windows.Forms.TextBox()
        Me.txtRFLoad_Cell = New System.Windows.Forms.TextBox()
        Me.grpCal_Inner = New System.Windows.Forms.GroupBox()
        Me.txtCH9Gain = New System.Windows.Forms.TextBox()
        Me.lblCH6_Cal = New System.Windows.Forms.Label()
        Me.NewGainCh9 = New System.Windows.Forms.TextBox()
        Me.txtCH6tonnage = New System.Windows.Forms.TextBox()
        Me.txtCH8Gain = New System.Windows.Forms.TextBox()
        Me.txtCH9tonnage = New System.Windows.Forms.TextBox()
        Me.txtCH6Gain = New System.Windows.Forms.TextBox()
        Me.NewGainCh8 = New System.Windows.Forms.TextBox()
        Me.lblCH9_Cal = New System.Windows.Forms.Label()
        Me.txtCH7Gain = New System.Windows.Forms.TextBox()
        Me.txtCH6Load_Cell = New System.Windows.Forms.TextBox()
        Me.NewGainCh6 = New System.Windows.Forms.TextBox()
        Me.txtCH8Load_Cell = New System.Windows.Forms.TextBox()
        Me.NewGainCh7 = New System.Windows.Forms.TextBox()
        Me.txtCH8tonnage = New System.Windows.Forms.TextBox()
        Me.txtCH9Load_Cell = New System.Windows.Forms.TextBox()
        Me.lblCH8_Cal = New System.Windows.Forms.Label()
        Me.txtCH7Load_Cell = New System.Windows.Forms.TextBox()
        Me.txtCH7tonnage = New System.Windows.Forms.TextBox()
        Me.lblCH7_Cal = New System.Windows.Forms.Label()
        Me.btnCheckout = New System.Windows.Forms.Button()
        Me.grpAlarms = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.gbFirmware = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel35 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtFirmware = New System.Windows.Forms.TextBox()
        Me.gbShunt = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel34 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdShunt1M = New System.Windows.Forms.RadioButton()
        Me.rdShunt200K = New System.Windows.Forms.RadioButton()
        Me.gbMonitorModel = New System.Windows.Forms.GroupBox()
        Me.cbMonitorModel = New System.Windows.Forms.ComboBox()
        Me.gbTonFiltering = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel28 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdTonFilterNone = New System.Windows.Forms.RadioButton()
        Me.rdTonFilterNormal = New System.Windows.Forms.RadioButton()
        Me.rdTonFilterMedium = New System.Windows.Forms.RadioButton()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnTFP = New System.Windows.Forms.Button()
        Me.btnStandard = New System.Windows.Forms.Button()
        Me.btnFirstLevel = New System.Windows.Forms.Button()
        Me.btnSTI = New System.Windows.Forms.Button()
        Me.btnServo = New System.Windows.Forms.Button()
        Me.btnMultiStrike = New System.Windows.Forms.Button()
        Me.gbAutoSet = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdAutosetBench = New System.Windows.Forms.RadioButton()
        Me.chkEnableAutoset = New System.Windows.Forms.CheckBox()
        Me.rdAutoSetCap = New System.Windows.Forms.RadioButton()
        Me.GroupBox36 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtCapturePosition = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtCapturTime = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.gbEnveloping = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkEnableEnv = New System.Windows.Forms.CheckBox()
        Me.gbDecPoint = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnDP3 = New System.Windows.Forms.Button()
        Me.btnDP0 = New System.Windows.Forms.Button()
        Me.btnDP2 = New System.Windows.Forms.Button()
        Me.btnDP1 = New System.Windows.Forms.Button()
        Me.gbChannels = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnChannels8 = New System.Windows.Forms.Button()
        Me.btnChannels2 = New System.Windows.Forms.Button()
        Me.btnChannels6 = New System.Windows.Forms.Button()
        Me.btnChannels4 = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.grpCap_Inner = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblCap5 = New System.Windows.Forms.Label()
        Me.txtCap9 = New System.Windows.Forms.TextBox()
        Me.txtCap5 = New System.Windows.Forms.TextBox()
        Me.lblCap6 = New System.Windows.Forms.Label()
        Me.txtCap8 = New System.Windows.Forms.TextBox()
        Me.txtCap7 = New System.Windows.Forms.TextBox()
        Me.lblCap7 = New System.Windows.Forms.Label()
        Me.txtCap6 = New System.Windows.Forms.TextBox()
        Me.lblCap8 = New System.Windows.Forms.Label()
        Me.lblCap9 = New System.Windows.Forms.Label()
        Me.grpCap_Outer = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel15 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblCap0 = New System.Windows.Forms.Label()
        Me.txtCap4 = New System.Windows.Forms.TextBox()
        Me.txtCap0 = New System.Windows.Forms.TextBox()
        Me.lblCap1 = New System.Windows.Forms.Label()
        Me.txtCap3 = New System.Windows.Forms.TextBox()
        Me.txtCap2 = New System.Windows.Forms.TextBox()
        Me.lblCap2 = New System.Windows.Forms.Label()
        Me.txtCap1 = New System.Windows.Forms.TextBox()
        Me.lblCap3 = New System.Windows.Forms.Label()
        Me.lblCap4 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.gbTriggerMethod = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel18 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnGrayCode = New System.Windows.Forms.Button()
        Me.btnThreshold = New System.Windows.Forms.Button()
        Me.btnEncoder = New System.Windows.Forms.Button()
        Me.btnResolver = New System.Windows.Forms.Button()
        Me.btnProbe = New System.Windows.Forms.Button()
        Me.gbResolver = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel17 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblTurnsRatio = New System.Windows.Forms.Label()
        Me.txtOffset = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAngle = New System.Windows.Forms.TextBox()
        Me.txtTurnsRatio = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtDesiredAngle = New System.Windows.Forms.TextBox()
        Me.btnSetAngle = New System.Windows.Forms.Button()
        Me.gbThreshold = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel16 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtThreshold = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.OpenAppDialog = New System.Windows.Forms.OpenFileDialog()
        Me.btnComms = New System.Windows.Forms.Button()
        Me.btnBypass = New System.Windows.Forms.Button()
        Me.grpBypass = New System.Windows.Forms.GroupBox()
        Me.TBCNTRL_Bypass = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnRev4_Byp = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.btnLowS4_Byp = New System.Windows.Forms.Button()
        Me.lblRF = New System.Windows.Forms.Label()
        Me.btnHighS4_Byp = New System.Windows.Forms.Button()
        Me.lblLF = New System.Windows.Forms.Label()
        Me.btnRev3_Byp = New System.Windows.Forms.Button()
        Me.lblRR = New System.Windows.Forms.Label()
        Me.btnLowS3_Byp = New System.Windows.Forms.Button()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblLR = New System.Windows.Forms.Label()
        Me.btnHighEnv4_Byp = New System.Windows.Forms.Button()
        Me.btnRev2_Byp = New System.Windows.Forms.Button()
        Me.btnLowS2_Byp = New System.Windows.Forms.Button()
        Me.btnHighS3_Byp = New System.Windows.Forms.Button()
        Me.btnCCM4_Byp = New System.Windows.Forms.Button()
        Me.btnHighS2_Byp = New System.Windows.Forms.Button()
        Me.btnHighEnv3_Byp = New System.Windows.Forms.Button()
        Me.btnCap4_Byp = New System.Windows.Forms.Button()
        Me.btnHighEnv2_Byp = New System.Windows.Forms.Button()
        Me.btnCCM3_Byp = New System.Windows.Forms.Button()
        Me.btnCap_Stop = New System.Windows.Forms.Button()
        Me.btnCCM2_Byp = New System.Windows.Forms.Button()
        Me.btnCap3_Byp = New System.Windows.Forms.Button()
        Me.btnCCM_Stop = New System.Windows.Forms.Button()
        Me.btnCap2_Byp = New System.Windows.Forms.Button()
        Me.btnHighS_Stop = New System.Windows.Forms.Button()
        Me.btnHighEnv1_Byp = New System.Windows.Forms.Button()
        Me.btnRev1_Byp = New System.Windows.Forms.Button()
        Me.btnLowS1_Byp = New System.Windows.Forms.Button()
        Me.btnHighS1_Byp = New System.Windows.Forms.Button()
        Me.btnCCM1_Byp = New System.Windows.Forms.Button()
        Me.btnCap1_Byp = New System.Windows.Forms.Button()
        Me.btnLowS_Stop = New System.Windows.Forms.Button()
        Me.btnReverse_Stop = New System.Windows.Forms.Button()
        Me.btnHighEnv_Stop = New System.Windows.Forms.Button()
        Me.btnLowEnv_Stop = New System.Windows.Forms.Button()
        Me.lblAlmCapOuter = New System.Windows.Forms.Label()
        Me.btnLowEnv4_Byp = New System.Windows.Forms.Button()
        Me.lblAlmCCMOuter = New System.Windows.Forms.Label()
        Me.btnLowEnv3_Byp = New System.Windows.Forms.Button()
        Me.lblAlmHiSPOuter = New System.Windows.Forms.Label()
        Me.btnLowEnv2_Byp = New System.Windows.Forms.Button()
        Me.lblAlmLoSPOuter = New System.Windows.Forms.Label()
        Me.btnLowEnv1_Byp = New System.Windows.Forms.Button()
        Me.lblAlmRevOuter = New System.Windows.Forms.Label()
        Me.btnLowEnv0_Byp = New System.Windows.Forms.Button()
        Me.btnHighEnv0_Byp = New System.Windows.Forms.Button()
        Me.btnRev0_Byp = New System.Windows.Forms.Button()
        Me.btnLowS0_Byp = New System.Windows.Forms.Button()
        Me.btnHighS0_Byp = New System.Windows.Forms.Button()
        Me.btnCCM0_Byp = New System.Windows.Forms.Button()
        Me.btnCap0_Byp = New System.Windows.Forms.Button()
        Me.lblAlmHiEnvOuter = New System.Windows.Forms.Label()
        Me.lblAlmLoEnvOuter = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnRev9_Byp = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.btnLowS9_Byp = New System.Windows.Forms.Button()
        Me.lblCH9 = New System.Windows.Forms.Label()
        Me.btnHighS9_Byp = New System.Windows.Forms.Button()
        Me.lblCH8 = New System.Windows.Forms.Label()
        Me.btnRev8_Byp = New System.Windows.Forms.Button()
        Me.lblCH7 = New System.Windows.Forms.Label()
        Me.btnLowS8_Byp = New System.Windows.Forms.Button()
        Me.lblCH5 = New System.Windows.Forms.Label()
        Me.lblCH6 = New System.Windows.Forms.Label()
        Me.btnHighEnv9_Byp = New System.Windows.Forms.Button()
        Me.btnRev7_Byp = New System.Windows.Forms.Button()
        Me.btnLowS7_Byp = New System.Windows.Forms.Button()
        Me.btnHighS8_Byp = New System.Windows.Forms.Button()
        Me.btnCCM9_Byp = New System.Windows.Forms.Button()
        Me.btnHighS7_Byp = New System.Windows.Forms.Button()
        Me.btnHighEnv8_Byp = New System.Windows.Forms.Button()
        Me.btnCap9_Byp = New System.Windows.Forms.Button()
        Me.btnHighEnv7_Byp = New System.Windows.Forms.Button()
        Me.btnCCM8_Byp = New System.Windows.Forms.Button()
        Me.btnCap_Stop_CH59 = New System.Windows.Forms.Button()
        Me.btnCCM7_Byp = New System.Windows.Forms.Button()
        Me.btnCap8_Byp = New System.Windows.Forms.Button()
        Me.btnCCM_Stop_CH59 = New System.Windows.Forms.Button()
        Me.btnCap7_Byp = New System.Windows.Forms.Button()
        Me.btnHighS_Stop_CH59 = New System.Windows.Forms.Button()
        Me.btnHighEnv6_Byp = New System.Windows.Forms.Button()
        Me.btnRev6_Byp = New System.Windows.Forms.Button()
        Me.btnLowS6_Byp = New System.Windows.Forms.Button()
        Me.btnHighS6_Byp = New System.Windows.Forms.Button()
        Me.btnCCM6_Byp = New System.Windows.Forms.Button()
        Me.btnCap6_Byp = New System.Windows.Forms.Button()
        Me.btnLowS_Stop_CH59 = New System.Windows.Forms.Button()
        Me.btnReverse_Stop_CH59 = New System.Windows.Forms.Button()
        Me.btnHighEnv_Stop_CH59 = New System.Windows.Forms.Button()
        Me.btnLowEnv_Stop_CH59 = New System.Windows.Forms.Button()
        Me.lblAlmCapInner = New System.Windows.Forms.Label()
        Me.btnLowEnv9_Byp = New System.Windows.Forms.Button()
        Me.lblAlmCCMInner = New System.Windows.Forms.Label()
        Me.btnLowEnv8_Byp = New System.Windows.Forms.Button()
        Me.lblAlmHiSPInner = New System.Windows.Forms.Label()
        Me.btnLowEnv7_Byp = New System.Windows.Forms.Button()
        Me.lblAlmLoSPInner = New System.Windows.Forms.Label()
        Me.btnLowEnv6_Byp = New System.Windows.Forms.Button()
        Me.lblAlmRevInner = New System.Windows.Forms.Label()
        Me.btnLowEnv5_Byp = New System.Windows.Forms.Button()
        Me.btnHighEnv5_Byp = New System.Windows.Forms.Button()
        Me.btnRev5_Byp = New System.Windows.Forms.Button()
        Me.btnLowS5_Byp = New System.Windows.Forms.Button()
        Me.btnHighS5_Byp = New System.Windows.Forms.Button()
        Me.btnCCM5_Byp = New System.Windows.Forms.Button()
        Me.btnCap5_Byp = New System.Windows.Forms.Button()
        Me.lblAlmHiEnvInner = New System.Windows.Forms.Label()
        Me.lblAlmLoEnvInner = New System.Windows.Forms.Label()
        Me.grpComms = New System.Windows.Forms.GroupBox()
        Me.CommNetTabCtrl = New System.Windows.Forms.TabControl()
        Me.tabCommCommon = New System.Windows.Forms.TabPage()
        Me.gbAddress = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel20 = New System.Windows.Forms.TableLayoutPanel()
        Me.AddressOfSlimtxt = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel19 = New System.Windows.Forms.TableLayoutPanel()
        Me.rbCommModeSerial = New System.Windows.Forms.RadioButton()
        Me.rbCommModeEnet = New System.Windows.Forms.RadioButton()
        Me.rbCommModeNone = New System.Windows.Forms.RadioButton()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel22 = New System.Windows.Forms.TableLayoutPanel()
        Me.chkNetwork = New System.Windows.Forms.CheckBox()
        Me.txtNetwork_Pressname = New System.Windows.Forms.TextBox()
        Me.btnNetwork_TestConnection = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtNetwork_DBPassword = New System.Windows.Forms.TextBox()
        Me.txtNetwork_IP = New System.Windows.Forms.TextBox()
        Me.txtNetwork_DBUsername = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtNetwork_Pathname = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblNetwork_Status = New System.Windows.Forms.Label()
        Me.btnBrowseNetworkFolder = New System.Windows.Forms.Button()
        Me.tabCommTCP = New System.Windows.Forms.TabPage()
        Me.gbPNTCPsettings = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel27 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtPNTCPport = New System.Windows.Forms.TextBox()
        Me.btnPNTCPupdate = New System.Windows.Forms.Button()
        Me.gbTCPIPsettings = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel23 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnGatewayAddr = New System.Windows.Forms.Button()
        Me.btnRemoteSubnet = New System.Windows.Forms.Button()
        Me.txtSlimIP_Oct4 = New System.Windows.Forms.TextBox()
        Me.txtSlimIP_Oct3 = New System.Windows.Forms.TextBox()
        Me.txtSlimIP_Oct2 = New System.Windows.Forms.TextBox()
        Me.chkPromptForEnet = New System.Windows.Forms.CheckBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.btnTCPupdate = New System.Windows.Forms.Button()
        Me.txtTCPport = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.btnTCPconnect = New System.Windows.Forms.Button()
        Me.lblTCP_Status = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.btnFindAddrTCP = New System.Windows.Forms.Button()
        Me.lblFindStatus = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtSlimIP_Oct1 = New System.Windows.Forms.TextBox()
        Me.txtSubMsk_Oct1 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtSubMsk_Oct2 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtSubMsk_Oct3 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtSubMsk_Oct4 = New System.Windows.Forms.TextBox()
        Me.txtGateway_Oct1 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtGateway_Oct2 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtGateway_Oct3 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtGateway_Oct4 = New System.Windows.Forms.TextBox()
        Me.txtRemoteIPAddr = New System.Windows.Forms.TextBox()
        Me.txtRemoteSubnet = New System.Windows.Forms.TextBox()
        Me.txtGatewayAddr = New System.Windows.Forms.TextBox()
        Me.btnRemoteIPAddr = New System.Windows.Forms.Button()
        Me.tabCommSerial = New System.Windows.Forms.TabPage()
        Me.gbComportSettings = New System.Windows.Forms.GroupBox()
        Me.GroupBox38 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel24 = New System.Windows.Forms.TableLayoutPanel()
        Me.ProgressBarSearch = New System.Windows.Forms.ProgressBar()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Comstartbutton = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.gbBaudSettings = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel31 = New System.Windows.Forms.TableLayoutPanel()
        Me.gbSerialPort3 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel33 = New System.Windows.Forms.TableLayoutPanel()
        Me.Port338400 = New System.Windows.Forms.RadioButton()
        Me.Port57600 = New System.Windows.Forms.RadioButton()
        Me.Port3115 = New System.Windows.Forms.RadioButton()
        Me.Port3230 = New System.Windows.Forms.RadioButton()
        Me.Port3460 = New System.Windows.Forms.RadioButton()
        Me.gbSerialPort2 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel32 = New System.Windows.Forms.TableLayoutPanel()
        Me.Port29600 = New System.Windows.Forms.RadioButton()
        Me.Port238400 = New System.Windows.Forms.RadioButton()
        Me.Port276800 = New System.Windows.Forms.RadioButton()
        Me.Port2115 = New System.Windows.Forms.RadioButton()
        Me.Port2230 = New System.Windows.Forms.RadioButton()
        Me.gbSerialPort1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel25 = New System.Windows.Forms.TableLayoutPanel()
        Me.Radio460 = New System.Windows.Forms.RadioButton()
        Me.Radio230 = New System.Windows.Forms.RadioButton()
        Me.Radio115 = New System.Windows.Forms.RadioButton()
        Me.Radio38400 = New System.Windows.Forms.RadioButton()
        Me.Radio9600 = New System.Windows.Forms.RadioButton()
        Me.Radio57600 = New System.Windows.Forms.RadioButton()
        Me.tabCommPLC = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel21 = New System.Windows.Forms.TableLayoutPanel()
        Me.chkOPC = New System.Windows.Forms.CheckBox()
        Me.lblOPC_LoginValue = New System.Windows.Forms.Label()
        Me.txtOPC_ServerIP = New System.Windows.Forms.TextBox()
        Me.txtOPC_LoginTag = New System.Windows.Forms.TextBox()
        Me.lblOPC_JobValue = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtOPC_ServerName = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtOPC_JobTag = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.lblOPCStatus = New System.Windows.Forms.Label()
        Me.gbPLCconfig = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel26 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblPLCMssg2 = New System.Windows.Forms.Label()
        Me.chkEnablePLC = New System.Windows.Forms.CheckBox()
        Me.lblPLCMssg = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.lblPLCstatus = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.cbPLCDeviceNo = New System.Windows.Forms.ComboBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.rbFullPLCcomms = New System.Windows.Forms.RadioButton()
        Me.rbPartialPLCcomms = New System.Windows.Forms.RadioButton()
        Me.txtPLCIP_Oct1 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtPLCIP_Oct2 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txtPLCIP_Oct3 = New System.Windows.Forms.TextBox()
        Me.txtPLCIP_Oct4 = New System.Windows.Forms.TextBox()
        Me.btnPLCupdate = New System.Windows.Forms.Button()
        Me.txtPLCIPAddr = New System.Windows.Forms.TextBox()
        Me.btnPLCIPAddr = New System.Windows.Forms.Button()
        Me.tabCommBT = New System.Windows.Forms.TabPage()
        Me.txtBTnotEnabled = New System.Windows.Forms.TextBox()
        Me.gbBTPairing = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel30 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblBTPairStatus = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.btnBTPair = New System.Windows.Forms.Button()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.lblBTtest = New System.Windows.Forms.Label()
        Me.btBTClearDevices = New System.Windows.Forms.Button()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.gbBTDeviceName = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel29 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.lblBTDiscoverAs = New System.Windows.Forms.Label()
        Me.txtDiscoverAs = New System.Windows.Forms.TextBox()
        Me.btnBTDiscoverUpdate = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.FolderBrowserDialog2 = New System.Windows.Forms.FolderBrowserDialog()
        Me.tmrAZError = New System.Windows.Forms.Timer(Me.components)
        Me.grpSettings.SuspendLayout()
        Me.tabCtlSettings.SuspendLayout()
        Me.tabPgNames.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.tabPgUserPref.SuspendLayout()
        Me.gbAppearance.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.tabPgExtApp.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.grpCalibration.SuspendLayout()
        Me.gbCalZeroBal.SuspendLayout()
        Me.gbCalDispBalGain.SuspendLayout()
        Me.gbCalCaptTon.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.gbCalStyle.SuspendLayout()
        Me.GRP_STI.SuspendLayout()
        Me.grpCal_Outer.SuspendLayout()
        Me.grpCal_Inner.SuspendLayout()
        Me.grpAlarms.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.gbFirmware.SuspendLayout()
        Me.TableLayoutPanel35.SuspendLayout()
        Me.gbShunt.SuspendLayout()
        Me.TableLayoutPanel34.SuspendLayout()
        Me.gbMonitorModel.SuspendLayout()
        Me.gbTonFiltering.SuspendLayout()
        Me.TableLayoutPanel28.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.gbAutoSet.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.gbEnveloping.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.gbDecPoint.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.gbChannels.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.grpCap_Inner.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.grpCap_Outer.SuspendLayout()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.gbTriggerMethod.SuspendLayout()
        Me.TableLayoutPanel18.SuspendLayout()
        Me.gbResolver.SuspendLayout()
        Me.TableLayoutPanel17.SuspendLayout()
        Me.gbThreshold.SuspendLayout()
        Me.TableLayoutPanel16.SuspendLayout()
        Me.grpBypass.SuspendLayout()
        Me.TBCNTRL_Bypass.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.grpComms.SuspendLayout()
        Me.CommNetTabCtrl.SuspendLayout()
        Me.tabCommCommon.SuspendLayout()
        Me.gbAddress.SuspendLayout()
        Me.TableLayoutPanel20.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel19.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TableLayoutPanel22.SuspendLayout()
        Me.tabCommTCP.SuspendLayout()
        Me.gbPNTCPsettings.SuspendLayout()
        Me.TableLayoutPanel27.SuspendLayout()
        Me.gbTCPIPsettings.SuspendLayout()
        Me.TableLayoutPanel23.SuspendLayout()
        Me.tabCommSerial.SuspendLayout()
        Me.gbComportSettings.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        Me.TableLayoutPanel24.SuspendLayout()
        Me.gbBaudSettings.SuspendLayout()
        Me.TableLayoutPanel31.SuspendLayout()
        Me.gbSerialPort3.SuspendLayout()
        Me.TableLayoutPanel33.SuspendLayout()
        Me.gbSerialPort2.SuspendLayout()
        Me.TableLayoutPanel32.SuspendLayout()
        Me.gbSerialPort1.SuspendLayout()
        Me.TableLayoutPanel25.SuspendLayout()
        Me.tabCommPLC.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TableLayoutPanel21.SuspendLayout()
        Me.gbPLCconfig.SuspendLayout()
        Me.TableLayoutPanel26.SuspendLayout()
        Me.tabCommBT.SuspendLayout()
        Me.gbBTPairing.SuspendLayout()
        Me.TableLayoutPanel30.SuspendLayout()
        Me.gbBTDeviceName.SuspendLayout()
        Me.TableLayoutPanel29.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCalibrate
        '
        Me.btnCalibrate.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnCalibrate.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalibrate.Location = New System.Drawing.Point(453, 481)
        Me.btnCalibrate.Name = "btnCalibrate"
        Me.btnCalibrate.Size = New System.Drawing.Size(105, 57)
        Me.btnCalibrate.TabIndex = 5
        Me.btnCalibrate.Text = "Calibration"
        Me.btnCalibrate.UseCompatibleTextRendering = True
        Me.btnCalibrate.UseVisualStyleBackColor = False
        '
        'btnAlarm
        '
        Me.btnAlarm.AutoEllipsis = True
        Me.btnAlarm.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnAlarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlarm.Location = New System.Drawing.Point(120, 481)
        Me.btnAlarm.Name = "btnAlarm"
        Me.btnAlarm.Size = New System.Drawing.Size(105, 57)
        Me.btnAlarm.TabIndex = 2
        Me.btnAlarm.Text = "Hardware / Trigger"
        Me.btnAlarm.UseCompatibleTextRendering = True
        Me.btnAlarm.UseVisualStyleBackColor = False
        '
        'btnSoftware
        '
        Me.btnSoftware.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSoftware.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSoftware.Location = New System.Drawing.Point(9, 481)
        Me.btnSoftware.Name = "btnSoftware"
        Me.btnSoftware.Size = New System.Drawing.Size(105, 57)
        Me.btnSoftware.TabIndex = 1
        Me.btnSoftware.Text = "Settings"
        Me.btnSoftware.UseCompatibleTextRendering = True
        Me.btnSoftware.UseVisualStyleBackColor = False
        '
        'grpSettings
        '
        Me.grpSettings.Controls.Add(Me.btnChangePass)
        Me.grpSettings.Controls.Add(Me.Label66)
        Me.grpSettings.Controls.Add(Me.Label67)
        Me.grpSettings.Controls.Add(Me.txtClientW)
        Me.grpSettings.Controls.Add(Me.txtClientH)
        Me.grpSettings.Controls.Add(Me.Label65)
        Me.grpSettings.Controls.Add(Me.Label64)
        Me.grpSettings.Controls.Add(Me.txtWidth)
        Me.grpSettings.Controls.Add(Me.txtHeight)
        Me.grpSettings.Controls.Add(Me.btnAbout)
        Me.grpSettings.Controls.Add(Me.tabCtlSettings)
        Me.grpSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSettings.Location = New System.Drawing.Point(12, 1)
        Me.grpSettings.Name = "grpSettings"
        Me.grpSettings.Size = New System.Drawing.Size(769, 475)
        Me.grpSettings.TabIndex = 27
        Me.grpSettings.TabStop = False
        Me.grpSettings.Text = "Talsaro Configuration"
        '
        'btnChangePass
        '
        Me.btnChangePass.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnChangePass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangePass.Location = New System.Drawing.Point(518, 15)
        Me.btnChangePass.Name = "btnChangePass"
        Me.btnChangePass.Size = New System.Drawing.Size(159, 29)
        Me.btnChangePass.TabIndex = 35
        Me.btnChangePass.Text = "Change Password"
        Me.btnChangePass.UseVisualStyleBackColor = True
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(142, 21)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(53, 17)
        Me.Label66.TabIndex = 34
        Me.Label66.Text = "ClientH"
        Me.Label66.Visible = False
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(14, 21)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(56, 17)
        Me.Label67.TabIndex = 33
        Me.Label67.Text = "ClientW"
        Me.Label67.Visible = False
        '
        'txtClientW
        '
        Me.txtClientW.Location = New System.Drawing.Point(76, 18)
        Me.txtClientW.Name = "txtClientW"
        Me.txtClientW.Size = New System.Drawing.Size(60, 23)
        Me.txtClientW.TabIndex = 32
        Me.txtClientW.Visible = False
        '
        'txtClientH
        '
        Me.txtClientH.Location = New System.Drawing.Point(202, 18)
        Me.txtClientH.Name = "txtClientH"
        Me.txtClientH.Size = New System.Drawing.Size(60, 23)
        Me.txtClientH.TabIndex = 31
        Me.txtClientH.Visible = False
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(374, 21)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(18, 17)
        Me.Label65.TabIndex = 30
        Me.Label65.Text = "H"
        Me.Label65.Visible = False
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(271, 21)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(21, 17)
        Me.Label64.TabIndex = 29
        Me.Label64.Text = "W"
        Me.Label64.Visible = False
        '
        'txtWidth
        '
        Me.txtWidth.Location = New System.Drawing.Point(297, 18)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(60, 23)
        Me.txtWidth.TabIndex = 28
        Me.txtWidth.Visible = False
        '
        'txtHeight
        '
        Me.txtHeight.Location = New System.Drawing.Point(394, 18)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(60, 23)
        Me.txtHeight.TabIndex = 27
        Me.txtHeight.Visible = False
        '
        'btnAbout
        '
        Me.btnAbout.Location = New System.Drawing.Point(683, 15)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(76, 29)
        Me.btnAbout.TabIndex = 6
        Me.btnAbout.Text = "About"
        Me.btnAbout.UseVisualStyleBackColor = True
        '
        'tabCtlSettings
        '
        Me.tabCtlSettings.Controls.Add(Me.tabPgNames)
        Me.tabCtlSettings.Controls.Add(Me.tabPgUserPref)
        Me.tabCtlSettings.Controls.Add(Me.tabPgExtApp)
        Me.tabCtlSettings.Controls.Add(Me.TabPage6)
        Me.tabCtlSettings.Location = New System.Drawing.Point(11, 50)
        Me.tabCtlSettings.Name = "tabCtlSettings"
        Me.tabCtlSettings.SelectedIndex = 0
        Me.tabCtlSettings.Size = New System.Drawing.Size(748, 419)
        Me.tabCtlSettings.TabIndex = 26
        '
        'tabPgNames
        '
        Me.tabPgNames.BackColor = System.Drawing.Color.LightSlateGray
        Me.tabPgNames.Controls.Add(Me.GroupBox4)
        Me.tabPgNames.Controls.Add(Me.GroupBox11)
        Me.tabPgNames.Controls.Add(Me.GroupBox7)
        Me.tabPgNames.Location = New System.Drawing.Point(4, 25)
        Me.tabPgNames.Name = "tabPgNames"
        Me.tabPgNames.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPgNames.Size = New System.Drawing.Size(740, 390)
        Me.tabPgNames.TabIndex = 0
        Me.tabPgNames.Text = "Names"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TableLayoutPanel5)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(727, 214)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Channel Names"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 4
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Label58, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.txtChannel9_Label, 3, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.Label12, 2, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.txtChannel8_Label, 3, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.txtChannel5_Label, 3, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.txtChannel7_Label, 3, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.txtChannel6_Label, 3, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.Label24, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Label33, 2, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.Label20, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.Label34, 2, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.Label21, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.Label35, 2, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.Label22, 0, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.Label36, 2, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.Label23, 0, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.txtChannel0_Label, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.txtChannel1_Label, 1, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.txtChannel2_Label, 1, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.txtChannel3_Label, 1, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.txtChannel4_Label, 1, 5)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 6
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(721, 192)
        Me.TableLayoutPanel5.TabIndex = 29
        '
        'Label58
        '
        Me.Label58.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(33, 5)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(72, 17)
        Me.Label58.TabIndex = 28
        Me.Label58.Text = "Channel #"
        '
        'txtChannel9_Label
        '
        Me.txtChannel9_Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChannel9_Label.Location = New System.Drawing.Point(471, 162)
        Me.txtChannel9_Label.Name = "txtChannel9_Label"
        Me.txtChannel9_Label.Size = New System.Drawing.Size(247, 23)
        Me.txtChannel9_Label.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(380, 35)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(85, 17)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "(Total) CH5:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtChannel8_Label
        '
        Me.txtChannel8_Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChannel8_Label.Location = New System.Drawing.Point(471, 128)
        Me.txtChannel8_Label.Name = "txtChannel8_Label"
        Me.txtChannel8_Label.Size = New System.Drawing.Size(247, 23)
        Me.txtChannel8_Label.TabIndex = 9
        '
        'txtChannel5_Label
        '
        Me.txtChannel5_Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChannel5_Label.Location = New System.Drawing.Point(471, 32)
        Me.txtChannel5_Label.Name = "txtChannel5_Label"
        Me.txtChannel5_Label.Size = New System.Drawing.Size(247, 23)
        Me.txtChannel5_Label.TabIndex = 6
        '
        'txtChannel7_Label
        '
        Me.txtChannel7_Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChannel7_Label.Location = New System.Drawing.Point(471, 96)
        Me.txtChannel7_Label.Name = "txtChannel7_Label"
        Me.txtChannel7_Label.Size = New System.Drawing.Size(247, 23)
        Me.txtChannel7_Label.TabIndex = 8
        '
        'txtChannel6_Label
        '
        Me.txtChannel6_Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChannel6_Label.Location = New System.Drawing.Point(471, 64)
        Me.txtChannel6_Label.Name = "txtChannel6_Label"
        Me.txtChannel6_Label.Size = New System.Drawing.Size(247, 23)
        Me.txtChannel6_Label.TabIndex = 7
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(20, 35)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(85, 17)
        Me.Label24.TabIndex = 17
        Me.Label24.Text = "(Total) CH0:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label33
        '
        Me.Label33.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(426, 165)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(39, 17)
        Me.Label33.TabIndex = 25
        Me.Label33.Text = "CH9:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(66, 67)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(39, 17)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "CH1:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label34
        '
        Me.Label34.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(426, 67)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(39, 17)
        Me.Label34.TabIndex = 19
        Me.Label34.Text = "CH6:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(66, 99)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(39, 17)
        Me.Label21.TabIndex = 11
        Me.Label21.Text = "CH2:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label35
        '
        Me.Label35.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(426, 131)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(39, 17)
        Me.Label35.TabIndex = 23
        Me.Label35.Text = "CH8:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(66, 131)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(39, 17)
        Me.Label22.TabIndex = 13
        Me.Label22.Text = "CH3:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        Call InitializeComponentPart2()
        Call InitializeComponentPart3()
        Call InitializeComponentPart4()
        Call InitializeComponentPart5()
        Call InitializeComponentPart6()
        Call InitializeComponentPart7()
        Call InitializeComponentPart8()

    End Sub
End Class

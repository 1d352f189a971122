' Holds the designer-generated half of a Windows Forms form: its controls, its pens and brushes
' for drawing signature curves, shading and a grid, and many fixed-size arrays and scalars for
' header, curve, scaled and tonnage data. Every array is declared with inclusive VB upper bounds,
' so its sizes are fixed before any code runs. Field initializers run before the constructor body,
' so all pens exist before InitializeComponent is called. Dispose releases the designer container
' and then hands off to the base form.
Imports System.IO
Imports ZenleTro.TalsaRo_Database
Imports MySql.Data.MySqlClient
Imports System.Drawing.Drawing2D
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Signature
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Legend panels and labels appear as separate fields per channel suffix, so each legend row
    ''' can be shown or recoloured on its own.
    ''' </summary>
    Friend WithEvents pnlSigLegendCH8 As Panel
    Friend WithEvents pnlSigLegendCH9 As Panel
    Friend WithEvents lblSigLegendCH6 As Label
    Friend WithEvents lblSigLegendCH7 As Label
    Friend WithEvents lblSigLegendCH8 As Label
    Friend WithEvents lblSigLegendCH9 As Label
    Friend WithEvents pnlSigLegendTitleBar As Panel
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents btnSigLegendHide As Button
    Friend WithEvents Label1 As Label
    ''' <summary>
    ''' WithEvents lets handlers attach to this track bar's events through Handles clauses.
    ''' </summary>
    Friend WithEvents trkBarCursor As System.Windows.Forms.TrackBar

    Private b As Integer
    Private c As Integer
    Private counter_0 As Integer
    Private counter_1 As Integer
    ''' <summary>
    ''' Upper bound 6 gives seven string slots.
    ''' </summary>
    Private time_formated(6) As String
    Private i As Integer

    Private h As Integer

    ''' <summary>
    ''' Upper bound 31 gives 32 integers.
    ''' </summary>
    Private a(31) As Integer

    ''' <summary>
    ''' Ten hex strings, indexed 0 to 9 like the other per-channel arrays.
    ''' </summary>
    Private FileCapacity_Hex(9) As String
    Private Hex_Value(2) As String
    Private Sig_DP_String As String


    Private Sig_From_Monitor As Boolean
    Private Updated_DP As Integer
    'Holds the value of the created date of the sig
    Private sigFileCreatedDate As Date


    ''' <summary>
    ''' Each pen here has width 2, twice the default of 1, so these lines stand out over the grid.
    ''' </summary>
    Dim ThickerWhiteSig As Pen = New Pen(Color.White, 2)
    Dim ThickerBlueSig As Pen = New Pen(Color.Blue, 2)
    Dim ThickerYellowSig As Pen = New Pen(Color.Yellow, 2)
    Dim ThickerInnerSig As Pen = New Pen(Color.MediumPurple, 2)
    Dim ThickerBlackSig As Pen = New Pen(Color.Black, 2)
    ''' <summary>
    ''' Ten slots that start as Nothing; each must be assigned a pen before it is drawn with.
    ''' </summary>
    Dim ThickerSig_All(9) As Pen
    'for the shaded signatures
    Dim shadeEnvPen As Pen = New Pen(Color.FromArgb(10, 125, 125, 255), 10)
    ''' <summary>
    ''' Alpha 10 of 255 makes this about 4% opaque, and width 10 spreads it into a faint band.
    ''' </summary>
    Dim shadeCCMPen As Pen = New Pen(Color.FromArgb(10, 255, 110, 110), 10)
    Dim shadeSetpointPen As Pen = New Pen(Color.FromArgb(10, 255, 255, 125), 10)

    'For the Grid
    Dim FaintGridPen As Pen = New Pen(System.Drawing.Color.FromArgb(35, 150, 150, 150), 1)
    ''' <summary>
    ''' The major grid pen is fully opaque black, unlike the faint pen above it, whose alpha of 35
    ''' makes it about 14% opaque.
    ''' </summary>
    Dim MajorGridPen As Pen = New Pen(System.Drawing.Color.FromKnownColor(KnownColor.Black), 1)


    ''' <summary>
    ''' Brushes.DarkGreen is a shared system brush, so this field must not be disposed.
    ''' </summary>
    Dim graphLabelBrush As Brush = System.Drawing.Brushes.DarkGreen
    ''' <summary>
    ''' DirectoryInfo and the FileInfo array are filled only when code assigns them; until then both
    ''' are Nothing.
    ''' </summary>
    Dim dirinfo As DirectoryInfo
    Dim allFiles() As FileInfo


    Dim iDetail_Degree As Integer

    ''' <summary>
    ''' The integer header has seven entries and the string header has nine.
    ''' </summary>
    Dim iFile_Header(6) As Integer
    Dim sFile_Header(8) As String
    ''' <summary>
    ''' Ten rows by 14 columns, so 140 values.
    ''' </summary>
    Dim iCurve_Header(9, 13) As Integer
    Dim iSaveBenchmark_Header(9, 13) As Integer
    Dim iSetpoints_Raw(9, 3) As Integer


    ''' <summary>
    ''' Each curve array is 10 rows by 285 points, so 2,850 values; index 0 to 284 along the second
    ''' dimension.
    ''' </summary>
    Dim iSignature_Curve(9, 284) As Integer
    Dim iCCM_Curve(9, 284) As Integer
    Dim iHighEnv_Curve(9, 284) As Integer
    Dim iLowEnv_Curve(9, 284) As Integer
    Dim iBenchEnv_Curve(9, 284) As Integer
    Dim iPos_Curve(9, 284) As Integer
    Dim iOverlay_Curve(9, 284) As Integer
    Dim bDrawSignature(8) As Boolean


    Dim bDrawEnvelope As Boolean

    Dim Scaled_Red_Line As Decimal

    Dim xHeight_Factor(3) As Integer
    Dim xWidth_Factor(2) As Integer
    Dim XFactorZoom As Decimal


    ''' <summary>
    ''' Upper bound 20 gives 21 strings; the overlay copy has the same shape so the two can be
    ''' indexed alike.
    ''' </summary>
    Dim sMain_Header(20) As String
    Dim sMain_Header_Overlay(20) As String
    Dim sMain_Header_Setpoints(10, 3) As Integer
    Dim sMain_Header_Setpoints_Overlay(10, 3) As Integer
    ''' <summary>
    ''' 65 by 10 entries, 650 integers in all.
    ''' </summary>
    Dim iSignature_Header(64, 9) As Integer
    Dim iSignature_Header_Overlay(64, 9) As Integer
    ''' <summary>
    ''' 11 by 285 by 7, which is 21,945 integers; the overlay array below has the same shape.
    ''' </summary>
    Dim iSignature(10, 284, 6) As Integer
    ''' <summary>
    ''' Upper bound 1000 gives 1,001 entries, more than the 285 points of the curve arrays.
    ''' </summary>
    Dim iSigTime(1000) As Integer
    Dim iSigTime_Overlay(1000) As Integer
    Dim iDistance_Overlay(1, 284) As Integer
    Dim iOverlay(10, 284, 6) As Integer
    Dim timebased_offset As Short
    Dim timebased_offset_overlay As Short
    Dim Decimal_Place_SWS As String
    Dim SWS_CCM_Starting_Address(1) As Integer
    Dim SWS_Distance_Starting_Address(1) As Integer
    Dim SWS_Signal_Starting_Address(9) As Integer
    Dim SWS_HighEnv_Starting_Address(9) As Integer
    Dim SWS_LowEnv_Starting_Address(9) As Integer
    ''' <summary>
    ''' Two rows of 285 strings, sharing the point count of the curve arrays.
    ''' </summary>
    Dim SWS_DIstance(1, 284) As String

    Dim iDetail_Button As Integer

    Dim sOverlay_Ext As String

    ''' <summary>
    ''' Declared without bounds, so it stays Nothing until a byte array is assigned.
    ''' </summary>
    Dim returnOverlay() As Byte
    Dim bOverlay As Boolean
    Dim Overlay_Capacity_Scale(9) As Decimal
    Dim d As Integer
    Dim iFirst_Data_Address As Integer
    ''' <summary>
    ''' Upper bound 207 gives a 208-byte buffer.
    ''' </summary>
    Dim byFile_Header(207) As Byte
    Dim byHold() As Byte
    Dim byCurve_Header(1, 31) As Byte
    Dim byCurve_Single_Header(31) As Byte
    ''' <summary>
    ''' Two curves, 285 points and two bytes per point, so 1,140 bytes.
    ''' </summary>
    Dim byCurve_Data(1, 284, 1) As Byte
    ''' <summary>
    ''' Upper bound 511 gives 512 bytes.
    ''' </summary>
    Dim byCurve_Single_Data(511) As Byte
    Dim WriteWord As Integer
    Dim Hi_Low_Byte_Return(1) As Integer
    ''' <summary>
    ''' These tonnage arrays are Decimal, while the envelope tonnage arrays further down are
    ''' Integer, so values copied between them are converted.
    ''' </summary>
    Dim iOuterTotalTonnage(284) As Decimal
    Dim iOUterTotalTonnageDetail(284) As Decimal
    Dim iOuterLRTonnage(284) As Decimal
    Dim iOuterRRTonnage(284) As Decimal
    Dim iOuterLFTonnage(284) As Decimal
    Dim iOuterRFTonnage(284) As Decimal

    Dim iOuterOverlayTotalTonnage(284) As Decimal
    Dim iOuterOverlayTotalTonnageDetail(284) As Decimal
    Dim iOuterOverlayLRTonnage(284) As Decimal
    Dim iOuterOverlayRRTonnage(284) As Decimal
    Dim iOuterOverlayLFTonnage(284) As Decimal
    Dim iOuterOverlayRFTonnage(284) As Decimal


    ''' <summary>
    ''' 285 integers each, matching the point count of the curve arrays.
    ''' </summary>
    Dim iCCM_Total(284) As Integer
    Dim iCCM(284) As Integer

    Dim Degree As Integer

    Dim FileInfo As FileInfo

    Dim iOuterHighEnvLRTonnage(284) As Integer
    Dim iOuterHighEnvRRTonnage(284) As Integer
    Dim iOuterHighEnvLFTonnage(284) As Integer
    Dim iOuterHighEnvRFTonnage(284) As Integer
    Dim iOuterLowEnvLRTonnage(284) As Integer
    Dim iOuterLowEnvRRTonnage(284) As Integer
    Dim iOuterLowEnvLFTonnage(284) As Integer
    Dim iOuterLowEnvRFTonnage(284) As Integer


    Dim bEnvelope As Boolean
    Dim bTimeBased As Boolean
    Dim bVer2Sig As Boolean

    Dim FileName As String
    Dim OverlayFileName As String
    Dim SaveFileName As String
    Dim Capacity(9) As Integer
    Dim HiSetpt(9) As Integer
    Dim LoSetpt(9) As Integer
    Dim FileCapacity(9) As Integer
    Dim FileCapacity_Overlay(9) As Integer

    Dim Color_Print As Boolean

    Dim Click_On_PBX As Boolean
    Dim Talsaro_Signature As Boolean
    Dim Talsaro_Old_Format As Boolean
    Dim Talsaro_Overlay_Old_Format As Boolean
    Dim Talsaro_Signature_Overlay As Boolean

    ''' <summary>
    ''' Short limits these to the range -32,768 to 32,767.
    ''' </summary>
    Dim Scale_Factor As Short
    Dim Scale_Factor_Overlay As Short
    Dim Decimal_Place As Integer
    Dim Decimal_Place_Overlay As Integer

    ''' <summary>
    ''' Ten rows with two columns each; the same 10 by 2 shape is used for the other scaled arrays.
    ''' </summary>
    Dim iSignal_Scaled(9, 1) As Integer
    Dim iCCM_Scaled(9, 1) As Integer
    Dim iSetpoints_Scaled(9, 3) As Integer
    Dim iHighEnv_Scaled(9, 1) As Integer
    Dim iLowEnv_Scaled(9, 1) As Integer
    Dim iBenchEnv_Scaled(9, 1) As Integer
    Dim iScaled_Setpoints(1) As Integer
    Dim ScaledDegree As Integer


    ''' <summary>
    ''' Decimal keeps exact base-10 fractions for scaled capacity.
    ''' </summary>
    Dim dScaled_Slide_Capacity(9) As Decimal

    Dim iOverlay_Scaled(9, 1) As Integer

    ''' <summary>
    ''' Decimal fields start at zero until assigned.
    ''' </summary>
    Dim LeftSideZero As Decimal
    Dim LeftSideZeroEnv As Decimal
    Dim RightSideZero As Decimal

    ''' <summary>
    ''' The names pair each Last field with a Current field, giving a previous and a present value
    ''' per curve.
    ''' </summary>
    Dim iCCMScaledRearLast As Integer
    Dim iCCMScaledRearCurrent As Integer
    Dim iCCMScaledFrontLast As Integer
    Dim iCCMScaledFrontCurrent As Integer

    Dim iOuterLRScaledRearLast As Integer
    Dim iOuterLRScaledRearCurrent As Integer
    Dim iOuterRRScaledRearLast As Integer
    Dim iOuterRRScaledRearCurrent As Integer

    Dim iOuterLFScaledFrontLast As Integer
    Dim iOuterLFScaledFrontCurrent As Integer
    Dim iOuterRFScaledFrontLast As Integer
    Dim iOuterRFScaledFrontCurrent As Integer

    Dim iOuterTotalScaledLast As Integer
    Dim iOuterTotalScaledCurrent As Integer

    Dim iOuterHighEnvTotalScaledLast As Integer
    Dim iOuterHighEnvTotalScaledCurrent As Integer

    Dim iOuterLowEnvTotalScaledLast As Integer
    Dim iOuterLowEnvTotalScaledCurrent As Integer

    Dim iOuterHighEnvLast As Integer
    Dim iOuterHighEnvCurrent As Integer

    Dim iOuterLowEnvLast As Integer
    Dim iOuterLowEnvCurrent As Integer

    Dim iOuterHighEnvLRScaledRearLast As Integer
    Dim iOuterHighEnvLRScaledRearCurrent As Integer
    Dim iOuterHighEnvRRScaledRearLast As Integer
    Dim iOuterHighEnvRRScaledRearCurrent As Integer

    Dim iOuterHighEnvLFScaledFrontLast As Integer
    Dim iOuterHighEnvLFScaledFrontCurrent As Integer
    Dim iOuterHighEnvRFScaledFrontLast As Integer
    Dim iOuterHighEnvRFScaledFrontCurrent As Integer

    Dim iOuterLowEnvLRScaledRearLast As Integer
    Dim iOuterLowEnvLRScaledRearCurrent As Integer
    Dim iOuterLowEnvRRScaledRearLast As Integer
    Dim iOuterLowEnvRRScaledRearCurrent As Integer

    Dim iOuterLowEnvLFScaledFrontLast As Integer
    Dim iOuterLowEnvLFScaledFrontCurrent As Integer
    Dim iOuterLowEnvRFScaledFrontLast As Integer
    Dim iOuterLowEnvRFScaledFrontCurrent As Integer

    ''' <summary>
    ''' The bench envelope holds Rear and Front pairs for all four suffixes, where the high and low
    ''' envelopes split them two and two.
    ''' </summary>
    Dim iOuterBenchEnvLRScaledRearLast As Integer
    Dim iOuterBenchEnvRRScaledRearLast As Integer
    Dim iOuterBenchEnvLFScaledRearLast As Integer
    Dim iOuterBenchEnvRFScaledRearLast As Integer

    Dim iOuterBenchEnvLRScaledRearCurrent As Integer
    Dim iOuterBenchEnvRRScaledRearCurrent As Integer
    Dim iOuterBenchEnvLFScaledRearCurrent As Integer
    Dim iOuterBenchEnvRFScaledRearCurrent As Integer


    Dim iOuterBenchEnvLRScaledFrontLast As Integer
    Dim iOuterBenchEnvRRScaledFrontLast As Integer
    Dim iOuterBenchEnvLFScaledFrontLast As Integer
    Dim iOuterBenchEnvRFScaledFrontLast As Integer

    Dim iOuterBenchEnvLRScaledFrontCurrent As Integer
    Dim iOuterBenchEnvRRScaledFrontCurrent As Integer
    Dim iOuterBenchEnvLFScaledFrontCurrent As Integer
    Dim iOuterBenchEnvRFScaledFrontCurrent As Integer

    ''' <summary>
    ''' InitializeComponent must run first so the designer controls exist before any other code
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only disposes the container when called from Dispose rather than a finalizer, and only
        ' if the designer created one.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, so the form's handle and controls are released even when
        ' there is no container.
        MyBase.Dispose(disposing)
    End Sub

End Class

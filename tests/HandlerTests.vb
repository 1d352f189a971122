Imports System.Reflection

''' <summary>
''' Buttons that had no handler: Setpoints Apply and the Signature cursor step, used as a click
''' would use them on the program's own screens.
''' </summary>
Public Class HandlerTests

    Private Shared Function Child(Of T As Form)() As T
        Return Forms.Main.MdiChildren.OfType(Of T)().First()
    End Function

    <Fact>
    Public Sub An_applied_high_setpoint_goes_into_the_setpoint_frame_and_the_job_file()
        StartMain()
        Dim frame As Byte() = OnUi(Function()
                                       Forms.Main.btnSetpoints.Enabled = True ' as after a login
                                       Forms.Main.btnSetpoints.PerformClick()
                                       Dim sp = Child(Of ZenleTro.Setpoints)()
                                       ZenleTro.ColumnIndexer = 4 : ZenleTro.ColumnNumber = 5
                                       ZenleTro.Hardware_DP_Int = 0
                                       For c = 0 To 9 : ZenleTro.map_Capacity(c) = 1000 : Next
                                       ZenleTro.Job_Settings(1) = "Always"
                                       ZenleTro.Job_Setpoints(199) = "HandlerTest"
                                       Directory.CreateDirectory(Path.Combine(ZenleTro.Data_Dir, "Job"))
                                       ZenleTro.Software_Keypad = False
                                       ' A press on the field (ChangeBackcolorYellow) and the typed value.
                                       GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(sp.txtHS_CH0, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
                                       sp.txtHS_CH0.Text = "500"
                                       sp.btnApply.PerformClick()
                                       Assert.True(ZenleTro.bSend_Data)
                                       Forms.Main.Setpoints_Page_Send()
                                       Return CType(GetType(ZenleTro.Main).GetField("bHexBytes", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Forms.Main), Byte())
                                   End Function)

        ' Rows 16 and 17 (5 words each) come first from byte 54, then row 22 column 0: 500 of
        ' 1000 tons is 512 counts.
        Assert.Equal(&H42, CInt(frame(1)))
        Assert.Equal(&H2, CInt(frame(54 + 20)))
        Assert.Equal(&H0, CInt(frame(55 + 20)))
        Assert.Contains("HighSet_0=500", File.ReadAllText(Path.Combine(OnUi(Function() ZenleTro.Data_Dir), "Job", "HandlerTest.dat")))
    End Sub

    <Fact>
    Public Sub Minus10_moves_the_signature_cursor_back_ten_degrees()
        StartMain()
        Dim steps = OnUi(Function()
                             Forms.Main.btnSignature.PerformClick()
                             Dim sig = Child(Of ZenleTro.Signature)()
                             sig.btnDegreePlus10.PerformClick()
                             Dim before = sig.trkBarCursor.Value
                             sig.btnDegreeMinus10.PerformClick()
                             Return {before, sig.trkBarCursor.Value}
                         End Function)

        Assert.Equal(steps(0) - 10, steps(1))
    End Sub
End Class

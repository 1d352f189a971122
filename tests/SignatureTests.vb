Imports System.Drawing
Imports System.Reflection

''' <summary>
''' The Signatures screen: each stroke's signature fetched from the monitor, saved as .sig and
''' CSV through Save (AlphaPad, then the save dialog), opened again through File (the screen
''' pauses), recalled from the monitor's store through Signature_Select, and drawn with the
''' setpoint markers only while "Show Setpoint Markers on Graph" is ticked. CH1's
''' load at the 180-degree cursor (lblLoad_Signal) tells the strokes apart.
''' </summary>
Public Class SignatureTests

    ' Runs open, which shows a file dialog, and answers the dialog with answer.
    Private Shared Sub Through(open As Action, answer As Action)
        Dim running = StartMain().BeginInvoke(open)
        Assert.True(WaitFor(Function() Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType().Name = "DialogForm"), 10), "no file dialog")
        answer()
        StartMain().EndInvoke(running)
    End Sub

    ' The user's answer to a file dialog: the file name typed, the file type chosen, Save or Open.
    Private Shared Function Pick(dialog As FileDialog, file As String, Optional type As Integer = 1) As Action
        Return Sub()
                   Dim field = Function(name As String) GetType(FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
                   CType(field("fileNameComboBox"), ComboBox).Text = file
                   CType(field("fileTypeComboBox"), ComboBox).SelectedIndex = type - 1
                   CType(field("openSaveButton"), Button).PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub Signatures_are_saved_opened_recalled_and_drawn_with_setpoint_markers()
        Dim main = StartMain()
        Dim sig = ShowSignatures()
        ' A stroke and the download the screen asks for (its time, to the second, in the label);
        ' returns CH1's load at the cursor.
        Dim stroke = Function()
                         Threading.Thread.Sleep(1000)
                         Dim before = OnUi(Function() sig.lblFileName.Text)
                         Press.Stroke()
                         Assert.True(WaitFor(Function() sig.lblFileName.Text <> before And sig.lblFileName.Text.StartsWith("Downloaded"), 10))
                         Return OnUi(Function() sig.lblLoad_Signal.Text)
                     End Function
        Dim a = stroke()
        Dim saved = Path.Combine(DataDir, "A")
        ' Save opens AlphaPad with a name made from the label; its Enter opens the save dialog.
        Dim save = Sub(file As String, type As Integer) Through(Sub()
                                                                    sig.btnSaveSig.PerformClick()
                                                                    ZenleTro.My.MyProject.Forms.AlphaPad.btnEnter.PerformClick()
                                                                End Sub, Sub() OnUi(Pick(sig.SaveFileDialog1, file, type)))
        save(saved & ".sig", 1)
        save(saved & ".csv", 2)
        ' CSV: 250 points, then each channel's peak, the capacities and job/channels/DP/time.
        Dim csv = File.ReadAllLines(saved & ".csv")
        Assert.Equal(253, csv.Length)
        Assert.Equal(String.Concat(Enumerable.Range(0, 5).Select(Function(c) Format(Monitor.Regs(c, 25) * Monitor.Regs(c, 21) / 10240, "0.0") & ",")), csv(250))

        Dim b = stroke(), latest = stroke()
        Assert.Equal(3, {a, b, latest}.Distinct().Count())
        Dim open = Sub(answer As Action) Through(Sub() sig.btnOpenSigFile.PerformClick(), answer)
        open(Sub() OnUi(Pick(sig.OpenFile, saved & ".sig")))
        Assert.Equal({"Filename: " & saved & ".sig", a}, OnUi(Function() {sig.lblFileName.Text, sig.lblLoad_Signal.Text}))
        Assert.Equal(Color.Orange, OnUi(Function() sig.btnPause.BackColor))
        open(Sub() Assert.Contains("Incorrect file type", Answer(Pick(sig.OpenFile, saved & ".csv"), "OK")))

        ' The monitor keeps 25 signatures: the second newest is stroke b.
        OnUi(Sub()
                 sig.btnRecallSig.PerformClick()
                 Dim chooser = ZenleTro.My.MyProject.Forms.Signature_Select
                 chooser.trkSignature.Value = 1
                 chooser.btnSelect.PerformClick()
             End Sub)
        Assert.True(WaitFor(Function() sig.lblFileName.Text.StartsWith("Downloaded") And sig.lblLoad_Signal.Text = b, 10))

        ' The plot with the markers on, off (Configure's box) and on again: only the marker lines
        ' differ, in shadeSetpointPen's faint yellow.
        Dim paint = Function() OnUi(Function()
                                        Dim bmp As New Bitmap(sig.pbxSignature.Width, sig.pbxSignature.Height)
                                        sig.pbxSignature.DrawToBitmap(bmp, New Rectangle(Point.Empty, bmp.Size))
                                        Return bmp
                                    End Function)
        Dim toggle = Sub()
                         ClickOn(ShowSettings().chkSetpointMarkers)
                         OnUi(Sub() main.btnSignature.PerformClick())
                     End Sub
        Dim shown = paint()
        toggle()
        Dim hidden = paint()
        toggle()
        Dim again = paint()
        Dim differ = Function(x As Bitmap, y As Bitmap) (From px In Enumerable.Range(0, x.Width * x.Height)
                                                         Let p = New Point(px Mod x.Width, px \ x.Width)
                                                         Where x.GetPixel(p.X, p.Y) <> y.GetPixel(p.X, p.Y) Select p).ToList()
        Assert.Empty(differ(shown, again))
        Dim marks = differ(shown, hidden)
        Assert.NotEmpty(marks)
        ' Each marker pixel moves from the unmarked one towards (255, 255, 125) by at most 10/255 (and rounding).
        Dim tint = Function(s As Integer, h As Integer, pen As Integer) (s - h) * (pen - h) >= 0 And Math.Abs(s - h) <= Math.Abs(pen - h) * 10 / 255 + 2
        Assert.All(marks, Sub(p)
                              Dim s = shown.GetPixel(p.X, p.Y), h = hidden.GetPixel(p.X, p.Y)
                              Assert.True(tint(s.R, h.R, 255) And tint(s.G, h.G, 255) And tint(s.B, h.B, 125), s.ToString() & " over " & h.ToString())
                          End Sub)
    End Sub

End Class

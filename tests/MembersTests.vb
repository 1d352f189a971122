Imports System.Reflection
Imports System.Text

''' <summary>
''' Issue 6: Main.Update_TabControls and the ASCII frame of a Main.18.vb clear routine.
''' </summary>
Public Class MembersTests

    ''' <summary>Main keeps its child screens in private fields; this reads one of them.</summary>
    Private Shared Function Field(main As ZenleTro.Main, name As String) As Object
        Return GetType(ZenleTro.Main).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main)
    End Function

    ''' <summary>
    ''' Main's default instance, as Configure's callers reach it. These jobs need no Main_Load, so
    ''' the form is not shown.
    ''' </summary>
    Private Shared Function MainForm() As ZenleTro.Main
        Return OnUi(Function() ZenleTro.My.MyProject.Forms.Main)
    End Function

    <Fact>
    Public Sub Update_TabControls_RemovesAndRestoresInnerSlidePages()
        Dim main = MainForm()
        Dim setpoints As ZenleTro.Setpoints = Field(main, "Child_Setpoints")
        Dim statistics As ZenleTro.Statistics = Field(main, "Child_Statistics")
        Dim configure As ZenleTro.Configure = Field(main, "Child_Configure")
        Dim job As ZenleTro.job_display = Field(main, "Child_Job")

        OnUi(Sub() main.Update_TabControls(4))
        OnUi(Sub()
                 Assert.False(setpoints.TBCNTRL_Setpoints.TabPages.Contains(setpoints.TabPage3))
                 Assert.False(setpoints.TBCNTRL_Setpoints.TabPages.Contains(setpoints.TabPage4))
                 Assert.False(statistics.TBCNTRL_Statistics.TabPages.Contains(statistics.TabPage2))
                 Assert.False(configure.TBCNTRL_Bypass.TabPages.Contains(configure.TabPage2))
                 Assert.False(job.TabControl2.TabPages.Contains(job.TabPage4))
                 Assert.False(job.TabControl2.TabPages.Contains(job.TabPage8))
             End Sub)

        OnUi(Sub() main.Update_TabControls(9))
        OnUi(Sub()
                 Assert.Equal(2, setpoints.TBCNTRL_Setpoints.TabPages.IndexOf(setpoints.TabPage3))
                 Assert.Equal(3, setpoints.TBCNTRL_Setpoints.TabPages.IndexOf(setpoints.TabPage4))
                 Assert.Equal(1, statistics.TBCNTRL_Statistics.TabPages.IndexOf(statistics.TabPage2))
                 Assert.Equal(1, configure.TBCNTRL_Bypass.TabPages.IndexOf(configure.TabPage2))
                 Assert.Equal(2, job.TabControl2.TabPages.IndexOf(job.TabPage4))
                 Assert.Equal(3, job.TabControl2.TabPages.IndexOf(job.TabPage8))
             End Sub)
    End Sub

    <Fact>
    Public Sub Clear_LowestLoad_0_4_BuildsAsciiFrame()
        Dim main = MainForm()
        Dim frame As Byte() = OnUi(Function()
                                       bRev2 = False
                                       Slim_Address = 1
                                       map_Capacity(0) = 200
                                       map_Capacity(1) = 150
                                       map_Capacity(2) = 1000
                                       map_Capacity(3) = 75
                                       map_Capacity(4) = 9999
                                       main.Clear_LowestLoad_0_4()
                                       Return CType(Field(main, "bHexBytes"), Byte()).Take(39).ToArray()
                                   End Function)

        Assert.Equal("1+K00200K10150K21000K30075K49999K", Encoding.ASCII.GetString(frame, 0, 33))
        Assert.Equal(&H27, frame(33))
        Assert.Equal(AscW("("c), frame(34))
        Assert.Equal(AscW(")"c), frame(37))
        Assert.Equal(13, frame(38))
    End Sub

End Class

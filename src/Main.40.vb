' Sets a group of capability flags on tonMonitor according to iMonModel, and passes single text
' lines between processes over a local named pipe called "SW7PipedFileName". On the sending side,
' SendMessageToOriginalInstance writes one line and closes. On the receiving side,
' StartListeningForMessages runs a background loop that reads one line per connection and hands it
' to the UI thread. There the text "Restore" brings the window forward, and any other line goes to
' HandleFile, which stores it in strRemoteSigFileOpen, raises bOpenRemoteSigFile and asks
' Child_Signature to load its page. The sender's Connect call only returns once a listener has a
' server waiting, so the listener loop must already be running in the receiving process. The loop
' shares cancellationTokenSource with the rest of the form.
Imports System.IO
Imports System.Threading
Imports System.IO.Pipes

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Describes any parameterless Sub, so a method of that shape can be held or passed as a value,
    ''' for example to the form's Invoke.
    ''' </summary>
    Public Delegate Sub myDelegate()

#Region "Private Sub LoadTonMonitorProfile()"

    ''' <summary>
    ''' Overwrites each capability flag on tonMonitor with the profile for the current iMonModel. It
    ''' must run after iMonModel holds the model in use, because the flags are only as current as
    ''' the last call. Each Case assigns the flags independently of the others, so changing one
    ''' model's profile affects no other model.
    ''' </summary>
    Private Sub LoadTonMonitorProfile()
        ' There is no Case Else, so a value of iMonModel outside 0 to 11 changes nothing, and
        ' every flag keeps whatever an earlier call or its initial value left.
        Select Case iMonModel

            ' Case 0 sets every flag True except bConfigAutoSet, bConfigEnv, bConfigPctCapBench,
            ' bConfigTonFilter, bConfigTonMode, bConfigTriggerMode and bConfigThresh.
            Case 0
                tonMonitor.bRemoteSetupAllowed = True
                tonMonitor.bRemoteLearnAllowed = True
                tonMonitor.bAlarmsConfigurable = True
                tonMonitor.bAlarmsStopConfigurable = True
                tonMonitor.bAlarmsShowCap = True
                tonMonitor.bAlarmsShowCCM = True
                tonMonitor.bAlarmsShowEnv = True
                tonMonitor.bAlarmsShowHiLo = True
                tonMonitor.bAlarmsShowRev = True
                tonMonitor.bConfigAddr = True
                tonMonitor.bConfigAutoSet = False
                tonMonitor.bConfigBaud = True
                tonMonitor.bConfigCap = True
                tonMonitor.bConfigDecPt = True
                tonMonitor.bConfigEnv = False
                tonMonitor.bConfigMaxChan = True
                tonMonitor.bConfigPctCapBench = False
                tonMonitor.bConfigTonFilter = False
                tonMonitor.bConfigTonMode = False
                tonMonitor.bConfigTriggerMode = False
                tonMonitor.bConfigThresh = False
                tonMonitor.bEnvelopesSupported = True
                tonMonitor.bResolverSupported = True
                tonMonitor.bRevSetptSupported = True
                tonMonitor.bRevTonsSupported = True
                tonMonitor.bSetPointsConfigurable = True
                tonMonitor.bStatCapAlarms = True
                tonMonitor.bStatCCMAlarms = True
                tonMonitor.bStatRevAlarms = True
                tonMonitor.bSupportsEnet = True
                tonMonitor.bAutoZeroSupported = True
                tonMonitor.bCalibrationSupported = True
                tonMonitor.bSupportsJobs = True

            ' Case 1 matches case 0 except that bConfigAddr, bConfigBaud, bRevSetptSupported,
            ' bStatRevAlarms, bCalibrationSupported and bSupportsJobs are False, and
            ' bConfigTriggerMode and bConfigThresh are True. It is the only profile with
            ' bAutoZeroSupported True but bCalibrationSupported False.
            Case 1
                tonMonitor.bRemoteSetupAllowed = True
                tonMonitor.bRemoteLearnAllowed = True
                tonMonitor.bAlarmsConfigurable = True
                tonMonitor.bAlarmsStopConfigurable = True
                tonMonitor.bAlarmsShowCap = True
                tonMonitor.bAlarmsShowCCM = True
                tonMonitor.bAlarmsShowEnv = True
                tonMonitor.bAlarmsShowHiLo = True
                tonMonitor.bAlarmsShowRev = True
                tonMonitor.bConfigAddr = False
                tonMonitor.bConfigAutoSet = False
                tonMonitor.bConfigBaud = False
                tonMonitor.bConfigCap = True
                tonMonitor.bConfigDecPt = True
                tonMonitor.bConfigEnv = False
                tonMonitor.bConfigMaxChan = True
                tonMonitor.bConfigPctCapBench = False
                tonMonitor.bConfigTonFilter = False
                tonMonitor.bConfigTonMode = False
                tonMonitor.bConfigTriggerMode = True
                tonMonitor.bConfigThresh = True
                tonMonitor.bEnvelopesSupported = True
                tonMonitor.bResolverSupported = True
                tonMonitor.bRevSetptSupported = False
                tonMonitor.bRevTonsSupported = True
                tonMonitor.bSetPointsConfigurable = True
                tonMonitor.bStatCapAlarms = True
                tonMonitor.bStatCCMAlarms = True
                tonMonitor.bStatRevAlarms = False
                tonMonitor.bSupportsEnet = True
                tonMonitor.bAutoZeroSupported = True
                tonMonitor.bCalibrationSupported = False
                tonMonitor.bSupportsJobs = False

            ' Case 2 is the most restricted profile: only bAlarmsShowHiLo, bRevTonsSupported and
            ' bSupportsEnet are True.
            Case 2
                tonMonitor.bRemoteSetupAllowed = False
                tonMonitor.bRemoteLearnAllowed = False
                tonMonitor.bAlarmsConfigurable = False
                tonMonitor.bAlarmsStopConfigurable = False
                tonMonitor.bAlarmsShowCap = False
                tonMonitor.bAlarmsShowCCM = False
                tonMonitor.bAlarmsShowEnv = False
                tonMonitor.bAlarmsShowHiLo = True
                tonMonitor.bAlarmsShowRev = False
                tonMonitor.bConfigAddr = False
                tonMonitor.bConfigAutoSet = False
                tonMonitor.bConfigBaud = False
                tonMonitor.bConfigCap = False
                tonMonitor.bConfigDecPt = False
                tonMonitor.bConfigEnv = False
                tonMonitor.bConfigMaxChan = False
                tonMonitor.bConfigPctCapBench = False
                tonMonitor.bConfigTonFilter = False
                tonMonitor.bConfigTonMode = False
                tonMonitor.bConfigTriggerMode = False
                tonMonitor.bConfigThresh = False
                tonMonitor.bEnvelopesSupported = False
                tonMonitor.bResolverSupported = False
                tonMonitor.bRevSetptSupported = False
                tonMonitor.bRevTonsSupported = True
                tonMonitor.bSetPointsConfigurable = False
                tonMonitor.bStatCapAlarms = False
                tonMonitor.bStatCCMAlarms = False
                tonMonitor.bStatRevAlarms = False
                tonMonitor.bSupportsEnet = True
                tonMonitor.bAutoZeroSupported = False
                tonMonitor.bCalibrationSupported = False
                tonMonitor.bSupportsJobs = False

            ' Case 3 is the only profile where bAlarmsConfigurable is False while
            ' bAlarmsStopConfigurable is True. Every bStat flag, bEnvelopesSupported,
            ' bAutoZeroSupported, bCalibrationSupported and bSupportsJobs are False here, while
            ' address, baud and set-point configuration stay enabled.
            Case 3
                tonMonitor.bRemoteSetupAllowed = True
                tonMonitor.bRemoteLearnAllowed = True
                tonMonitor.bAlarmsConfigurable = False
                tonMonitor.bAlarmsStopConfigurable = True
                tonMonitor.bAlarmsShowCap = True
                tonMonitor.bAlarmsShowCCM = True
                tonMonitor.bAlarmsShowEnv = False
                tonMonitor.bAlarmsShowHiLo = True
                tonMonitor.bAlarmsShowRev = True
                tonMonitor.bConfigAddr = True
                tonMonitor.bConfigAutoSet = False
                tonMonitor.bConfigBaud = True
                tonMonitor.bConfigCap = True
                tonMonitor.bConfigDecPt = True
                tonMonitor.bConfigEnv = False
                tonMonitor.bConfigMaxChan = True
                tonMonitor.bConfigPctCapBench = True
                tonMonitor.bConfigTonFilter = False
                tonMonitor.bConfigTonMode = False
                tonMonitor.bConfigTriggerMode = True
                tonMonitor.bConfigThresh = True
                tonMonitor.bEnvelopesSupported = False
                tonMonitor.bResolverSupported = True
                tonMonitor.bSetPointsConfigurable = True
                tonMonitor.bRevSetptSupported = True
                tonMonitor.bRevTonsSupported = True
                tonMonitor.bStatCapAlarms = False
                tonMonitor.bStatCCMAlarms = False
                tonMonitor.bStatRevAlarms = False
                tonMonitor.bSupportsEnet = True
                tonMonitor.bAutoZeroSupported = False
                tonMonitor.bCalibrationSupported = False
                tonMonitor.bSupportsJobs = False

            ' Case 4 leaves only bAlarmsShowCap, bAlarmsShowHiLo and bSupportsEnet True. It is the
            ' only profile that sets bRevTonsSupported to False.
            Case 4
                tonMonitor.bAlarmsConfigurable = False
                tonMonitor.bAlarmsStopConfigurable = False
                tonMonitor.bAlarmsShowCap = True
                tonMonitor.bAlarmsShowCCM = False
                tonMonitor.bAlarmsShowEnv = False
                tonMonitor.bAlarmsShowHiLo = True
                tonMonitor.bAlarmsShowRev = False
                tonMonitor.bConfigAddr = False
                tonMonitor.bConfigAutoSet = False
                tonMonitor.bConfigBaud = False
                tonMonitor.bConfigCap = False
                tonMonitor.bConfigDecPt = False
                tonMonitor.bConfigEnv = False
                tonMonitor.bConfigMaxChan = False
                tonMonitor.bConfigPctCapBench = False
                tonMonitor.bConfigTonFilter = False
                tonMonitor.bConfigTonMode = False
                tonMonitor.bConfigTriggerMode = False
                tonMonitor.bConfigThresh = False
                tonMonitor.bEnvelopesSupported = False
                tonMonitor.bResolverSupported = False
                tonMonitor.bSetPointsConfigurable = False
                tonMonitor.bRevSetptSupported = False
                tonMonitor.bRevTonsSupported = False
                tonMonitor.bStatCapAlarms = False
                tonMonitor.bStatCCMAlarms = False
                tonMonitor.bStatRevAlarms = False
                tonMonitor.bSupportsEnet = True
                tonMonitor.bAutoZeroSupported = False
                tonMonitor.bCalibrationSupported = False
                tonMonitor.bSupportsJobs = False

            ' Case 5 matches case 2 except that bAlarmsShowCap is True.
            Case 5
                tonMonitor.bRemoteSetupAllowed = False
                tonMonitor.bRemoteLearnAllowed = False
                tonMonitor.bAlarmsConfigurable = False
                tonMonitor.bAlarmsStopConfigurable = False
                tonMonitor.bAlarmsShowCap = True
                tonMonitor.bAlarmsShowCCM = False
                tonMonitor.bAlarmsShowEnv = False
                tonMonitor.bAlarmsShowHiLo = True
                tonMonitor.bAlarmsShowRev = False
                tonMonitor.bConfigAddr = False
                tonMonitor.bConfigAutoSet = False
                tonMonitor.bConfigBaud = False
                tonMonitor.bConfigCap = False
                tonMonitor.bConfigDecPt = False
                tonMonitor.bConfigEnv = False
                tonMonitor.bConfigMaxChan = False
                tonMonitor.bConfigPctCapBench = False
                tonMonitor.bConfigTonFilter = False
                tonMonitor.bConfigTonMode = False
                tonMonitor.bConfigTriggerMode = False
                tonMonitor.bConfigThresh = False
                tonMonitor.bEnvelopesSupported = False
                tonMonitor.bResolverSupported = False
                tonMonitor.bSetPointsConfigurable = False
                tonMonitor.bRevSetptSupported = False
                tonMonitor.bRevTonsSupported = True
                tonMonitor.bStatCapAlarms = False
                tonMonitor.bStatCCMAlarms = False
                tonMonitor.bStatRevAlarms = False
                tonMonitor.bSupportsEnet = True
                tonMonitor.bAutoZeroSupported = False
                tonMonitor.bCalibrationSupported = False
                tonMonitor.bSupportsJobs = False

            ' Case 6 sets every flag True except bAlarmsShowRev, bConfigTonFilter, bConfigTonMode,
            ' bRevSetptSupported, bStatCapAlarms, bStatCCMAlarms and bStatRevAlarms. Unlike case
            ' 0, this enables bConfigAutoSet, bConfigEnv and bConfigPctCapBench.
            Case 6
                tonMonitor.bRemoteSetupAllowed = True
                tonMonitor.bRemoteLearnAllowed = True
                tonMonitor.bAlarmsConfigurable = True
                tonMonitor.bAlarmsStopConfigurable = True
                tonMonitor.bAlarmsShowCap = True
                tonMonitor.bAlarmsShowCCM = True
                tonMonitor.bAlarmsShowEnv = True
                tonMonitor.bAlarmsShowHiLo = True
                tonMonitor.bAlarmsShowRev = False
                tonMonitor.bConfigAddr = True
                tonMonitor.bConfigAutoSet = True
                tonMonitor.bConfigBaud = True
                tonMonitor.bConfigCap = True
                tonMonitor.bConfigDecPt = True
                tonMonitor.bConfigEnv = True
                tonMonitor.bConfigMaxChan = True
                tonMonitor.bConfigPctCapBench = True
                tonMonitor.bConfigTonFilter = False
                tonMonitor.bConfigTonMode = False
                tonMonitor.bConfigTriggerMode = True
                tonMonitor.bConfigThresh = True
                tonMonitor.bEnvelopesSupported = True
                tonMonitor.bResolverSupported = True
                tonMonitor.bSetPointsConfigurable = True
                tonMonitor.bRevSetptSupported = False
                tonMonitor.bRevTonsSupported = True
                tonMonitor.bStatCapAlarms = False
                tonMonitor.bStatCCMAlarms = False
                tonMonitor.bStatRevAlarms = False
                tonMonitor.bSupportsEnet = True
                tonMonitor.bAutoZeroSupported = True
                tonMonitor.bCalibrationSupported = True
                tonMonitor.bSupportsJobs = True

            ' Case 7 matches case 5 with bConfigCap, bConfigTriggerMode, bConfigThresh and
            ' bSetPointsConfigurable also True. Remote setup and learn stay False.
            Case 7
                tonMonitor.bRemoteSetupAllowed = False
                tonMonitor.bRemoteLearnAllowed = False
                tonMonitor.bAlarmsConfigurable = False
                tonMonitor.bAlarmsStopConfigurable = False
                tonMonitor.bAlarmsShowCap = True
                tonMonitor.bAlarmsShowCCM = False
                tonMonitor.bAlarmsShowEnv = False
                tonMonitor.bAlarmsShowHiLo = True
                tonMonitor.bAlarmsShowRev = False
                tonMonitor.bConfigAddr = False
                tonMonitor.bConfigAutoSet = False
                tonMonitor.bConfigBaud = False
                tonMonitor.bConfigCap = True
                tonMonitor.bConfigDecPt = False
                tonMonitor.bConfigEnv = False
                tonMonitor.bConfigMaxChan = False
                tonMonitor.bConfigPctCapBench = False
                tonMonitor.bConfigTonFilter = False
                tonMonitor.bConfigTonMode = False
                tonMonitor.bConfigTriggerMode = True
                tonMonitor.bConfigThresh = True
                tonMonitor.bEnvelopesSupported = False
                tonMonitor.bResolverSupported = False
                tonMonitor.bSetPointsConfigurable = True
                tonMonitor.bRevSetptSupported = False
                tonMonitor.bRevTonsSupported = True
                tonMonitor.bStatCapAlarms = False
                tonMonitor.bStatCCMAlarms = False
                tonMonitor.bStatRevAlarms = False
                tonMonitor.bSupportsEnet = True
                tonMonitor.bAutoZeroSupported = False
                tonMonitor.bCalibrationSupported = False
                tonMonitor.bSupportsJobs = False

            ' Case 8 sets every flag True except bConfigTonFilter. bConfigTonMode is True only in
            ' cases 8 to 11.
            Case 8
                tonMonitor.bRemoteSetupAllowed = True
                tonMonitor.bRemoteLearnAllowed = True
                tonMonitor.bAlarmsConfigurable = True
                tonMonitor.bAlarmsStopConfigurable = True
                tonMonitor.bAlarmsShowCap = True
                tonMonitor.bAlarmsShowCCM = True
                tonMonitor.bAlarmsShowEnv = True
                tonMonitor.bAlarmsShowHiLo = True
                tonMonitor.bAlarmsShowRev = True
                tonMonitor.bConfigAddr = True
                tonMonitor.bConfigAutoSet = True
                tonMonitor.bConfigBaud = True
                tonMonitor.bConfigCap = True
                tonMonitor.bConfigDecPt = True
                tonMonitor.bConfigEnv = True
                tonMonitor.bConfigMaxChan = True
                tonMonitor.bConfigPctCapBench = True
                tonMonitor.bConfigTonFilter = False
                tonMonitor.bConfigTonMode = True
                tonMonitor.bConfigTriggerMode = True
                tonMonitor.bConfigThresh = True
                tonMonitor.bEnvelopesSupported = True
                tonMonitor.bResolverSupported = True
                tonMonitor.bSetPointsConfigurable = True
                tonMonitor.bRevSetptSupported = True
                tonMonitor.bRevTonsSupported = True
                tonMonitor.bStatCapAlarms = True
                tonMonitor.bStatCCMAlarms = True
                tonMonitor.bStatRevAlarms = True
                tonMonitor.bSupportsEnet = True
                tonMonitor.bAutoZeroSupported = True
                tonMonitor.bCalibrationSupported = True
                tonMonitor.bSupportsJobs = True

            ' Case 9 assigns exactly the same values as case 8, so a change to one does not carry
            ' over to the other.
            Case 9
                tonMonitor.bRemoteSetupAllowed = True
                tonMonitor.bRemoteLearnAllowed = True
                tonMonitor.bAlarmsConfigurable = True
                tonMonitor.bAlarmsStopConfigurable = True
                tonMonitor.bAlarmsShowCap = True
                tonMonitor.bAlarmsShowCCM = True
                tonMonitor.bAlarmsShowEnv = True
                tonMonitor.bAlarmsShowHiLo = True
                tonMonitor.bAlarmsShowRev = True
                tonMonitor.bConfigAddr = True
                tonMonitor.bConfigAutoSet = True
                tonMonitor.bConfigBaud = True
                tonMonitor.bConfigCap = True
                tonMonitor.bConfigDecPt = True
                tonMonitor.bConfigEnv = True
                tonMonitor.bConfigMaxChan = True
                tonMonitor.bConfigPctCapBench = True
                tonMonitor.bConfigTonFilter = False
                tonMonitor.bConfigTonMode = True
                tonMonitor.bConfigTriggerMode = True
                tonMonitor.bConfigThresh = True
                tonMonitor.bEnvelopesSupported = True
                tonMonitor.bResolverSupported = True
                tonMonitor.bSetPointsConfigurable = True
                tonMonitor.bRevSetptSupported = True
                tonMonitor.bRevTonsSupported = True
                tonMonitor.bStatCapAlarms = True
                tonMonitor.bStatCCMAlarms = True
                tonMonitor.bStatRevAlarms = True
                tonMonitor.bSupportsEnet = True
                tonMonitor.bAutoZeroSupported = True
                tonMonitor.bCalibrationSupported = True
                tonMonitor.bSupportsJobs = True

            ' Case 10 sets every flag True. bConfigTonFilter is True only here and in case 11.
            Case 10
                tonMonitor.bRemoteSetupAllowed = True
                tonMonitor.bRemoteLearnAllowed = True
                tonMonitor.bAlarmsConfigurable = True
                tonMonitor.bAlarmsStopConfigurable = True
                tonMonitor.bAlarmsShowCap = True
                tonMonitor.bAlarmsShowCCM = True
                tonMonitor.bAlarmsShowEnv = True
                tonMonitor.bAlarmsShowHiLo = True
                tonMonitor.bAlarmsShowRev = True
                tonMonitor.bConfigAddr = True
                tonMonitor.bConfigAutoSet = True
                tonMonitor.bConfigBaud = True
                tonMonitor.bConfigCap = True
                tonMonitor.bConfigDecPt = True
                tonMonitor.bConfigEnv = True
                tonMonitor.bConfigMaxChan = True
                tonMonitor.bConfigPctCapBench = True
                tonMonitor.bConfigTonFilter = True
                tonMonitor.bConfigTonMode = True
                tonMonitor.bConfigTriggerMode = True
                tonMonitor.bConfigThresh = True
                tonMonitor.bEnvelopesSupported = True
                tonMonitor.bResolverSupported = True
                tonMonitor.bSetPointsConfigurable = True
                tonMonitor.bRevSetptSupported = True
                tonMonitor.bRevTonsSupported = True
                tonMonitor.bStatCapAlarms = True
                tonMonitor.bStatCCMAlarms = True
                tonMonitor.bStatRevAlarms = True
                tonMonitor.bSupportsEnet = True
                tonMonitor.bAutoZeroSupported = True
                tonMonitor.bCalibrationSupported = True
                tonMonitor.bSupportsJobs = True

            ' Case 11 assigns exactly the same values as case 10, with every flag True.
            Case 11
                tonMonitor.bRemoteSetupAllowed = True
                tonMonitor.bRemoteLearnAllowed = True
                tonMonitor.bAlarmsConfigurable = True
                tonMonitor.bAlarmsStopConfigurable = True
                tonMonitor.bAlarmsShowCap = True
                tonMonitor.bAlarmsShowCCM = True
                tonMonitor.bAlarmsShowEnv = True
                tonMonitor.bAlarmsShowHiLo = True
                tonMonitor.bAlarmsShowRev = True
                tonMonitor.bConfigAddr = True
                tonMonitor.bConfigAutoSet = True
                tonMonitor.bConfigBaud = True
                tonMonitor.bConfigCap = True
                tonMonitor.bConfigDecPt = True
                tonMonitor.bConfigEnv = True
                tonMonitor.bConfigMaxChan = True
                tonMonitor.bConfigPctCapBench = True
                tonMonitor.bConfigTonFilter = True
                tonMonitor.bConfigTonMode = True
                tonMonitor.bConfigTriggerMode = True
                tonMonitor.bConfigThresh = True
                tonMonitor.bEnvelopesSupported = True
                tonMonitor.bResolverSupported = True
                tonMonitor.bSetPointsConfigurable = True
                tonMonitor.bRevSetptSupported = True
                tonMonitor.bRevTonsSupported = True
                tonMonitor.bStatCapAlarms = True
                tonMonitor.bStatCCMAlarms = True
                tonMonitor.bStatRevAlarms = True
                tonMonitor.bSupportsEnet = True
                tonMonitor.bAutoZeroSupported = True
                tonMonitor.bCalibrationSupported = True
                tonMonitor.bSupportsJobs = True

        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Sends filePath as one text line to whichever process is listening on the pipe. The listener
    ''' calls ReadLine once per connection, so any text after a line break in filePath is never
    ''' read. The text "Restore" is taken by the listener as a command rather than a path.
    ''' </summary>
    Private Sub SendMessageToOriginalInstance(filePath As String)
        ' "." names the local machine, and PipeDirection.Out matches the listener's inbound-only
        ' server, so nothing is read back.
        Using client As New NamedPipeClientStream(".", "SW7PipedFileName", PipeDirection.Out)
            ' Connect without a timeout waits until a server instance is available, so this call
            ' does not return while no process is listening.
            client.Connect()
            Using writer As New StreamWriter(client)
                ' Leaving the Using flushes and closes the writer and the pipe. That close ends
                ' the connection, which lets the listener's ReadLine finish and its loop move on.
                writer.WriteLine(filePath)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Starts a background loop that returns at once. The loop serves one sender at a time: it
    ''' waits for a connection, reads a single line, has the UI thread act on it, then disposes that
    ''' server instance and creates a fresh one for the next sender.
    ''' </summary>
    Private Sub StartListeningForMessages()
        ' The loop runs on a thread-pool thread, so the blocking wait for a connection does not
        ' freeze the form.
        Task.Run(Sub()
                     ' The token is tested only at the top of each pass. WaitForConnection is not
                     ' given the token, so a cancellation requested during the wait takes effect
                     ' only after the next connection has been served.
                     While Not cancellationTokenSource.Token.IsCancellationRequested
                         ' A new server instance is made on every pass, because one instance
                         ' handles a single connection and is disposed at the end of the pass.
                         Using server As New NamedPipeServerStream("SW7PipedFileName", PipeDirection.[In])
                             Try
                                 ' Blocks this background thread until a client such as
                                 ' SendMessageToOriginalInstance connects.
                                 server.WaitForConnection()
                                 Using reader As New StreamReader(server)
                                     ' Reads only the first line the sender wrote. Anything
                                     ' further on the same connection is dropped when the reader
                                     ' is disposed.
                                     Dim attachmentPath As String = reader.ReadLine()
                                     ' The exact text "Restore" is treated as a command. Any other
                                     ' text, including Nothing, goes to HandleFile as a file path,
                                     ' so a file path equal to "Restore" cannot be passed on.
                                     ' The form and its screens belong to the UI thread, so the message is
                                     ' handled there.
                                     Me.Invoke(Sub()
                                                   ' Invoke is synchronous, so this pool thread waits
                                                   ' here until the UI thread has handled the message.
                                                   ' A second sender is not accepted before the current
                                                   ' one is handled.
                                                   If attachmentPath = "Restore" Then
                                                       If Me.WindowState = FormWindowState.Minimized Then
                                                           ' A minimized window is passed to ShowWindow through
                                                           ' its handle, while the other branch only changes
                                                           ' TopMost and z-order.
                                                           ShowWindow(Me.Handle, 9)
                                                       Else
                                                           ' TopMost is set to True and nothing in this method
                                                           ' sets it back, so the form stays above other
                                                           ' windows after a restore request.
                                                           Me.TopMost = True
                                                           Me.Show()
                                                           Me.BringToFront()
                                                       End If
                                                   Else
                                                       ' Runs on the UI thread through the surrounding
                                                       ' Invoke, so HandleFile and the page load it starts
                                                       ' may touch the form's controls directly.
                                                       HandleFile(attachmentPath)
                                                   End If
                                               End Sub)
                                 End Using
                             Catch ex As OperationCanceledException
                                 ' Leaves the whole background loop. No further connections are
                                 ' accepted after this.
                                 Return
                             Catch ex As ThreadAbortException
                                 ' Mono aborts this pool thread when the program exits.
                                 Return
                             Catch ex As Exception
                                 ' Any other failure is reported in a message box. The Using then
                                 ' disposes this server and the loop continues with a new
                                 ' instance, so one bad connection does not stop later messages.
                                 MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                             End Try
                         End Using
                     End While
                 End Sub)
    End Sub

    ''' <summary>
    ''' Passes a received path on to the signature page. LoadSignaturePage takes no argument, so the
    ''' path and the request reach it only through these two form fields, which are set before the
    ''' call.
    ''' </summary>
    Private Sub HandleFile(filePath As String)
        ' The path replaces any earlier value. A second path received before the page uses the
        ' first one overwrites it.
        strRemoteSigFileOpen = filePath
        bOpenRemoteSigFile = True
        ' Called on the UI thread when reached from the listener, after strRemoteSigFileOpen and
        ' bOpenRemoteSigFile already hold the new values.
        Child_Signature.LoadSignaturePage()
    End Sub

End Class

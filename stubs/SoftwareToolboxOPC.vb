' Stand-in for the OPC data control of Software Toolbox (SoftwareToolbox.GUI.Extender.
' SWToolboxOPCDataControl and SoftwareToolbox.ITagVTQ), a commercial library that cannot be had
' here. It holds only the members the program calls (Main.vb DataControl, Main.4.vb OPC_Tags /
' OPC_Tags_Disable, Main.5.vb myOPCTags, Main.38.vb shutdown). There is no OPC server: the tag
' values of each server are kept in a plain text file of "tag=value" lines, named after the
' server (for example "CimQuestInc.IGOPCAB.1.txt"), in the folder named by the environment
' variable ZENLETRO_OPC_DIR (default: the folder ZenleTro_OPC in the temp folder). A person or a
' test edits that file; the control reads it at the subscribed rate, calls the subscription
' callback with each subscribed tag whose value changed (with no tags while the server has no
' tag file: a server it cannot reach), and Write stores a value there.

Namespace Global.SoftwareToolbox

    ''' <summary>
    ''' One tag value as the subscription callback receives it.
    ''' </summary>
    Public Interface ITagVTQ
        ReadOnly Property Value As Object
    End Interface

    Namespace GUI.Extender

        ''' <summary>
        ''' The callback given to SetSubscriptionCallback: the changed tags and the user tag given
        ''' to Subscribe.
        ''' </summary>
        Public Delegate Sub SubscriptionCallback(ByVal Tags() As ITagVTQ, ByVal Tag As Object)

        Public Class SWToolboxOPCDataControl
            Implements IDisposable

            Private Class TagVTQ
                Implements ITagVTQ
                Private ReadOnly Tag_Value As Object
                Public Sub New(ByVal Value As Object)
                    Tag_Value = Value
                End Sub
                Public ReadOnly Property Value As Object Implements ITagVTQ.Value
                    Get
                        Return Tag_Value
                    End Get
                End Property
            End Class

            Private Class Subscription
                Public Server As String
                Public Tag_Name As String
                Public User_Tag As Object
                Public Last_Value As String
            End Class

            Private ReadOnly Connected As New List(Of String)
            Private ReadOnly Subscriptions As New List(Of Subscription)
            Private Callback As SubscriptionCallback
            ' Created with the control, on the thread that creates it (Main's UI thread), so the
            ' callback runs on that thread as the real control's does.
            Private WithEvents tmrPoll As New System.Windows.Forms.Timer
            Private bPolling As Boolean

            ''' <summary>
            ''' The folder that holds the tag files.
            ''' </summary>
            Friend Shared ReadOnly Property Tag_Folder As String
                Get
                    Dim Folder As String = Environment.GetEnvironmentVariable("ZENLETRO_OPC_DIR")
                    If String.IsNullOrEmpty(Folder) Then Folder = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "ZenleTro_OPC")
                    Return Folder
                End Get
            End Property

            ''' <summary>
            ''' The tag file of one server.
            ''' </summary>
            Friend Shared Function Tag_File(ByVal Server As String) As String
                For Each C As Char In System.IO.Path.GetInvalidFileNameChars
                    Server = Server.Replace(C, "_"c)
                Next
                Return System.IO.Path.Combine(Tag_Folder, Server & ".txt")
            End Function

            Private Shared Function Key(ByVal Machine As String, ByVal Server As String) As String
                Return (Machine & "|" & Server).ToUpperInvariant
            End Function

            ''' <summary>
            ''' Connects to the server on the machine (here: makes sure the tag folder exists).
            ''' </summary>
            Public Sub Activate(ByVal Machine As String, ByVal Server As String)
                System.IO.Directory.CreateDirectory(Tag_Folder)
                If Not Connected.Contains(Key(Machine, Server)) Then Connected.Add(Key(Machine, Server))
            End Sub

            Public Sub SetSubscriptionCallback(ByVal Callback As SubscriptionCallback)
                Me.Callback = Callback
            End Sub

            ''' <summary>
            ''' Watches one tag at the given rate (ms). The first read reports the tag's value; after
            ''' that only changes are reported. The deadband is not used by a file of text values.
            ''' Subscribing the same tag with the same user tag again replaces the earlier one.
            ''' </summary>
            Public Sub Subscribe(ByVal Machine As String, ByVal Server As String, ByVal Tag_Name As String, ByVal Rate As Integer, ByVal Deadband As Single, ByVal User_Tag As Object)
                Activate(Machine, Server)
                Subscriptions.RemoveAll(Function(S) S.Server = Server And String.Equals(S.Tag_Name, Tag_Name, StringComparison.OrdinalIgnoreCase) And Object.Equals(S.User_Tag, User_Tag))
                Subscriptions.Add(New Subscription With {.Server = Server, .Tag_Name = Tag_Name, .User_Tag = User_Tag})
                If Not tmrPoll.Enabled Or Rate < tmrPoll.Interval Then tmrPoll.Interval = Math.Max(Rate, 1)
                tmrPoll.Enabled = True
            End Sub

            ''' <summary>
            ''' Stores a value of a tag in the server's tag file.
            ''' </summary>
            Public Sub Write(ByVal Machine As String, ByVal Server As String, ByVal Tag_Name As String, ByVal Value As Object)
                Dim File_Name As String = Tag_File(Server)
                Dim Lines As New List(Of String)
                If System.IO.File.Exists(File_Name) Then Lines.AddRange(System.IO.File.ReadAllLines(File_Name))
                Dim Line As Integer = Lines.FindIndex(Function(L) L.Contains("=") AndAlso String.Equals(L.Substring(0, L.IndexOf("="c)).Trim, Tag_Name, StringComparison.OrdinalIgnoreCase))
                If Line >= 0 Then Lines(Line) = Tag_Name & "=" & Value.ToString Else Lines.Add(Tag_Name & "=" & Value.ToString)
                System.IO.Directory.CreateDirectory(Tag_Folder)
                System.IO.File.WriteAllLines(File_Name, Lines)
            End Sub

            ''' <summary>
            ''' Drops the connection to the server and its subscriptions.
            ''' </summary>
            Public Sub Disconnect(ByVal Machine As String, ByVal Server As String)
                Connected.Remove(Key(Machine, Server))
                Subscriptions.RemoveAll(Function(S) S.Server = Server)
                If Subscriptions.Count = 0 Then tmrPoll.Enabled = False
            End Sub

            Public Function IsConnected(ByVal Machine As String, ByVal Server As String) As Boolean
                Return Connected.Contains(Key(Machine, Server))
            End Function

            Public Sub DisconnectAll()
                Connected.Clear()
                Subscriptions.Clear()
                tmrPoll.Enabled = False
            End Sub

            Public Sub Dispose() Implements IDisposable.Dispose
                DisconnectAll()
                tmrPoll.Dispose()
            End Sub

            ''' <summary>
            ''' Reads the tag files and reports each subscribed tag whose value changed, or no tags for
            ''' a server without a tag file. A tick that comes while the callback still runs (for
            ''' example behind a message box) is skipped.
            ''' </summary>
            Private Sub tmrPoll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrPoll.Tick
                If bPolling Then Exit Sub
                bPolling = True
                Try
                    For Each S As Subscription In Subscriptions.ToArray
                        Dim Value As String = Read_Tag(S.Server, S.Tag_Name)
                        If Not System.IO.File.Exists(Tag_File(S.Server)) Then
                            S.Last_Value = Nothing
                            If Callback IsNot Nothing Then Callback(New ITagVTQ() {}, S.User_Tag)
                        ElseIf Value IsNot Nothing AndAlso Value <> S.Last_Value Then
                            S.Last_Value = Value
                            If Callback IsNot Nothing Then Callback(New ITagVTQ() {New TagVTQ(Value)}, S.User_Tag)
                        End If
                    Next
                Finally
                    bPolling = False
                End Try
            End Sub

            ''' <summary>
            ''' The value of a tag in the server's tag file, or Nothing when it is not there.
            ''' </summary>
            Private Function Read_Tag(ByVal Server As String, ByVal Tag_Name As String) As String
                Try
                    For Each L As String In System.IO.File.ReadAllLines(Tag_File(Server))
                        If L.Contains("=") AndAlso String.Equals(L.Substring(0, L.IndexOf("="c)).Trim, Tag_Name, StringComparison.OrdinalIgnoreCase) Then
                            Return L.Substring(L.IndexOf("="c) + 1).Trim
                        End If
                    Next
                Catch ex As System.IO.IOException
                End Try
                Return Nothing
            End Function

        End Class

    End Namespace

End Namespace

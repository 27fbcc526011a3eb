' Drives Form1 as a user does, against the server stand-in on 127.0.0.1 (stubs/objects.txt):
' variables 11 Text (string), 12 Zahl (integer), 13 Temperatur (float), 14 Licht (boolean) and
' scripts 21 LichtAn, 22 LichtAus, all under the parent 2.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance of this class for each test, so each test gets its own Form1,
    ''' shown by the constructor and freed by Dispose; the server's state is not renewed this way.
    ''' </summary>
    Private ReadOnly Form As New Form1()

    ' The library keeps the callbacks that Start CallBack hands it; the callback test takes them back
    ' before its form is closed. It also writes from a thread of its own, on which the library calls back.
    <DllImport("TRIXI.dll")>
    Private Shared Function WriteInteger(ByVal VariableID As Integer, ByVal Value As Integer) As Integer
    End Function

    <DllImport("TRIXI.dll")>
    Private Shared Sub SetSimpleVarCallback(ByVal svc As IntPtr)
    End Sub

    <DllImport("TRIXI.dll")>
    Private Shared Sub SetVarChangeCallback(ByVal vc As IntPtr)
    End Sub

    <DllImport("TRIXI.dll")>
    Private Shared Sub SetVarUpdateCallback(ByVal vc As IntPtr)
    End Sub

    Shared Sub New()
        TrixiServer.Server.Start(3773)
    End Sub

    ''' <summary>
    ''' Typing the address is all that is shared; each test that needs the server still clicks
    ''' btConnect itself.
    ''' </summary>
    Public Sub New()
        Form.Show()
        Type("tbIP", "127.0.0.1")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub

    Private Sub Type(ByVal name As String, ByVal text As String)
        ' Find searches nested containers too; indexing (0) throws if Form1 has no control of that
        ' name, so a renamed control fails the test here.
        Form.Controls.Find(name, True)(0).Text = text
    End Sub

    Private Function Read(ByVal name As String) As String
        Return Form.Controls.Find(name, True)(0).Text
    End Function

    Private Function Box(ByVal name As String) As CheckBox
        Return CType(Form.Controls.Find(name, True)(0), CheckBox)
    End Function

    ' Clicks the button and returns the text of the message box that it shows, closed here, or Nothing
    ' (Mono's message box keeps its text in msgbox_text).
    Private Function Click(ByVal name As String) As String
        Dim shown As String = Nothing
        ' A Windows Forms timer ticks only while messages are pumped, which happens inside the
        ' modal loop of a message box that the click opens; a click that opens none returns before
        ' any tick, Dispose then stops the timer, and shown stays Nothing.
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    ' The open forms are copied into a list first because closing
                                    ' one changes Application.OpenForms during the loop; any form
                                    ' other than the test's own is taken for the message box.
                                    For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
                                        If f IsNot Form Then
                                            shown = CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                                            f.Close()
                                        End If
                                    Next
                                End Sub
        closer.Start()
        Try
            CType(Form.Controls.Find(name, True)(0), Button).PerformClick()
        Finally
            closer.Dispose()
        End Try
        Return shown
    End Function

    <Fact>
    Public Sub ConnectSaysWhetherTheServerIsReached()
        Assert.Equal("Connected", Click("btConnect"))
        Type("tbIP", "127.0.0.2")
        Assert.Equal("Connection failed", Click("btConnect"))
    End Sub

    <Fact>
    Public Sub IsOnlineWhileConnected()
        Click("btConnect")
        Assert.Equal("Is Online!!", Click("btIsOnline"))
    End Sub

    <Fact>
    Public Sub DisconnectLeavesTheLibraryOffline()
        Click("btConnect")
        ' Disconnect opens no message box, so Click gives Nothing.
        Assert.Null(Click("btDisconnect"))
        Assert.Equal("Is Offline!!", Click("btIsOnline"))
    End Sub

    <Fact>
    Public Sub LogFileGetsTheCallsAndMessages()
        ' Deleting first keeps text from earlier runs out of the assertions; the path is relative
        ' to the working directory.
        File.Delete("TRIXI.log")
        Click("btLogFile")
        Click("btConnect")
        Type("tbWIID", "12")
        Type("tbWriteInteger", "5")
        Click("btSendInteger")
        Dim log As String = File.ReadAllText("TRIXI.log")
        Assert.Contains("Connect(127.0.0.1, 3773) = 1", log)
        Assert.Contains("WriteInteger(12, 5) = 1", log)
        Assert.Contains("Message: UPDATE 12 ", log)
    End Sub

    <Fact>
    Public Sub StringSentReadsBack()
        Click("btConnect")
        Type("tbWSID", "11")
        Type("tbWriteString", "Guten Tag")
        Click("btSendString")
        ' Each read-back test empties its box before receiving, so the assertion can only pass if
        ' the receive filled it in.
        Type("tbWriteString", "")
        Click("btReceiveString")
        Assert.Equal("Guten Tag", Read("tbWriteString"))
    End Sub

    <Fact>
    Public Sub IntegerSentReadsBack()
        Click("btConnect")
        Type("tbWIID", "12")
        Type("tbWriteInteger", "-73")
        Click("btSendInteger")
        Type("tbWriteInteger", "")
        Click("btReceiveInteger")
        Assert.Equal("-73", Read("tbWriteInteger"))
    End Sub

    <Fact>
    Public Sub FloatSentReadsBack()
        Click("btConnect")
        Type("tbWFID", "13")
        Type("tbWriteFloat", (2.25).ToString())
        Click("btSendFloat")
        Type("tbWriteFloat", "")
        Click("btReceiveFloat")
        Assert.Equal((2.25).ToString(), Read("tbWriteFloat"))
    End Sub

    <Fact>
    Public Sub BooleanSentReadsBack()
        Click("btConnect")
        Type("tbWBID", "14")
        For Each value As Boolean In {True, False}
            Box("cbBoolean").Checked = value
            Click("btSendBoolean")
            ' Turning the box to the opposite before receiving means only the received value can
            ' set it back; both True and False are tried.
            Box("cbBoolean").Checked = Not value
            Click("btReceiveBoolean")
            Assert.Equal(value, Box("cbBoolean").Checked)
        Next
    End Sub

    <Fact>
    Public Sub RunScriptMakesItsAssignments()
        Click("btConnect")
        ' Running LichtAus before LichtAn makes the second read show a change, from 0 to 100, the
        ' values these scripts' assignments give variable 12; RUN writes each assignment through
        ' the same typed write as WRITE.
        Type("tbRSID", "22")
        Click("btRunScript")
        Type("tbWIID", "12")
        Click("btReceiveInteger")
        Assert.Equal("0", Read("tbWriteInteger"))
        Type("tbRSID", "21")
        Click("btRunScript")
        Click("btReceiveInteger")
        Assert.Equal("100", Read("tbWriteInteger"))
    End Sub

    <Fact>
    Public Sub ScriptIDFoundByName()
        Click("btConnect")
        Type("tbScriptName", "LichtAus")
        Type("tbParentID", "2")
        Click("btGetScriptID")
        ' FIND matches kind, parent and name exactly and answers with the key of the first match.
        Assert.Equal("22", Read("tbScriptID"))
    End Sub

    <Fact>
    Public Sub VariableIDFoundByName()
        Click("btConnect")
        Type("tbVarName", "Temperatur")
        Type("tbParentIDVar", "2")
        Click("btGetVarID")
        Assert.Equal("13", Read("tbVarID"))
    End Sub

    <Fact>
    Public Sub VariableExists()
        Click("btConnect")
        Type("tbVarExID", "14")
        Click("btVarEx")
        Assert.True(Box("cbVarEx").Checked)
    End Sub

    <Fact>
    Public Sub ScriptExists()
        Click("btConnect")
        Type("tbScriptExID", "21")
        Click("btScriptEx")
        Assert.True(Box("cbScriptEx").Checked)
    End Sub

    <Fact>
    Public Sub StartCallBackShowsTheCallbacksOfASend()
        Click("btConnect")
        Click("btCallBack")
        Type("tbWIID", "12")
        Click("btReceiveInteger")
        Dim value As String = CStr(CInt(Read("tbWriteInteger")) + 1)
        Type("tbWriteInteger", value)
        Try
            Click("btSendInteger")
            Dim update As String = "VarUpdateCallback: 12   " & value & vbCrLf
            Dim shown As String = update & "SimpleVarCallback: 12" & vbCrLf & "VarChangeCallback: 12   " & value & vbCrLf
            Assert.Equal(shown, Read("tbCallBack"))
            Click("btSendInteger")
            Assert.Equal(shown & update, Read("tbCallBack"))

            Dim writers As New List(Of Threading.Thread)
            ' Records the thread on which each change of the callback text runs.
            AddHandler Form.Controls.Find("tbCallBack", True)(0).TextChanged, Sub() writers.Add(Threading.Thread.CurrentThread)
            Dim later As Integer = CInt(value) + 1
            ' WriteInteger is called straight into the library from a new thread, so the callbacks
            ' come on that thread rather than the form's.
            Dim other As New Threading.Thread(Sub() WriteInteger(12, later))
            other.Start()
            other.Join()
            ' After Join the write has returned; DoEvents then runs whatever the form posted to
            ' its own thread, so the text is complete before it is read.
            Application.DoEvents()
            Assert.Equal(shown & update & "VarUpdateCallback: 12   " & later & vbCrLf & "SimpleVarCallback: 12" & vbCrLf &
                         "VarChangeCallback: 12   " & later & vbCrLf, Read("tbCallBack"))
            ' Every change of the text must have run on the test's thread, the one that created
            ' the form; the equality check above ensures the text changed, so the list is not
            ' empty.
            Assert.All(writers, Sub(writer) Assert.Same(Threading.Thread.CurrentThread, writer))
        Finally
            ' In Finally so the callbacks are cleared even when an assertion above fails.
            SetSimpleVarCallback(IntPtr.Zero)
            SetVarChangeCallback(IntPtr.Zero)
            SetVarUpdateCallback(IntPtr.Zero)
        End Try
    End Sub

    <Fact>
    Public Sub WrongTypesUnknownNamesAndUnknownIDsAreRefused()
        Click("btConnect")
        Type("tbWSID", "11")
        Type("tbWriteString", "vorher")
        Click("btSendString")
        Type("tbWIID", "11")
        Type("tbWriteInteger", "9")
        Click("btSendInteger")
        Click("btReceiveString")
        Assert.Equal("vorher", Read("tbWriteString"))
        ' READ also checks the type, so reading 11 as an integer is refused and the box shows 0.
        Click("btReceiveInteger")
        Assert.Equal("0", Read("tbWriteInteger"))

        Type("tbVarName", "Temperatur")
        ' Temperatur sits under parent 2, so a search under parent 1 finds nothing and the ID box
        ' shows 0.
        Type("tbParentIDVar", "1")
        Click("btGetVarID")
        Assert.Equal("0", Read("tbVarID"))
        Type("tbScriptName", "Nix")
        Type("tbParentID", "2")
        Click("btGetScriptID")
        Assert.Equal("0", Read("tbScriptID"))

        ' 21 is a script, and EXISTS compares the kind as well as the ID, so it is not found as a
        ' variable.
        Type("tbVarExID", "21")
        Click("btVarEx")
        Assert.False(Box("cbVarEx").Checked)
        Type("tbScriptExID", "99")
        Click("btScriptEx")
        Assert.False(Box("cbScriptEx").Checked)
        Type("tbWSID", "99")
        ' Reading the unknown ID 99 leaves the string box empty.
        Click("btReceiveString")
        Assert.Equal("", Read("tbWriteString"))
    End Sub
End Class

' -----------------------------------------------------------------------------------------------------------------------------
' Anwendung der Trixi Library
' Trixi.dll muss im selben Ordner wie diese Anwendung liegen
' -----------------------------------------------------------------------------------------------------------------------------

' Trixi Referenz
Imports System.Runtime.InteropServices

' Namespace der Anwendung
Public Class Form1
    ' CallBack Funktionen als Delegate deklarieren
    Public Delegate Sub SimpleVarCallback(ByVal ID As Integer)
    ''' <summary>
    ''' The marshaller turns each delegate into a native function pointer that uses the StdCall
    ''' convention given on the setter imports; the Double Time argument is passed through to the
    ''' handlers, but none of them shows it.
    ''' </summary>
    Public Delegate Sub VarCallback(ByVal ID As Integer, ByVal Time As Double, ByVal Value As String)

    ' Import der Trixi.dll mit ihren Funktionen
    ' ----------------------------------------------------------------------------------------------------------------------------------------
    <DllImport("TRIXI.dll")> _
    Private Shared Function Connect(ByVal IP As String, ByVal Port As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Every import here uses the default DllImport settings: String parameters are marshalled as
    ''' ANSI, and Boolean parameters and results as a four-byte Win32 BOOL.
    ''' </summary>
    <DllImport("TRIXI.dll")> _
    Private Shared Function Disconnect() As Boolean
    End Function

    <DllImport("TRIXI.dll")> _
    Private Shared Function IsOnline() As Boolean
    End Function

    ''' <summary>
    ''' The Write functions return an Integer, but none of the button handlers below inspects it.
    ''' </summary>
    <DllImport("TRIXI.dll")> _
    Private Shared Function WriteString(ByVal VariableID As Integer, ByVal Value As String) As Integer
    End Function

    <DllImport("TRIXI.dll")> _
    Private Shared Function WriteInteger(ByVal VariableID As Integer, ByVal Value As Integer) As Integer
    End Function

    <DllImport("TRIXI.dll")> _
    Private Shared Function WriteFloat(ByVal VariableID As Integer, ByVal Value As Double) As Integer
    End Function

    <DllImport("TRIXI.dll")> _
    Private Shared Function WriteBoolean(ByVal VariableID As Integer, ByVal Value As Boolean) As Integer
    End Function

    ''' <summary>
    ''' The returned native string is copied into a managed String by the marshaller before the call
    ''' completes.
    ''' </summary>
    <DllImport("TRIXI.dll")> _
    Private Shared Function ReadString(ByVal VariableID As Integer) As String
    End Function

    <DllImport("TRIXI.dll")> _
    Private Shared Function ReadInteger(ByVal VariableID As Integer) As Integer
    End Function

    <DllImport("TRIXI.dll")> _
    Private Shared Function ReadFloat(ByVal VariableID As Integer) As Double
    End Function

    <DllImport("TRIXI.dll")> _
    Private Shared Function ReadBoolean(ByVal VariableID As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Scripts and variables are both addressed by integer IDs; the two GetIDByName imports below
    ''' resolve a name within a parent ID into such an ID.
    ''' </summary>
    <DllImport("TRIXI.dll")> _
    Private Shared Function RunScript(ByVal ScriptID As Integer) As Integer
    End Function

    <DllImport("TRIXI.dll")> _
    Private Shared Function GetScriptIDByName(ByVal Script As String, ByVal ParentID As Integer) As Integer
    End Function

    <DllImport("TRIXI.dll")> _
    Private Shared Function GetVariableIDByName(ByVal Variable As String, ByVal ParentID As Integer) As Integer
    End Function

    <DllImport("TRIXI.dll")> _
    Private Shared Sub WriteDebugFile(ByVal FilePath As String, ByVal MsgSink As Boolean)
    End Sub

    <DllImport("TRIXI.dll")> _
    Private Shared Function VariableExists(ByVal VariableID As Integer) As Boolean
    End Function

    <DllImport("TRIXI.dll")> _
    Private Shared Function ScriptExists(ByVal ScriptID As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Only the delegate crosses into the library, so the caller must keep a managed reference to
    ''' it for as long as the library may call it; see the fields further down.
    ''' </summary>
    <DllImport("TRIXI.dll", CallingConvention:=CallingConvention.StdCall)> _
    Private Shared Sub SetSimpleVarCallback(ByVal svc As SimpleVarCallback)
    End Sub

    <DllImport("TRIXI.dll", CallingConvention:=CallingConvention.StdCall)> _
    Private Shared Sub SetVarChangeCallback(ByVal vc As VarCallback)
    End Sub

    <DllImport("TRIXI.dll", CallingConvention:=CallingConvention.StdCall)> _
    Private Shared Sub SetVarUpdateCallback(ByVal vc As VarCallback)
    End Sub
    ' ----------------------------------------------------------------------------------------------------------------------------------------

    ' Connect Button
    ' --------------------------------------------------------------
    Private Sub btConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConnect.Click
        ' Only the address comes from the form, and the port is fixed at 3773; the Boolean result
        ' alone decides which message appears.
        If Connect(tbIP.Text, 3773) Then
            MessageBox.Show("Connected")
        Else
            MessageBox.Show("Connection failed")
        End If
    End Sub

    ' Disconnect Button
    ' --------------------------------------------------------------
    Private Sub btDisconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDisconnect.Click
        ' Unlike Connect, the result is discarded and nothing is shown, so IsOnline is the way to
        ' check the state afterwards.
        Disconnect()
    End Sub

    ' Log File einschalten
    ' --------------------------------------------------------------
    Private Sub btLogFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLogFile.Click
        ' Die Debug Datei trixi.log wird im selben Ordner 
        ' wie diese Anwendung angelegt. Der Pfad kann auch
        ' vorgegeben werden.
        WriteDebugFile("TRIXI.log", True)
    End Sub

    ' ----------------------------------------------------------------------------------------------------------------------------------------
    ' String Funktionen
    ' Senden und Empfangen Button
    ' --------------------------------------------------------------
    Private Sub btSendString_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSendString.Click
        ' CType on the ID text parses a number and rounds it, so "7" gives 7 and "2.5" gives 2 by
        ' banker's rounding, while empty or non-numeric text throws InvalidCastException out of
        ' the handler.
        WriteString(CType(tbWSID.Text, Integer), tbWriteString.Text)
    End Sub

    Private Sub btReceiveString_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btReceiveString.Click
        ' The same textbox serves as both input and output, so a read replaces whatever was typed
        ' there.
        tbWriteString.Text = ReadString(CType(tbWSID.Text, Integer))
    End Sub

    ' ----------------------------------------------------------------------------------------------------------------------------------------
    ' Integer Funktionen
    ' Senden und Empfangen Button

    Private Sub btSendInteger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSendInteger.Click
        ' Integer.Parse is stricter than the CType used for the ID: "2.5" or an empty box throws
        ' FormatException here, before anything is written.
        Dim n As Integer = Integer.Parse(tbWriteInteger.Text)
        WriteInteger(CType(tbWIID.Text, Integer), n)
    End Sub

    Private Sub btReceiveInteger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btReceiveInteger.Click
        ' The Integer result is converted to text implicitly, which relies on Option Strict being
        ' off.
        tbWriteInteger.Text = ReadInteger(CType(tbWIID.Text, Integer))
    End Sub

    ' ----------------------------------------------------------------------------------------------------------------------------------------
    ' IsOnline Button
    ' --------------------------------------------------------------
    Private Sub btIsOnline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btIsOnline.Click
        ' The library is asked afresh on every click; nothing in the form caches the connection
        ' state.
        If IsOnline() Then
            MessageBox.Show("Is Online!!")
        Else
            MessageBox.Show("Is Offline!!")
        End If
    End Sub

    ' ----------------------------------------------------------------------------------------------------------------------------------------
    ' Float Funktionen
    ' Senden und Empfangen Button

    Private Sub btSendFloat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSendFloat.Click
        ' Double.Parse uses the current culture, so with a German culture "1,5" gives 1.5; the
        ' read below formats with the same culture, so the value round-trips through the box.
        Dim n As Double = Double.Parse(tbWriteFloat.Text)
        WriteFloat(CType(tbWFID.Text, Integer), n)
    End Sub

    Private Sub btReceiveFloat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btReceiveFloat.Click
        tbWriteFloat.Text = ReadFloat(CType(tbWFID.Text, Integer))
    End Sub

    ' ----------------------------------------------------------------------------------------------------------------------------------------
    ' Boolean Funktionen
    ' Senden und Empfangen Button

    Private Sub btSendBoolean_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSendBoolean.Click
        ' The checkbox state is sent as the value, so there is no text to parse apart from the ID.
        WriteBoolean(CType(tbWBID.Text, Integer), cbBoolean.Checked)
    End Sub

    Private Sub btReceiveBoolean_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btReceiveBoolean.Click
        cbBoolean.Checked = ReadBoolean(CType(tbWBID.Text, Integer))
    End Sub

    ' ----------------------------------------------------------------------------------------------------------------------------------------
    ' Execute Funktionen
    ' Script ausfuehren Button
    Private Sub btRunScript_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRunScript.Click
        ' The Integer returned by RunScript is ignored, so a failed start gives no feedback here.
        RunScript(CType(tbRSID.Text, Integer))
    End Sub

    ' -----------------------------------------------------------------------------------------------------------------------------------------
    ' GetScriptIDByName Funktionen
    ' Script ID mit Parent ID und Name achbestellen Button

    Private Sub btGetScriptID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGetScriptID.Click
        ' Fehler abfangen
        Try
            ' Only an SEHException from the native call is caught, so a non-numeric ParentID still
            ' throws InvalidCastException from CType, outside this Catch.
            tbScriptID.Text = GetScriptIDByName(tbScriptName.Text, CType(tbParentID.Text, Integer))
        Catch ex As System.Runtime.InteropServices.SEHException
            ' In MessageBox.Show(text, caption) the second argument is the caption, so the
            ' exception message appears as the window title and the fixed German text as the body.
            MessageBox.Show("Scriptname oder ParentID falsch", ex.Message)
        End Try
    End Sub

    ' -----------------------------------------------------------------------------------------------------------------------------------------
    ' GetVariableIDByName Funktionen
    ' Variable ID mit Parent ID und Name achbestellen Button

    Private Sub btGetVarID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGetVarID.Click
        ' Fehler abfangen
        Try
            ' This handler is the same as the script lookup above, but it uses the variable name
            ' and parent boxes and writes the ID back into tbVarID.
            tbVarID.Text = GetVariableIDByName(tbVarName.Text, CType(tbParentIDVar.Text, Integer))
        Catch ex As System.Runtime.InteropServices.SEHException
            MessageBox.Show("Variablenname oder ParentID falsch", ex.Message)
        End Try
    End Sub

    ' ----------------------------------------------------------------------------------------------------------------------------------------
    ' VariableExists Funktionen
    ' Variable auf Existens pruefen

    Private Sub btVarEx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btVarEx.Click
        ' The checkbox only displays the answer; ticking it by hand has no effect on the library.
        cbVarEx.Checked = VariableExists(CType(tbVarExID.Text, Integer))
    End Sub

    ' ----------------------------------------------------------------------------------------------------------------------------------------
    ' ScriptExists Funktionen
    ' Script auf Existens pruefen

    Private Sub btScriptEx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btScriptEx.Click
        cbScriptEx.Checked = ScriptExists(CType(tbScriptExID.Text, Integer))
    End Sub

    ' -----------------------------------------------------------------------------------------------------------------------------------------
    ' CallBack initialisieren

    Private mySimpleVarCallback As SimpleVarCallback
    ''' <summary>
    ''' These fields keep the callback delegates reachable, so the garbage collector does not free
    ''' them while the library still holds the function pointers made from them.
    ''' </summary>
    Private myVarChangeCallback As VarCallback
    Private myVarUpdateCallback As VarCallback

    ''' <summary>
    ''' Each click builds fresh delegates, stores them in the fields first and only then registers
    ''' them, so every delegate the library receives is already referenced by the form.
    ''' </summary>
    Private Sub btCallBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCallBack.Click
        ' einfachen Callback Zeiger initialisieren
        mySimpleVarCallback = New SimpleVarCallback(AddressOf Me.SimpleVarCallbackImpl)
        ' Change and update use the same VarCallback signature but separate handlers, so the log
        ' line shows which of the two registrations fired.
        myVarChangeCallback = New VarCallback(AddressOf Me.VarChangeCallbackImpl)
        myVarUpdateCallback = New VarCallback(AddressOf Me.VarUpdateCallbackImpl)

        ' einfache Callback Funktion einsetzen
        SetSimpleVarCallback(mySimpleVarCallback)
        SetVarChangeCallback(myVarChangeCallback)
        SetVarUpdateCallback(myVarUpdateCallback)
    End Sub

    ' -----------------------------------------------------------------------------------------------------------------------------------------
    ' CallBack Funktionen

    Public Sub SimpleVarCallbackImpl(ByVal ID As Integer)
        ' The library may call back on a thread of its own. The callbacks then hand themselves to the
        ' form's thread with BeginInvoke, so that only that thread writes to tbCallBack, line by line.
        If InvokeRequired Then
            ' The call re-enters this same method on the form's thread, where InvokeRequired is
            ' False, so the second pass reaches the append; BeginInvoke returns at once, so the
            ' library's thread never waits for the form.
            BeginInvoke(New SimpleVarCallback(AddressOf SimpleVarCallbackImpl), ID)
            Return
        End If
        ' Each append rebuilds the whole Text string, so the work per callback grows with the
        ' length of the log.
        tbCallBack.Text = tbCallBack.Text & "SimpleVarCallback: " & ID & vbCrLf
    End Sub

    ''' <summary>
    ''' Time is received but not displayed; the handler follows the same marshal-then-append pattern
    ''' as the simple callback.
    ''' </summary>
    Public Sub VarChangeCallbackImpl(ByVal ID As Integer, ByVal Time As Double, ByVal Value As String)
        If InvokeRequired Then
            BeginInvoke(New VarCallback(AddressOf VarChangeCallbackImpl), ID, Time, Value)
            Return
        End If
        ' For ID 5 and Value "12" this appends "VarChangeCallback: 5   12" followed by CR LF.
        tbCallBack.Text = tbCallBack.Text & "VarChangeCallback: " & ID & "   " & Value & vbCrLf
    End Sub

    Public Sub VarUpdateCallbackImpl(ByVal ID As Integer, ByVal Time As Double, ByVal Value As String)
        If InvokeRequired Then
            ' The three arguments are passed in delegate order through BeginInvoke's parameter
            ' array, so the order must match the VarCallback signature.
            BeginInvoke(New VarCallback(AddressOf VarUpdateCallbackImpl), ID, Time, Value)
            Return
        End If
        ' Only the prefix text differs from the change handler, and it is the one thing that tells
        ' the two events apart in the shared textbox.
        tbCallBack.Text = tbCallBack.Text & "VarUpdateCallback: " & ID & "   " & Value & vbCrLf
    End Sub
    ' -----------------------------------------------------------------------------------------------------------------------------------------

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Zugriffe von einem anderen Thread erlauben
        Control.CheckForIllegalCrossThreadCalls = False
    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btLogFile = New System.Windows.Forms.Button
        Me.btIsOnline = New System.Windows.Forms.Button
        Me.tbIP = New System.Windows.Forms.TextBox
        Me.btDisconnect = New System.Windows.Forms.Button
        Me.lbDisIP = New System.Windows.Forms.Label
        Me.btConnect = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btReceiveString = New System.Windows.Forms.Button
        Me.btSendString = New System.Windows.Forms.Button
        Me.lbDisWriteString = New System.Windows.Forms.Label
        Me.tbWriteString = New System.Windows.Forms.TextBox
        Me.lbDisWSID = New System.Windows.Forms.Label
        Me.tbWSID = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btReceiveInteger = New System.Windows.Forms.Button
        Me.btSendInteger = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbWriteInteger = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbWIID = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btReceiveFloat = New System.Windows.Forms.Button
        Me.btSendFloat = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbWriteFloat = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbWFID = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.cbBoolean = New System.Windows.Forms.CheckBox
        Me.btReceiveBoolean = New System.Windows.Forms.Button
        Me.btSendBoolean = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.tbWBID = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.btRunScript = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbRSID = New System.Windows.Forms.TextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbParentID = New System.Windows.Forms.TextBox
        Me.btGetScriptID = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.tbScriptName = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.tbScriptID = New System.Windows.Forms.TextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.tbParentIDVar = New System.Windows.Forms.TextBox
        Me.btGetVarID = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.tbVarName = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.tbVarID = New System.Windows.Forms.TextBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.cbVarEx = New System.Windows.Forms.CheckBox
        Me.btVarEx = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.tbVarExID = New System.Windows.Forms.TextBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.cbScriptEx = New System.Windows.Forms.CheckBox
        Me.btScriptEx = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.tbScriptExID = New System.Windows.Forms.TextBox
        Me.btCallBack = New System.Windows.Forms.Button
        Me.tbCallBack = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btLogFile)
        Me.GroupBox1.Controls.Add(Me.btIsOnline)
        Me.GroupBox1.Controls.Add(Me.tbIP)
        Me.GroupBox1.Controls.Add(Me.btDisconnect)
        Me.GroupBox1.Controls.Add(Me.lbDisIP)
        Me.GroupBox1.Controls.Add(Me.btConnect)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(462, 108)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Verbinden"
        '
        'btLogFile
        '
        Me.btLogFile.Location = New System.Drawing.Point(267, 45)
        Me.btLogFile.Name = "btLogFile"
        Me.btLogFile.Size = New System.Drawing.Size(80, 50)
        Me.btLogFile.TabIndex = 9
        Me.btLogFile.Text = "Log File"
        Me.btLogFile.UseVisualStyleBackColor = True
        '
        'btIsOnline
        '
        Me.btIsOnline.Location = New System.Drawing.Point(181, 45)
        Me.btIsOnline.Name = "btIsOnline"
        Me.btIsOnline.Size = New System.Drawing.Size(80, 50)
        Me.btIsOnline.TabIndex = 8
        Me.btIsOnline.Text = "Is Online?"
        Me.btIsOnline.UseVisualStyleBackColor = True
        '
        'tbIP
        '
        Me.tbIP.Location = New System.Drawing.Point(31, 19)
        Me.tbIP.Name = "tbIP"
        Me.tbIP.Size = New System.Drawing.Size(422, 20)
        Me.tbIP.TabIndex = 5
        Me.tbIP.Text = "192.168.2.103"
        '
        'btDisconnect
        '
        Me.btDisconnect.Location = New System.Drawing.Point(95, 45)
        Me.btDisconnect.Name = "btDisconnect"
        Me.btDisconnect.Size = New System.Drawing.Size(80, 50)
        Me.btDisconnect.TabIndex = 7
        Me.btDisconnect.Text = "Disconnect"
        Me.btDisconnect.UseVisualStyleBackColor = True
        '
        'lbDisIP
        '
        Me.lbDisIP.AutoSize = True
        Me.lbDisIP.Location = New System.Drawing.Point(6, 22)
        Me.lbDisIP.Name = "lbDisIP"
        Me.lbDisIP.Size = New System.Drawing.Size(20, 13)
        Me.lbDisIP.TabIndex = 6
        Me.lbDisIP.Text = "IP:"
        '
        'btConnect
        '
        Me.btConnect.Location = New System.Drawing.Point(9, 45)
        Me.btConnect.Name = "btConnect"
        Me.btConnect.Size = New System.Drawing.Size(80, 50)
        Me.btConnect.TabIndex = 4
        Me.btConnect.Text = "Connect"
        Me.btConnect.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btReceiveString)
        Me.GroupBox2.Controls.Add(Me.btSendString)
        Me.GroupBox2.Controls.Add(Me.lbDisWriteString)
        Me.GroupBox2.Controls.Add(Me.tbWriteString)
        Me.GroupBox2.Controls.Add(Me.lbDisWSID)
        Me.GroupBox2.Controls.Add(Me.tbWSID)
        Me.GroupBox2.Location = New System.Drawing.Point(23, 148)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(228, 154)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "String"
        '
        'btReceiveString
        '
        Me.btReceiveString.Location = New System.Drawing.Point(115, 95)
        Me.btReceiveString.Name = "btReceiveString"
        Me.btReceiveString.Size = New System.Drawing.Size(100, 50)
        Me.btReceiveString.TabIndex = 6
        Me.btReceiveString.Text = "Receive"
        Me.btReceiveString.UseVisualStyleBackColor = True
        '
        'btSendString
        '
        Me.btSendString.Location = New System.Drawing.Point(13, 95)
        Me.btSendString.Name = "btSendString"
        Me.btSendString.Size = New System.Drawing.Size(100, 50)
        Me.btSendString.TabIndex = 5
        Me.btSendString.Text = "Send"
        Me.btSendString.UseVisualStyleBackColor = True
        '
        'lbDisWriteString
        '
        Me.lbDisWriteString.AutoSize = True
        Me.lbDisWriteString.Location = New System.Drawing.Point(10, 53)
        Me.lbDisWriteString.Name = "lbDisWriteString"
        Me.lbDisWriteString.Size = New System.Drawing.Size(34, 13)
        Me.lbDisWriteString.TabIndex = 3
        Me.lbDisWriteString.Text = "String"
        '
        'tbWriteString
        '
        Me.tbWriteString.Location = New System.Drawing.Point(13, 69)
        Me.tbWriteString.Name = "tbWriteString"
        Me.tbWriteString.Size = New System.Drawing.Size(202, 20)
        Me.tbWriteString.TabIndex = 2
        '
        'lbDisWSID
        '
        Me.lbDisWSID.AutoSize = True
        Me.lbDisWSID.Location = New System.Drawing.Point(6, 28)
        Me.lbDisWSID.Name = "lbDisWSID"
        Me.lbDisWSID.Size = New System.Drawing.Size(21, 13)
        Me.lbDisWSID.TabIndex = 1
        Me.lbDisWSID.Text = "ID:"
        '
        'tbWSID
        '
        Me.tbWSID.Location = New System.Drawing.Point(33, 25)
        Me.tbWSID.Name = "tbWSID"
        Me.tbWSID.Size = New System.Drawing.Size(182, 20)
        Me.tbWSID.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btReceiveInteger)
        Me.GroupBox3.Controls.Add(Me.btSendInteger)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.tbWriteInteger)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.tbWIID)
        Me.GroupBox3.Location = New System.Drawing.Point(491, 148)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(228, 154)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Integer"
        '
        'btReceiveInteger
        '
        Me.btReceiveInteger.Location = New System.Drawing.Point(119, 87)
        Me.btReceiveInteger.Name = "btReceiveInteger"
        Me.btReceiveInteger.Size = New System.Drawing.Size(100, 50)
        Me.btReceiveInteger.TabIndex = 12
        Me.btReceiveInteger.Text = "Receive"
        Me.btReceiveInteger.UseVisualStyleBackColor = True
        '
        'btSendInteger
        '
        Me.btSendInteger.Location = New System.Drawing.Point(17, 87)
        Me.btSendInteger.Name = "btSendInteger"
        Me.btSendInteger.Size = New System.Drawing.Size(100, 50)
        Me.btSendInteger.TabIndex = 11
        Me.btSendInteger.Text = "Send"
        Me.btSendInteger.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Integer"
        '
        'tbWriteInteger
        '
        Me.tbWriteInteger.Location = New System.Drawing.Point(17, 61)
        Me.tbWriteInteger.Name = "tbWriteInteger"
        Me.tbWriteInteger.Size = New System.Drawing.Size(202, 20)
        Me.tbWriteInteger.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "ID:"
        '
        'tbWIID
        '
        Me.tbWIID.Location = New System.Drawing.Point(37, 17)
        Me.tbWIID.Name = "tbWIID"
        Me.tbWIID.Size = New System.Drawing.Size(182, 20)
        Me.tbWIID.TabIndex = 7
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btReceiveFloat)
        Me.GroupBox4.Controls.Add(Me.btSendFloat)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.tbWriteFloat)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.tbWFID)
        Me.GroupBox4.Location = New System.Drawing.Point(257, 148)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(228, 154)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Float"
        '
        'btReceiveFloat
        '
        Me.btReceiveFloat.Location = New System.Drawing.Point(119, 87)
        Me.btReceiveFloat.Name = "btReceiveFloat"
        Me.btReceiveFloat.Size = New System.Drawing.Size(100, 50)
        Me.btReceiveFloat.TabIndex = 12
        Me.btReceiveFloat.Text = "Receive"
        Me.btReceiveFloat.UseVisualStyleBackColor = True
        '
        'btSendFloat
        '
        Me.btSendFloat.Location = New System.Drawing.Point(17, 87)
        Me.btSendFloat.Name = "btSendFloat"
        Me.btSendFloat.Size = New System.Drawing.Size(100, 50)
        Me.btSendFloat.TabIndex = 11
        Me.btSendFloat.Text = "Send"
        Me.btSendFloat.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Float"
        '
        'tbWriteFloat
        '
        Me.tbWriteFloat.Location = New System.Drawing.Point(17, 61)
        Me.tbWriteFloat.Name = "tbWriteFloat"
        Me.tbWriteFloat.Size = New System.Drawing.Size(202, 20)
        Me.tbWriteFloat.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(21, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "ID:"
        '
        'tbWFID
        '
        Me.tbWFID.Location = New System.Drawing.Point(37, 17)
        Me.tbWFID.Name = "tbWFID"
        Me.tbWFID.Size = New System.Drawing.Size(182, 20)
        Me.tbWFID.TabIndex = 7
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cbBoolean)
        Me.GroupBox5.Controls.Add(Me.btReceiveBoolean)
        Me.GroupBox5.Controls.Add(Me.btSendBoolean)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.tbWBID)
        Me.GroupBox5.Location = New System.Drawing.Point(23, 308)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(223, 154)
        Me.GroupBox5.TabIndex = 9
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Boolean"
        '
        'cbBoolean
        '
        Me.cbBoolean.AutoSize = True
        Me.cbBoolean.Location = New System.Drawing.Point(74, 53)
        Me.cbBoolean.Name = "cbBoolean"
        Me.cbBoolean.Size = New System.Drawing.Size(65, 17)
        Me.cbBoolean.TabIndex = 19
        Me.cbBoolean.Text = "Boolean"
        Me.cbBoolean.UseVisualStyleBackColor = True
        '
        'btReceiveBoolean
        '
        Me.btReceiveBoolean.Location = New System.Drawing.Point(116, 87)
        Me.btReceiveBoolean.Name = "btReceiveBoolean"
        Me.btReceiveBoolean.Size = New System.Drawing.Size(100, 50)
        Me.btReceiveBoolean.TabIndex = 18
        Me.btReceiveBoolean.Text = "Receive"
        Me.btReceiveBoolean.UseVisualStyleBackColor = True
        '
        'btSendBoolean
        '
        Me.btSendBoolean.Location = New System.Drawing.Point(14, 87)
        Me.btSendBoolean.Name = "btSendBoolean"
        Me.btSendBoolean.Size = New System.Drawing.Size(100, 50)
        Me.btSendBoolean.TabIndex = 17
        Me.btSendBoolean.Text = "Send"
        Me.btSendBoolean.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "ID:"
        '
        'tbWBID
        '
        Me.tbWBID.Location = New System.Drawing.Point(34, 17)
        Me.tbWBID.Name = "tbWBID"
        Me.tbWBID.Size = New System.Drawing.Size(182, 20)
        Me.tbWBID.TabIndex = 13
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btRunScript)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.tbRSID)
        Me.GroupBox6.Location = New System.Drawing.Point(491, 15)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(220, 108)
        Me.GroupBox6.TabIndex = 10
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Run Script"
        '
        'btRunScript
        '
        Me.btRunScript.Location = New System.Drawing.Point(66, 45)
        Me.btRunScript.Name = "btRunScript"
        Me.btRunScript.Size = New System.Drawing.Size(100, 50)
        Me.btRunScript.TabIndex = 12
        Me.btRunScript.Text = "Run"
        Me.btRunScript.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(21, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "ID:"
        '
        'tbRSID
        '
        Me.tbRSID.Location = New System.Drawing.Point(30, 22)
        Me.tbRSID.Name = "tbRSID"
        Me.tbRSID.Size = New System.Drawing.Size(182, 20)
        Me.tbRSID.TabIndex = 9
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label9)
        Me.GroupBox7.Controls.Add(Me.tbParentID)
        Me.GroupBox7.Controls.Add(Me.btGetScriptID)
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Controls.Add(Me.tbScriptName)
        Me.GroupBox7.Controls.Add(Me.Label8)
        Me.GroupBox7.Controls.Add(Me.tbScriptID)
        Me.GroupBox7.Location = New System.Drawing.Point(257, 308)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(228, 154)
        Me.GroupBox7.TabIndex = 11
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Get Script ID by Name"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(14, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Parent-ID:"
        '
        'tbParentID
        '
        Me.tbParentID.Location = New System.Drawing.Point(75, 22)
        Me.tbParentID.Name = "tbParentID"
        Me.tbParentID.Size = New System.Drawing.Size(144, 20)
        Me.tbParentID.TabIndex = 12
        '
        'btGetScriptID
        '
        Me.btGetScriptID.Location = New System.Drawing.Point(17, 87)
        Me.btGetScriptID.Name = "btGetScriptID"
        Me.btGetScriptID.Size = New System.Drawing.Size(100, 50)
        Me.btGetScriptID.TabIndex = 11
        Me.btGetScriptID.Text = "Get"
        Me.btGetScriptID.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Script Name"
        '
        'tbScriptName
        '
        Me.tbScriptName.Location = New System.Drawing.Point(17, 61)
        Me.tbScriptName.Name = "tbScriptName"
        Me.tbScriptName.Size = New System.Drawing.Size(202, 20)
        Me.tbScriptName.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(116, 106)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(21, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "ID:"
        '
        'tbScriptID
        '
        Me.tbScriptID.Location = New System.Drawing.Point(136, 103)
        Me.tbScriptID.Name = "tbScriptID"
        Me.tbScriptID.Size = New System.Drawing.Size(83, 20)
        Me.tbScriptID.TabIndex = 7
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label10)
        Me.GroupBox8.Controls.Add(Me.tbParentIDVar)
        Me.GroupBox8.Controls.Add(Me.btGetVarID)
        Me.GroupBox8.Controls.Add(Me.Label11)
        Me.GroupBox8.Controls.Add(Me.tbVarName)
        Me.GroupBox8.Controls.Add(Me.Label12)
        Me.GroupBox8.Controls.Add(Me.tbVarID)
        Me.GroupBox8.Location = New System.Drawing.Point(491, 308)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(228, 154)
        Me.GroupBox8.TabIndex = 12
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Get Variable ID by Name"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 13)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Parent-ID:"
        '
        'tbParentIDVar
        '
        Me.tbParentIDVar.Location = New System.Drawing.Point(75, 22)
        Me.tbParentIDVar.Name = "tbParentIDVar"
        Me.tbParentIDVar.Size = New System.Drawing.Size(144, 20)
        Me.tbParentIDVar.TabIndex = 12
        '
        'btGetVarID
        '
        Me.btGetVarID.Location = New System.Drawing.Point(17, 87)
        Me.btGetVarID.Name = "btGetVarID"
        Me.btGetVarID.Size = New System.Drawing.Size(100, 50)
        Me.btGetVarID.TabIndex = 11
        Me.btGetVarID.Text = "Get"
        Me.btGetVarID.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(14, 45)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Variable Name"
        '
        'tbVarName
        '
        Me.tbVarName.Location = New System.Drawing.Point(17, 61)
        Me.tbVarName.Name = "tbVarName"
        Me.tbVarName.Size = New System.Drawing.Size(202, 20)
        Me.tbVarName.TabIndex = 9
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(116, 106)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(21, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "ID:"
        '
        'tbVarID
        '
        Me.tbVarID.Location = New System.Drawing.Point(136, 103)
        Me.tbVarID.Name = "tbVarID"
        Me.tbVarID.Size = New System.Drawing.Size(83, 20)
        Me.tbVarID.TabIndex = 7
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.cbVarEx)
        Me.GroupBox9.Controls.Add(Me.btVarEx)
        Me.GroupBox9.Controls.Add(Me.Label13)
        Me.GroupBox9.Controls.Add(Me.tbVarExID)
        Me.GroupBox9.Location = New System.Drawing.Point(23, 468)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(223, 108)
        Me.GroupBox9.TabIndex = 13
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Variable Exists"
        '
        'cbVarEx
        '
        Me.cbVarEx.AutoSize = True
        Me.cbVarEx.Location = New System.Drawing.Point(150, 66)
        Me.cbVarEx.Name = "cbVarEx"
        Me.cbVarEx.Size = New System.Drawing.Size(48, 17)
        Me.cbVarEx.TabIndex = 20
        Me.cbVarEx.Text = "Exist"
        Me.cbVarEx.UseVisualStyleBackColor = True
        '
        'btVarEx
        '
        Me.btVarEx.Location = New System.Drawing.Point(30, 48)
        Me.btVarEx.Name = "btVarEx"
        Me.btVarEx.Size = New System.Drawing.Size(100, 50)
        Me.btVarEx.TabIndex = 12
        Me.btVarEx.Text = "Go and Get it!"
        Me.btVarEx.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 13)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "ID:"
        '
        'tbVarExID
        '
        Me.tbVarExID.Location = New System.Drawing.Point(30, 22)
        Me.tbVarExID.Name = "tbVarExID"
        Me.tbVarExID.Size = New System.Drawing.Size(182, 20)
        Me.tbVarExID.TabIndex = 9
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.cbScriptEx)
        Me.GroupBox10.Controls.Add(Me.btScriptEx)
        Me.GroupBox10.Controls.Add(Me.Label14)
        Me.GroupBox10.Controls.Add(Me.tbScriptExID)
        Me.GroupBox10.Location = New System.Drawing.Point(262, 468)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(223, 108)
        Me.GroupBox10.TabIndex = 21
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Script Exists"
        '
        'cbScriptEx
        '
        Me.cbScriptEx.AutoSize = True
        Me.cbScriptEx.Location = New System.Drawing.Point(150, 66)
        Me.cbScriptEx.Name = "cbScriptEx"
        Me.cbScriptEx.Size = New System.Drawing.Size(48, 17)
        Me.cbScriptEx.TabIndex = 20
        Me.cbScriptEx.Text = "Exist"
        Me.cbScriptEx.UseVisualStyleBackColor = True
        '
        'btScriptEx
        '
        Me.btScriptEx.Location = New System.Drawing.Point(30, 48)
        Me.btScriptEx.Name = "btScriptEx"
        Me.btScriptEx.Size = New System.Drawing.Size(100, 50)
        Me.btScriptEx.TabIndex = 12
        Me.btScriptEx.Text = "Go and Get it!"
        Me.btScriptEx.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(21, 13)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "ID:"
        '
        'tbScriptExID
        '
        Me.tbScriptExID.Location = New System.Drawing.Point(30, 22)
        Me.tbScriptExID.Name = "tbScriptExID"
        Me.tbScriptExID.Size = New System.Drawing.Size(182, 20)
        Me.tbScriptExID.TabIndex = 9
        '
        'btCallBack
        '
        Me.btCallBack.Location = New System.Drawing.Point(795, 15)
        Me.btCallBack.Name = "btCallBack"
        Me.btCallBack.Size = New System.Drawing.Size(167, 42)
        Me.btCallBack.TabIndex = 22
        Me.btCallBack.Text = "Start CallBack"
        Me.btCallBack.UseVisualStyleBackColor = True
        '
        'tbCallBack
        '
        Me.tbCallBack.Location = New System.Drawing.Point(725, 70)
        Me.tbCallBack.Multiline = True
        Me.tbCallBack.Name = "tbCallBack"
        Me.tbCallBack.Size = New System.Drawing.Size(292, 506)
        Me.tbCallBack.TabIndex = 23
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1029, 594)
        Me.Controls.Add(Me.tbCallBack)
        Me.Controls.Add(Me.btCallBack)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tbIP As System.Windows.Forms.TextBox
    Friend WithEvents btDisconnect As System.Windows.Forms.Button
    Friend WithEvents lbDisIP As System.Windows.Forms.Label
    Friend WithEvents btConnect As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btSendString As System.Windows.Forms.Button
    Friend WithEvents lbDisWriteString As System.Windows.Forms.Label
    Friend WithEvents tbWriteString As System.Windows.Forms.TextBox
    Friend WithEvents lbDisWSID As System.Windows.Forms.Label
    Friend WithEvents tbWSID As System.Windows.Forms.TextBox
    Friend WithEvents btReceiveString As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btReceiveInteger As System.Windows.Forms.Button
    Friend WithEvents btSendInteger As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbWriteInteger As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbWIID As System.Windows.Forms.TextBox
    Friend WithEvents btIsOnline As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btReceiveFloat As System.Windows.Forms.Button
    Friend WithEvents btSendFloat As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbWriteFloat As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbWFID As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cbBoolean As System.Windows.Forms.CheckBox
    Friend WithEvents btReceiveBoolean As System.Windows.Forms.Button
    Friend WithEvents btSendBoolean As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbWBID As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btRunScript As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbRSID As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents btGetScriptID As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbScriptName As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbScriptID As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbParentID As System.Windows.Forms.TextBox
    Friend WithEvents btLogFile As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbParentIDVar As System.Windows.Forms.TextBox
    Friend WithEvents btGetVarID As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbVarName As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbVarID As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents cbVarEx As System.Windows.Forms.CheckBox
    Friend WithEvents btVarEx As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tbVarExID As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents cbScriptEx As System.Windows.Forms.CheckBox
    Friend WithEvents btScriptEx As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tbScriptExID As System.Windows.Forms.TextBox
    Friend WithEvents btCallBack As System.Windows.Forms.Button
    Friend WithEvents tbCallBack As System.Windows.Forms.TextBox

End Class

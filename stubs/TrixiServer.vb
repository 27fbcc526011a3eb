' Stand-in for the automation server that TRIXI.dll connects to; the real one can't be had here.
' It serves the objects of objects.txt on 127.0.0.1, port 3773 unless the first argument names
' another, to the library stand-in (TRIXI.c) in plain text lines, and pushes every write of a
' variable to all connected clients, before the writer gets its answer.
Public Module Server
    Private ReadOnly Objects As New Dictionary(Of Integer, TrixiObject)
    Private ReadOnly Clients As New List(Of StreamWriter)

    Private Class TrixiObject
        Public Kind, Name, Type, Value As String
        Public ParentID As Integer
    End Class

    Sub Main(ByVal args() As String)
        Start(If(args.Length > 0, CInt(args(0)), 3773))
        Console.WriteLine("TRIXI server stand-in listening on 127.0.0.1")
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Public Sub Start(ByVal port As Integer)
        For Each line As String In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "objects.txt"))
            If line = "" OrElse line.StartsWith("#") Then Continue For
            ' A variable's fifth field is "Type Value", a script's its assignments.
            Dim f() As String = line.Split(New Char() {" "c}, 5)
            Dim o As New TrixiObject With {.Kind = f(0), .ParentID = CInt(f(2)), .Name = f(3), .Value = If(f.Length > 4, f(4), "")}
            If o.Kind = "variable" Then
                o.Type = o.Value.Split(" "c)(0)
                o.Value = o.Value.Substring(o.Type.Length).TrimStart(" "c)
            End If
            Objects(CInt(f(1))) = o
        Next
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim accepting As New Thread(Sub()
                                        Do
                                            Dim client As TcpClient = listener.AcceptTcpClient()
                                            Dim serving As New Thread(Sub() Serve(client))
                                            serving.IsBackground = True
                                            serving.Start()
                                        Loop
                                    End Sub)
        accepting.IsBackground = True
        accepting.Start()
    End Sub

    Private Sub Serve(ByVal client As TcpClient)
        Dim reader As New StreamReader(client.GetStream())
        Dim writer As New StreamWriter(client.GetStream()) With {.AutoFlush = True, .NewLine = vbLf}
        SyncLock Objects
            Clients.Add(writer)
        End SyncLock
        Try
            Dim line As String = reader.ReadLine()
            Do While line IsNot Nothing
                SyncLock Objects
                    writer.WriteLine(Answer(line))
                End SyncLock
                line = reader.ReadLine()
            Loop
        Catch ex As IOException
        End Try
        SyncLock Objects
            Clients.Remove(writer)
        End SyncLock
        client.Close()
    End Sub

    ' Requests: PING, WRITE Type ID Value, READ Type ID, RUN ID, FIND Kind ParentID Name, EXISTS Kind ID.
    Private Function Answer(ByVal request As String) As String
        Dim f() As String = request.Split(New Char() {" "c}, 4)
        Select Case f(0)
            Case "PING"
                Return "OK"
            Case "WRITE"
                If Write(f(1), CInt(f(2)), f(3)) Then Return "OK"
            Case "READ"
                Dim o As TrixiObject = Find("variable", CInt(f(2)))
                If o IsNot Nothing AndAlso o.Type = f(1) Then Return "OK " & o.Value
            Case "RUN"
                Dim o As TrixiObject = Find("script", CInt(f(1)))
                If o IsNot Nothing Then
                    For Each assignment As String In o.Value.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                        Dim a() As String = assignment.Split(New Char() {"="c}, 2)
                        Dim v As TrixiObject = Find("variable", CInt(a(0)))
                        If v IsNot Nothing Then Write(v.Type, CInt(a(0)), a(1))
                    Next
                    Return "OK"
                End If
            Case "FIND"
                For Each pair As KeyValuePair(Of Integer, TrixiObject) In Objects
                    If pair.Value.Kind = f(1) AndAlso pair.Value.ParentID = CInt(f(2)) AndAlso pair.Value.Name = f(3) Then Return "OK " & pair.Key
                Next
            Case "EXISTS"
                If Find(f(1), CInt(f(2))) IsNot Nothing Then Return "OK"
        End Select
        Return "ERR"
    End Function

    Private Function Find(ByVal kind As String, ByVal id As Integer) As TrixiObject
        Dim o As TrixiObject = Nothing
        If Objects.TryGetValue(id, o) AndAlso o.Kind = kind Then Return o
        Return Nothing
    End Function

    ' A value of another type than the variable's, or one that doesn't read as that type, is refused.
    Private Function Write(ByVal type As String, ByVal id As Integer, ByVal value As String) As Boolean
        Dim o As TrixiObject = Find("variable", id)
        If o Is Nothing OrElse o.Type <> type Then Return False
        Dim i As Integer, d As Double, b As Boolean
        Select Case type
            Case "integer"
                If Not Integer.TryParse(value, NumberStyles.Integer, CultureInfo.InvariantCulture, i) Then Return False
                value = i.ToString(CultureInfo.InvariantCulture)
            Case "float"
                If Not Double.TryParse(value, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return False
                value = d.ToString("R", CultureInfo.InvariantCulture)
            Case "boolean"
                If Not Boolean.TryParse(value, b) Then Return False
                value = b.ToString()
        End Select
        Dim changed As Boolean = value <> o.Value
        o.Value = value
        Dim time As String = DateTime.Now.ToOADate().ToString("R", CultureInfo.InvariantCulture)
        For Each client As StreamWriter In Clients
            Try
                client.WriteLine("UPDATE " & id & " " & time & " " & value)
                If changed Then client.WriteLine("CHANGE " & id & " " & time & " " & value)
            Catch ex As IOException
            End Try
        Next
        Return True
    End Function
End Module

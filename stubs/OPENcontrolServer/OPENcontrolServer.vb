' STAND-IN for the OPENcontrol SOAP service of an OSAI controller, which cannot be had here. It
' plays one controller in memory and answers the operations CncLib's OSAI_OPEN calls, over HTTP
' on 127.0.0.1:8080 (the address is its argument). Every other operation gets the answer a
' controller gives to a command it does not know. Written from how the library calls it; it is
' not the maker's code. Start it with:
'   mono stubs/OPENcontrolServer/bin/Debug/net48/OPENcontrolServer.exe [http://127.0.0.1:8080/]
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.Xml
Imports System.Xml.Linq
Imports System.Xml.Serialization
Imports CncLib.OPENcontrol

''' <summary>
''' Plays one OSAI controller in memory and answers its SOAP operations. Mono hands every request to
''' Answer as a raw message. Answer reads the body element's name and namespace and passes them to
''' Play, which reads the arguments with a cached XmlSerializer and returns a reply object. A
''' Refusal thrown inside Play is turned into an error reply by Refused. Answer then writes the
''' reply as the name plus "-R" in the request's namespace, with the action plus "Response".
''' InstanceContextMode.Single and ConcurrencyMode.Single make one object hold all the state
''' (memories, texts, offset records, table locks and the public process, axis and message fields)
''' and take calls one at a time; Start must run before any request arrives.
''' </summary>
<ServiceContract>
Public Interface IOPENcontrolStandIn
    ' Mono's service side dispatches every request through this one catch-all operation.
    <OperationContract(Action:="*", ReplyAction:="*")>
    Function Answer(ByVal request As Message) As Message
End Interface

''' <summary>
''' Replies carry retval 1 on success. A refusal carries retval 0 with an error class and number
''' as OSAI.O_CheckRetError decodes them: class 2 (server) 26 for a wrong parameter, 12 and 13 for
''' a table lock already taken or not taken; class 4 (CNC) 257 for an unknown command and 512 for
''' a process that is not configured.
''' </summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Single)>
Public Class OPENcontrolServer
    Implements IOPENcontrolStandIn

    Public Class Axis
        Public Name As Char
        Public Process As UShort
        Public Position As Double
    End Class

    Public Class ProcessState
        Public ActiveLine As String = ""
        Public NcInfo As New GETINFO1DATA
        Public GCodes As UShort() = {}
    End Class

    ' Controller side: what the controller's operator, part program and PLC would set.
    Public SelectedProcess As UShort = 1
    Public ReadOnly Processes As New Dictionary(Of UShort, ProcessState) From {{1, New ProcessState}}
    Public ReadOnly Axes As New List(Of Axis) From {
        New Axis With {.Name = "X"c, .Process = 1}, New Axis With {.Name = "Y"c, .Process = 1}, New Axis With {.Name = "Z"c, .Process = 1}}
    Public ErrorMessage, EmergencyMessage, AnomalyMessage As String

    Private Const BOOT_PHASE As UShort = 4
    Private Const MEMORY_SIZE As Integer = 65536
    Private Const OFFSET_TABLE As UShort = 2
    Private Shared ReadOnly WordCodes As UShort() = {0, 1, 20, 21, 22, 62, 63}
    Private Shared ReadOnly DoubleCodes As UShort() = {40, 41, 42, 43, 44, 145}
    Private Shared ReadOnly TextCodes As UShort() = {18, 28, 45, 50, 102}

    Private ReadOnly Words As New Dictionary(Of UShort, UShort())
    Private ReadOnly Doubles As New Dictionary(Of UShort, Double())
    Private ReadOnly Texts As New Dictionary(Of String, String)
    Private ReadOnly OffsetRecords As New Dictionary(Of UInteger, OFFSETTABLEII)
    Private ReadOnly LockedTables As New HashSet(Of UShort)
    Private Shared ReadOnly Serializers As New Dictionary(Of String, XmlSerializer)

    Private Class Refusal
        Inherits Exception
        Public ReadOnly ErrClass, ErrNum As UInteger
        Public Sub New(ByVal errClass As UInteger, ByVal errNum As UInteger)
            Me.ErrClass = errClass
            Me.ErrNum = errNum
        End Sub
    End Class

    Public Shared Sub Main(ByVal args As String())
        Dim address As String = If(args.Length > 0, args(0), "http://127.0.0.1:8080/")
        Start(New OPENcontrolServer, address)
        Console.WriteLine("OPENcontrol stand-in listening on " & address)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    Public Shared Function Start(ByVal controller As OPENcontrolServer, ByVal address As String) As ServiceHost
        Dim host As New ServiceHost(controller, New Uri(address))
        host.AddServiceEndpoint(GetType(IOPENcontrolStandIn), New BasicHttpBinding, "")
        host.Open()
        Return host
    End Function

    Public Function Answer(ByVal request As Message) As Message Implements IOPENcontrolStandIn.Answer
        Dim body As XmlDictionaryReader = request.GetReaderAtBodyContents()
        Dim name As String = body.LocalName
        Dim ns As String = body.NamespaceURI
        Dim result As Object
        Try
            result = Play(name, ns, body)
        Catch r As Refusal
            result = Refused(name, ns, r)
        End Try
        Dim text As String
        If TypeOf result Is XElement Then
            text = result.ToString()
        Else
            Using s As New IO.StringWriter, w As XmlWriter = XmlWriter.Create(s, New XmlWriterSettings With {.OmitXmlDeclaration = True})
                Serializer(result.GetType(), name & "-R", ns).Serialize(w, result, New XmlSerializerNamespaces({XmlQualifiedName.Empty}))
                w.Flush()
                text = s.ToString()
            End Using
        End If
        Return Message.CreateMessage(request.Version, request.Headers.Action & "Response", XmlReader.Create(New IO.StringReader(text)))
    End Function

    ' A refusal takes the shape of the operation's reply type where that type carries the error
    ' fields, and is otherwise the bare retval, ErrClass and ErrNum elements.
    Private Shared Function Refused(ByVal name As String, ByVal ns As String, ByVal r As Refusal) As Object
        Dim type As Type = GetType(BootPhaseEnquiryR).Assembly.GetType("CncLib.OPENcontrol." & name & "R")
        If type IsNot Nothing AndAlso type.GetProperty("ErrClass") IsNot Nothing Then
            Dim reply As Object = Activator.CreateInstance(type)
            reply.ErrClass = r.ErrClass
            reply.ErrNum = r.ErrNum
            Return reply
        End If
        Return New XElement(XName.Get(name & "-R", ns), New XElement(XName.Get("retval", ns), 0),
                            New XElement(XName.Get("ErrClass", ns), r.ErrClass), New XElement(XName.Get("ErrNum", ns), r.ErrNum))
    End Function

    Private Shared Function Serializer(ByVal type As Type, ByVal element As String, ByVal ns As String) As XmlSerializer
        SyncLock Serializers
            Dim key As String = type.FullName & " " & element & " " & ns
            If Not Serializers.ContainsKey(key) Then Serializers(key) = New XmlSerializer(type, New XmlRootAttribute(element) With {.Namespace = ns})
            Return Serializers(key)
        End SyncLock
    End Function

    Private Shared Function Read(Of T)(ByVal body As XmlReader, ByVal name As String, ByVal ns As String) As T
        Return CType(Serializer(GetType(T), name, ns).Deserialize(body), T)
    End Function

    ' The memory of a code, or a refusal when the code, index or count is wrong.
    Private Shared Function Memory(Of T)(ByVal memories As Dictionary(Of UShort, T()), ByVal codes As UShort(), ByVal code As UShort, ByVal index As Integer, ByVal count As Integer) As T()
        If Array.IndexOf(codes, code) < 0 Or count < 1 Or index + count > MEMORY_SIZE Then Throw New Refusal(2, 26)
        If Not memories.ContainsKey(code) Then memories(code) = New T(MEMORY_SIZE - 1) {}
        Return memories(code)
    End Function

    Private Shared Function ReadMemory(Of T)(ByVal memories As Dictionary(Of UShort, T()), ByVal codes As UShort(), ByVal code As UShort, ByVal index As Integer, ByVal count As Integer) As T()
        Dim value(count - 1) As T
        Array.Copy(Memory(memories, codes, code, index, count), index, value, 0, count)
        Return value
    End Function

    ' Writes the first count of the given values, or refuses when fewer are given.
    Private Shared Sub WriteMemory(Of T)(ByVal memories As Dictionary(Of UShort, T()), ByVal codes As UShort(), ByVal code As UShort, ByVal index As Integer, ByVal count As Integer, ByVal value As T())
        Dim mem As T() = Memory(memories, codes, code, index, count)
        If value Is Nothing OrElse value.Length < count Then Throw New Refusal(2, 26)
        Array.Copy(value, 0, mem, index, count)
    End Sub

    Private Function Process(ByVal number As UShort) As ProcessState
        If Not Processes.ContainsKey(number) Then Throw New Refusal(4, 512)
        Return Processes(number)
    End Function

    Private Function Play(ByVal name As String, ByVal ns As String, ByVal body As XmlReader) As Object
        Select Case name
            Case "BootPhaseEnquiry"
                ' The boot phase is always the constant 4 in this stub, whereas a real controller
                ' reports whatever phase it is in.
                Return New BootPhaseEnquiryR With {.retval = 1, .Phase = BOOT_PHASE}
            Case "ReadVarWord"
                Dim a As ReadVarWord = Read(Of ReadVarWord)(body, name, ns)
                Return New ReadVarWordR With {.retval = 1, .Value = ReadMemory(Words, WordCodes, a.Code, a.Index, a.NumVar)}
            Case "WriteVarWord"
                Dim a As WriteVarWord = Read(Of WriteVarWord)(body, name, ns)
                WriteMemory(Words, WordCodes, a.Code, a.Index, a.NumVar, a.Value)
                Return New WriteVarWordR With {.retval = 1}
            Case "WriteVarWordBit"
                Dim a As WriteVarWordBit = Read(Of WriteVarWordBit)(body, name, ns)
                Dim mem As UShort() = Memory(Words, WordCodes, a.Code, a.Index, 1)
                If a.BitIndex > 15 Then Throw New Refusal(2, 26)
                Dim mask As UShort = CUShort(1 << a.BitIndex)
                mem(a.Index) = If(a.BitValue <> 0, mem(a.Index) Or mask, mem(a.Index) And Not mask)
                Return New WriteVarWordBitR With {.retval = 1}
            Case "ReadVarDouble"
                Dim a As ReadVarDouble = Read(Of ReadVarDouble)(body, name, ns)
                Return New ReadVarDoubleR With {.retval = 1, .Value = ReadMemory(Doubles, DoubleCodes, a.Code, a.Index, a.NumVar)}
            Case "WriteVarDouble"
                Dim a As WriteVarDouble = Read(Of WriteVarDouble)(body, name, ns)
                WriteMemory(Doubles, DoubleCodes, a.Code, a.Index, a.NumVar, a.Value)
                Return New WriteVarDoubleR With {.retval = 1}
            Case "ReadVarText"
                ' A text record holds at most its length in characters; one never written reads empty.
                Dim a As ReadVarText = Read(Of ReadVarText)(body, name, ns)
                If Array.IndexOf(TextCodes, a.Code) < 0 Or a.Size < 1 Or a.Size > 255 Then Throw New Refusal(2, 26)
                Dim held As String = ""
                Texts.TryGetValue(a.Code & ":" & a.Index, held)
                Return New ReadVarTextR With {.retval = 1, .Text = Left(held, a.Size)}
            Case "WriteVarText"
                Dim a As WriteVarText = Read(Of WriteVarText)(body, name, ns)
                If Array.IndexOf(TextCodes, a.Code) < 0 Or a.Len < 1 Or a.Len > 255 Or a.Text Is Nothing Then Throw New Refusal(2, 26)
                Texts(a.Code & ":" & a.Index) = Left(a.Text, a.Len)
                Return New WriteVarTextR With {.retval = 1}
            Case "LockTableII"
                Dim a As LockTableII = Read(Of LockTableII)(body, name, ns)
                If Not LockedTables.Add(a.TableNum) Then Throw New Refusal(2, 12)
                Return New LockTableIIR With {.retval = 1}
            Case "UnLockTableII"
                Dim a As UnLockTableII = Read(Of UnLockTableII)(body, name, ns)
                If Not LockedTables.Remove(a.TableNum) Then Throw New Refusal(2, 13)
                Return New UnLockTableIIR With {.retval = 1}
            Case "GetOffsetTabRecordII"
                ' A record never written holds one length and one diameter value, all zero.
                Dim a As GetOffsetTabRecordII = Read(Of GetOffsetTabRecordII)(body, name, ns)
                Dim record As OFFSETTABLEII = Nothing
                If Not OffsetRecords.TryGetValue(a.RecordNum, record) Then
                    record = New OFFSETTABLEII With {.LenVal = {New OFFSETVALII}, .DiaVal = {New OFFSETVALII}}
                End If
                Return New GetOffsetTabRecordIIR With {.retval = 1, .RecordBuff = record}
            Case "SetOffsetTabRecordII"
                ' The offset table takes writes only while it is locked.
                Dim a As SetOffsetTabRecordII = Read(Of SetOffsetTabRecordII)(body, name, ns)
                If Not LockedTables.Contains(OFFSET_TABLE) Then Throw New Refusal(2, 13)
                If a.RecordBuff Is Nothing Then Throw New Refusal(2, 26)
                OffsetRecords(a.RecordNum) = a.RecordBuff
                Return New SetOffsetTabRecordIIR With {.retval = 1}
            Case "GetSelectedProcess"
                Return New GetSelectedProcessR With {.retval = 1, .ProcNum = SelectedProcess}
            Case "GetPartProgramLines"
                Dim a As GetPartProgramLines = Read(Of GetPartProgramLines)(body, name, ns)
                Return New GetPartProgramLinesR With {.retval = 1, .PPLine2 = Process(a.ProcNum).ActiveLine}
            Case "GetNcInfo1"
                Dim a As GetNcInfo1 = Read(Of GetNcInfo1)(body, name, ns)
                Return New GetNcInfo1R With {.retval = 1, .GetInfo = Process(a.ProcNum).NcInfo}
            Case "GetGCode"
                Dim a As GetGCode = Read(Of GetGCode)(body, name, ns)
                Return New GetGCodeR With {.retval = 1, .GCode = Process(a.ProcNum).GCodes}
            Case "GetAxesInfo3"
                ' The axis table has AxesNum slots; slots past the configured axes are empty.
                Dim a As GetAxesInfo3 = Read(Of GetAxesInfo3)(body, name, ns)
                Dim names(a.AxesNum - 1) As Byte, owners(a.AxesNum - 1) As UShort
                For i As Integer = 0 To Math.Min(a.AxesNum, Axes.Count) - 1
                    names(i) = CByte(AscW(Axes(i).Name))
                    owners(i) = Axes(i).Process
                Next
                Return New GetAxesInfo3R With {.retval = 1, .AxesNum = a.AxesNum, .AxNameList = names, .AxOwnerList = owners}
            Case "GetAxesPosition"
                ' The positions of the process's axes, in axis-table order, at most NumAxis of them.
                Dim a As GetAxesPosition = Read(Of GetAxesPosition)(body, name, ns)
                Process(a.ProcNum)
                ' Axis positions in this stub change only when the hosting code sets
                ' Axis.Position, whereas on a real controller they follow the moving axes.
                Dim positions As GETINTDATA() = Axes.Where(Function(x) x.Process = a.ProcNum).Take(a.NumAxis).
                    Select(Function(x) New GETINTDATA With {.Position = x.Position}).ToArray()
                Return New GetAxesPositionR With {.retval = 1, .NumAxis = CUShort(positions.Length), .IntPos = positions}
            Case "ReadCurrentErrorMsg"
                Return New ReadCurrentErrorMsgR With {.retval = 1, .Data = New MSGERROR With {.Text = ErrorMessage}}
            Case "ReadCurrentEmergMsg"
                Return New ReadCurrentEmergMsgR With {.retval = 1, .Data = New MSGEMERGENCY With {.Text = EmergencyMessage}}
            Case "ReadCurrentAnomalyMsg"
                Return New ReadCurrentAnomalyMsgR With {.retval = 1, .Data = New MSGANOMALY With {.Text = AnomalyMessage}}
            Case Else
                Throw New Refusal(4, 257)
        End Select
    End Function
End Class

Imports System.ComponentModel
Imports System.ServiceModel

Namespace OPENcontrol

    ''' <summary>
    ''' Every contract operation appears here twice. A full-message member implements the interface
    ''' and hands its request to MyBase.Channel. A same-named wrapper packs one body argument into a
    ''' new request, calls that member through the interface and returns the R member of the reply.
    ''' The class declares no fields, so all connection state lives in ClientBase: an instance moves
    ''' from Created to Opened on Open or on its first call, and a Faulted instance has to be
    ''' aborted and replaced. DebuggerStepThroughAttribute makes the debugger step over these
    ''' members instead of into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
    Public Class OPENcontrolPortTypeClient
        Inherits System.ServiceModel.ClientBase(Of CncLib.OPENcontrol.OPENcontrolPortType)
        Implements CncLib.OPENcontrol.OPENcontrolPortType

        ''' <summary>
        ''' Takes binding and address from the application configuration file. If the file declares
        ''' no client endpoint for this contract, or more than one, ClientBase throws
        ''' InvalidOperationException when it resolves the endpoint.
        ''' </summary>
        Public Sub New()
            ' Constructing the client sends nothing to the controller. Connecting waits for Open
            ' or the first operation, so a wrong host shows up later, not here. Disposing the
            ' client, for example at the end of a Using block, calls Close. On a Faulted client
            ' Close throws CommunicationObjectFaultedException, so a faulted instance is released
            ' with Abort instead.
            MyBase.New
        End Sub

        ''' <summary>
        ''' endpointConfigurationName must equal the name attribute of a client endpoint element in
        ''' configuration, and that element supplies both binding and address. A name that matches
        ''' no element throws InvalidOperationException rather than falling back to another
        ''' endpoint.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            ' ClientBase rejects a Nothing endpointConfigurationName with ArgumentNullException
            ' before looking anything up. Like every constructor here, this one sends no message.
            MyBase.New(endpointConfigurationName)
        End Sub

        ''' <summary>
        ''' Uses the binding and behaviours of the named configuration endpoint but replaces its
        ''' address with remoteAddress. This lets one configuration entry serve several controllers
        ''' that differ only in host. The string is parsed as an absolute URI, so a malformed value
        ''' raises UriFormatException before any network traffic.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            ' ClientBase rejects a Nothing name or a Nothing remoteAddress string with
            ' ArgumentNullException. Everything else in the named entry, such as timeouts, quotas
            ' and security mode, still applies to the new host.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Same as the string overload, but the address arrives already parsed, so an endpoint
        ''' identity or address headers can travel with it.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' Only the address comes from the argument; binding and behaviours still come from the
            ' named entry. ClientBase rejects Nothing for either argument with
            ' ArgumentNullException.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Needs no configuration file: binding and address are both supplied in code. This suits a
        ''' controller address known only at run time. Timeouts and message size limits are then
        ''' whatever the given binding object carries.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' ClientBase rejects a Nothing binding or address with ArgumentNullException. The
            ' address scheme must suit the binding, for example http for a BasicHttpBinding. A
            ' mismatch shows up as ArgumentException when the channel is created, which here means
            ' at Open or at the first operation.
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Contract implementation for BootPhaseEnquiry, taking and returning the full message
        ''' types. It is Public but marked EditorBrowsableState.Advanced, so IntelliSense can hide
        ''' it in favour of the shorter member below. The wrapper below reaches this member only
        ''' through the interface, so removing it or changing its Implements clause breaks that
        ''' wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_BootPhaseEnquiry(ByVal request As CncLib.OPENcontrol.BootPhaseEnquiryRequest) As CncLib.OPENcontrol.BootPhaseEnquiryResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.BootPhaseEnquiry
            ' ClientBase builds MyBase.Channel on first access. If Open was never called, the
            ' first call through it also opens the client, so endpoint, binding and connection
            ' errors first show up at the first operation rather than at construction.
            Return MyBase.Channel.BootPhaseEnquiry(request)
        End Function

        ''' <summary>
        ''' Convenience form that takes only the BootPhaseEnquiry body and returns only the
        ''' BootPhaseEnquiryR body. A Nothing argument is not rejected here; it goes into the
        ''' request as is, and what the other end makes of an empty body is decided there.
        ''' </summary>
        Public Function BootPhaseEnquiry(ByVal BootPhaseEnquiry1 As CncLib.OPENcontrol.BootPhaseEnquiry) As CncLib.OPENcontrol.BootPhaseEnquiryR
            ' A fresh request object is built on every call, so no request state carries over from
            ' one call to the next, even on the same client.
            Dim inValue As CncLib.OPENcontrol.BootPhaseEnquiryRequest = New CncLib.OPENcontrol.BootPhaseEnquiryRequest
            ' The request goes out as it stands when the interface call runs, so the body must be
            ' in place before that call. Changing BootPhaseEnquiry1 after the call has returned
            ' does not alter what the far end received.
            inValue.BootPhaseEnquiry = BootPhaseEnquiry1
            ' The cast to the interface is what routes the call to the contract member above. On
            ' the class itself the name BootPhaseEnquiry belongs to this wrapper, whose parameter
            ' type is the bare body, so Me.BootPhaseEnquiry(inValue) would not reach the channel.
            Dim retVal As CncLib.OPENcontrol.BootPhaseEnquiryResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).BootPhaseEnquiry(inValue)
            ' retVal is used without a check, so the channel must hand back a response object.
            ' Only its BootPhaseEnquiryR member may be Nothing, and such a Nothing is returned to
            ' the caller unchanged.
            Return retVal.BootPhaseEnquiryR
        End Function

        ''' <summary>
        ''' Callers that already hold a BootRebootRequest can call this member directly and skip the
        ''' wrapper's extra object.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_BootReboot(ByVal request As CncLib.OPENcontrol.BootRebootRequest) As CncLib.OPENcontrol.BootRebootResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.BootReboot
            ' No header, retry or logging step sits between the caller's BootRebootRequest and the
            ' channel proxy. Whatever the channel produces, reply or exception, reaches the caller
            ' unchanged.
            Return MyBase.Channel.BootReboot(request)
        End Function

        ''' <summary>
        ''' Sends BootReboot inside a BootRebootRequest and waits for the BootRebootR reply like any
        ''' other call. If the far end stops answering before the reply arrives, the call ends in
        ''' TimeoutException or CommunicationException and this client is then Faulted.
        ''' </summary>
        Public Function BootReboot(ByVal BootReboot1 As CncLib.OPENcontrol.BootReboot) As CncLib.OPENcontrol.BootRebootR
            ' A new BootRebootRequest is built per call, so threads calling BootReboot on one
            ' client never share a request object.
            Dim inValue As CncLib.OPENcontrol.BootRebootRequest = New CncLib.OPENcontrol.BootRebootRequest
            inValue.BootReboot = BootReboot1
            ' The CType to OPENcontrolPortType is a widening conversion that this class always
            ' satisfies, so it cannot fail at run time. Its only effect is to pick the contract
            ' member instead of this wrapper.
            Dim retVal As CncLib.OPENcontrol.BootRebootResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).BootReboot(inValue)
            ' Only BootRebootR is returned. A caller that needs the whole BootRebootResponse calls
            ' the full-message member above instead.
            Return retVal.BootRebootR
        End Function

        ''' <summary>
        ''' Full-message form of BootShutDown. Its Implements clause, not its name, binds it to the
        ''' contract. The wrapper below keeps working as long as that clause stays, whatever this
        ''' method is called.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_BootShutDown(ByVal request As CncLib.OPENcontrol.BootShutDownRequest) As CncLib.OPENcontrol.BootShutDownResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.BootShutDown
            ' All operations on this instance share MyBase.Channel. Once any of them leaves the
            ' client Faulted, this line throws CommunicationObjectFaultedException without sending
            ' anything.
            Return MyBase.Channel.BootShutDown(request)
        End Function

        ''' <summary>
        ''' Sends BootShutDown inside a BootShutDownRequest and returns BootShutDownR. This object
        ''' is not closed or marked unusable by the call. Whether later calls on it still reach
        ''' anything depends entirely on the other end, and a dropped connection surfaces only when
        ''' the next call fails.
        ''' </summary>
        Public Function BootShutDown(ByVal BootShutDown1 As CncLib.OPENcontrol.BootShutDown) As CncLib.OPENcontrol.BootShutDownR
            Dim inValue As CncLib.OPENcontrol.BootShutDownRequest = New CncLib.OPENcontrol.BootShutDownRequest
            ' The body is stored without a check, so a Nothing argument still yields a
            ' BootShutDownRequest that gets sent.
            inValue.BootShutDown = BootShutDown1
            ' The calling thread waits here until the reply or an exception arrives. On a UI
            ' thread the interface stops responding for the whole round trip.
            Dim retVal As CncLib.OPENcontrol.BootShutDownResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).BootShutDown(inValue)
            Return retVal.BootShutDownR
        End Function

        ''' <summary>
        ''' Full-message BootMode, for callers that already hold a BootModeRequest or need the whole
        ''' BootModeResponse rather than only its BootModeR member.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_BootMode(ByVal request As CncLib.OPENcontrol.BootModeRequest) As CncLib.OPENcontrol.BootModeResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.BootMode
            ' Nothing here or in the wrapper catches exceptions. TimeoutException,
            ' CommunicationException and FaultException all reach the caller exactly as the
            ' channel raised them.
            Return MyBase.Channel.BootMode(request)
        End Function

        ''' <summary>
        ''' Wraps BootMode and returns BootModeR. The class stores nothing from the reply, so a
        ''' caller that needs the mode later must keep the returned object or call again.
        ''' </summary>
        Public Function BootMode(ByVal BootMode1 As CncLib.OPENcontrol.BootMode) As CncLib.OPENcontrol.BootModeR
            Dim inValue As CncLib.OPENcontrol.BootModeRequest = New CncLib.OPENcontrol.BootModeRequest
            inValue.BootMode = BootMode1
            ' If this line throws, retVal stays unassigned and the return below never runs, so a
            ' failed call yields no partial BootModeR.
            Dim retVal As CncLib.OPENcontrol.BootModeResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).BootMode(inValue)
            Return retVal.BootModeR
        End Function

        ''' <summary>
        ''' Contract member for GetHWKey. The GetHWKeyResponse it returns is whatever the channel
        ''' produced, passed straight through with nothing added or removed.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetHWKey(ByVal request As CncLib.OPENcontrol.GetHWKeyRequest) As CncLib.OPENcontrol.GetHWKeyResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetHWKey
            ' A SOAP fault sent back by the far end surfaces here as a FaultException and leaves
            ' the method at once.
            Return MyBase.Channel.GetHWKey(request)
        End Function

        ''' <summary>
        ''' Returns GetHWKeyR exactly as received. Nothing is cached, so every call is a separate
        ''' round trip to the controller.
        ''' </summary>
        Public Function GetHWKey(ByVal GetHWKey1 As CncLib.OPENcontrol.GetHWKey) As CncLib.OPENcontrol.GetHWKeyR
            Dim inValue As CncLib.OPENcontrol.GetHWKeyRequest = New CncLib.OPENcontrol.GetHWKeyRequest
            ' This assignment is the only thing the class puts into the request, so the far end
            ' sees only what the caller placed in GetHWKey1.
            inValue.GetHWKey = GetHWKey1
            ' The binding's SendTimeout covers the request and its reply together. If it runs out
            ' first, this line throws TimeoutException and nothing is returned.
            Dim retVal As CncLib.OPENcontrol.GetHWKeyResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetHWKey(inValue)
            Return retVal.GetHWKeyR
        End Function

        ''' <summary>
        ''' Full-message ReadVarWord. The ReadVarWordRequest goes to the channel as given and the
        ''' ReadVarWordResponse comes back whole.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_ReadVarWord(ByVal request As CncLib.OPENcontrol.ReadVarWordRequest) As CncLib.OPENcontrol.ReadVarWordResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.ReadVarWord
            ' The channel's result, reply or exception, is returned as is. This member keeps no
            ' copy of the value read, so a second read is a second request.
            Return MyBase.Channel.ReadVarWord(request)
        End Function

        ''' <summary>
        ''' Reads through its own request and reply. A ReadVarWord followed by WriteVarWord is two
        ''' independent round trips; this class holds nothing between them, so another client can
        ''' change the value in between.
        ''' </summary>
        Public Function ReadVarWord(ByVal ReadVarWord1 As CncLib.OPENcontrol.ReadVarWord) As CncLib.OPENcontrol.ReadVarWordR
            Dim inValue As CncLib.OPENcontrol.ReadVarWordRequest = New CncLib.OPENcontrol.ReadVarWordRequest
            ' The body has to be in place before the interface call, because that call is when the
            ' request is serialized and sent.
            inValue.ReadVarWord = ReadVarWord1
            Dim retVal As CncLib.OPENcontrol.ReadVarWordResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).ReadVarWord(inValue)
            ' ReadVarWordR is returned in the shape the message types give it. This class does not
            ' turn it into a plain numeric value.
            Return retVal.ReadVarWordR
        End Function

        ''' <summary>
        ''' Contract member for ReadVarDouble. Inside this class only the wrapper below calls it,
        ''' and only through the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_ReadVarDouble(ByVal request As CncLib.OPENcontrol.ReadVarDoubleRequest) As CncLib.OPENcontrol.ReadVarDoubleResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.ReadVarDouble
            ' The call is synchronous, and this class offers no asynchronous form of
            ' ReadVarDouble. A caller that must not block has to run the call on another thread.
            Return MyBase.Channel.ReadVarDouble(request)
        End Function

        ''' <summary>
        ''' Same wrapping as ReadVarWord but for ReadVarDouble and ReadVarDoubleR. The double type
        ''' of the value is fixed by the message types, so switching between word and double access
        ''' means switching operations, not arguments.
        ''' </summary>
        Public Function ReadVarDouble(ByVal ReadVarDouble1 As CncLib.OPENcontrol.ReadVarDouble) As CncLib.OPENcontrol.ReadVarDoubleR
            Dim inValue As CncLib.OPENcontrol.ReadVarDoubleRequest = New CncLib.OPENcontrol.ReadVarDoubleRequest
            inValue.ReadVarDouble = ReadVarDouble1
            ' Should the channel throw, the exception leaves from this line and ReadVarDoubleR
            ' below is never read.
            Dim retVal As CncLib.OPENcontrol.ReadVarDoubleResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).ReadVarDouble(inValue)
            ' ReadVarDoubleR is handed over as received. No rounding or unit conversion happens on
            ' this side.
            Return retVal.ReadVarDoubleR
        End Function

        ''' <summary>
        ''' Contract member for WriteVarWord. It returns the full WriteVarWordResponse, which the
        ''' wrapper below reduces to WriteVarWordR.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_WriteVarWord(ByVal request As CncLib.OPENcontrol.WriteVarWordRequest) As CncLib.OPENcontrol.WriteVarWordResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.WriteVarWord
            ' If this call times out, nothing tells whether the write took effect on the far end.
            ' Only a later read can show it.
            Return MyBase.Channel.WriteVarWord(request)
        End Function

        ''' <summary>
        ''' Sends WriteVarWord in a WriteVarWordRequest. The reply is returned as WriteVarWordR and
        ''' not inspected here, so a refusal reported inside it reaches the caller as an ordinary
        ''' return value, not as an exception.
        ''' </summary>
        Public Function WriteVarWord(ByVal WriteVarWord1 As CncLib.OPENcontrol.WriteVarWord) As CncLib.OPENcontrol.WriteVarWordR
            Dim inValue As CncLib.OPENcontrol.WriteVarWordRequest = New CncLib.OPENcontrol.WriteVarWordRequest
            ' Whatever names the target and the value must be inside WriteVarWord1, since this
            ' assignment is the only content the class puts into the request.
            inValue.WriteVarWord = WriteVarWord1
            ' The call returns only after the reply. A ReadVarWord issued next from the same
            ' thread is therefore sent after this write has been answered.
            Dim retVal As CncLib.OPENcontrol.WriteVarWordResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).WriteVarWord(inValue)
            Return retVal.WriteVarWordR
        End Function

        ''' <summary>
        ''' Contract member for WriteVarWordBit, taking WriteVarWordBitRequest and returning
        ''' WriteVarWordBitResponse exactly as the channel gives them.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_WriteVarWordBit(ByVal request As CncLib.OPENcontrol.WriteVarWordBitRequest) As CncLib.OPENcontrol.WriteVarWordBitResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.WriteVarWordBit
            ' After Close or Abort on this client, this line throws rather than reconnecting. A
            ' new client instance is the only way to send again.
            Return MyBase.Channel.WriteVarWordBit(request)
        End Function

        ''' <summary>
        ''' Changing one bit through WriteVarWordBit is a single request. Doing it with ReadVarWord
        ''' and then WriteVarWord takes two requests with no lock held by this class between them.
        ''' </summary>
        Public Function WriteVarWordBit(ByVal WriteVarWordBit1 As CncLib.OPENcontrol.WriteVarWordBit) As CncLib.OPENcontrol.WriteVarWordBitR
            Dim inValue As CncLib.OPENcontrol.WriteVarWordBitRequest = New CncLib.OPENcontrol.WriteVarWordBitRequest
            ' The word and bit selection, like the value, travel only inside WriteVarWordBit1. The
            ' class has no notion of a current variable.
            inValue.WriteVarWordBit = WriteVarWordBit1
            Dim retVal As CncLib.OPENcontrol.WriteVarWordBitResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).WriteVarWordBit(inValue)
            ' A status carried in WriteVarWordBitR is not examined here, so the caller must read
            ' it to learn whether the bit was set.
            Return retVal.WriteVarWordBitR
        End Function

        ''' <summary>
        ''' Contract member for WriteVarDouble, for callers that need the full
        ''' WriteVarDoubleResponse rather than only its WriteVarDoubleR member.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_WriteVarDouble(ByVal request As CncLib.OPENcontrol.WriteVarDoubleRequest) As CncLib.OPENcontrol.WriteVarDoubleResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.WriteVarDouble
            ' The request reaches the channel unchanged. No conversion of the double value happens
            ' on this side, so what is sent is what serialization makes of the caller's value.
            Return MyBase.Channel.WriteVarDouble(request)
        End Function

        ''' <summary>
        ''' Sends WriteVarDouble and returns WriteVarDoubleR unchecked. As with the word write, any
        ''' status the reply carries must be read by the caller.
        ''' </summary>
        Public Function WriteVarDouble(ByVal WriteVarDouble1 As CncLib.OPENcontrol.WriteVarDouble) As CncLib.OPENcontrol.WriteVarDoubleR
            Dim inValue As CncLib.OPENcontrol.WriteVarDoubleRequest = New CncLib.OPENcontrol.WriteVarDoubleRequest
            inValue.WriteVarDouble = WriteVarDouble1
            ' Nothing retries after a failure. Calling WriteVarDouble again sends a second,
            ' independent request.
            Dim retVal As CncLib.OPENcontrol.WriteVarDoubleResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).WriteVarDouble(inValue)
            Return retVal.WriteVarDoubleR
        End Function

        ''' <summary>
        ''' Implements ReadVarText with the full ReadVarTextRequest and ReadVarTextResponse, passing
        ''' both through untouched.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_ReadVarText(ByVal request As CncLib.OPENcontrol.ReadVarTextRequest) As CncLib.OPENcontrol.ReadVarTextResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.ReadVarText
            ' The binding's message encoder, not this class, decides how the text is carried on
            ' the wire. This line adds no encoding step of its own.
            Return MyBase.Channel.ReadVarText(request)
        End Function

        ''' <summary>
        ''' Wraps ReadVarText and returns ReadVarTextR. The reply has to fit within the binding's
        ''' maximum received message size, so long text values are bounded by the binding in use as
        ''' well as by the controller.
        ''' </summary>
        Public Function ReadVarText(ByVal ReadVarText1 As CncLib.OPENcontrol.ReadVarText) As CncLib.OPENcontrol.ReadVarTextR
            Dim inValue As CncLib.OPENcontrol.ReadVarTextRequest = New CncLib.OPENcontrol.ReadVarTextRequest
            inValue.ReadVarText = ReadVarText1
            ' A reply that exceeds the binding's quotas makes this line throw, and ReadVarTextR
            ' below is then never read.
            Dim retVal As CncLib.OPENcontrol.ReadVarTextResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).ReadVarText(inValue)
            ' An empty or Nothing ReadVarTextR is returned as it came. Nothing here substitutes a
            ' default.
            Return retVal.ReadVarTextR
        End Function

        ''' <summary>
        ''' Contract member for WriteVarText, forwarding WriteVarTextRequest to the channel as
        ''' given.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_WriteVarText(ByVal request As CncLib.OPENcontrol.WriteVarTextRequest) As CncLib.OPENcontrol.WriteVarTextResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.WriteVarText
            ' The whole text is serialized into this single request, so a long text also lengthens
            ' the time the binding's SendTimeout has to cover.
            Return MyBase.Channel.WriteVarText(request)
        End Function

        ''' <summary>
        ''' Sends WriteVarText in a WriteVarTextRequest. The text travels inside the request, so the
        ''' size limits that apply are whatever the other end enforces on incoming messages.
        ''' </summary>
        Public Function WriteVarText(ByVal WriteVarText1 As CncLib.OPENcontrol.WriteVarText) As CncLib.OPENcontrol.WriteVarTextR
            Dim inValue As CncLib.OPENcontrol.WriteVarTextRequest = New CncLib.OPENcontrol.WriteVarTextRequest
            ' The text is stored in the request as passed, with no trimming or length check before
            ' it is sent.
            inValue.WriteVarText = WriteVarText1
            Dim retVal As CncLib.OPENcontrol.WriteVarTextResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).WriteVarText(inValue)
            Return retVal.WriteVarTextR
        End Function

        ''' <summary>
        ''' Full-message ReadWarningMsg. The ReadWarningMsgResponse is returned without any
        ''' filtering.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_ReadWarningMsg(ByVal request As CncLib.OPENcontrol.ReadWarningMsgRequest) As CncLib.OPENcontrol.ReadWarningMsgResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.ReadWarningMsg
            ' Each call sends a new request. Nothing here waits for a warning to appear or pushes
            ' one to the caller.
            Return MyBase.Channel.ReadWarningMsg(request)
        End Function

        ''' <summary>
        ''' Wraps ReadWarningMsg and returns ReadWarningMsgR. Each call is a fresh query, so polling
        ''' is up to the caller.
        ''' </summary>
        Public Function ReadWarningMsg(ByVal ReadWarningMsg1 As CncLib.OPENcontrol.ReadWarningMsg) As CncLib.OPENcontrol.ReadWarningMsgR
            Dim inValue As CncLib.OPENcontrol.ReadWarningMsgRequest = New CncLib.OPENcontrol.ReadWarningMsgRequest
            inValue.ReadWarningMsg = ReadWarningMsg1
            ' A polling loop around ReadWarningMsg blocks its thread once per round trip. For
            ' example, at a 50 ms round trip, 20 polls take about one second of waiting.
            Dim retVal As CncLib.OPENcontrol.ReadWarningMsgResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).ReadWarningMsg(inValue)
            Return retVal.ReadWarningMsgR
        End Function

        ''' <summary>
        ''' Contract member for ResetSingleTableII, taking and returning the full request and
        ''' response types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_ResetSingleTableII(ByVal request As CncLib.OPENcontrol.ResetSingleTableIIRequest) As CncLib.OPENcontrol.ResetSingleTableIIResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.ResetSingleTableII
            ' The channel call is the whole of this member. No save or lock request is issued
            ' before it.
            Return MyBase.Channel.ResetSingleTableII(request)
        End Function

        ''' <summary>
        ''' Sends ResetSingleTableII and returns ResetSingleTableIIR without looking at it. The
        ''' class offers no confirmation step or undo of its own.
        ''' </summary>
        Public Function ResetSingleTableII(ByVal ResetSingleTableII1 As CncLib.OPENcontrol.ResetSingleTableII) As CncLib.OPENcontrol.ResetSingleTableIIR
            Dim inValue As CncLib.OPENcontrol.ResetSingleTableIIRequest = New CncLib.OPENcontrol.ResetSingleTableIIRequest
            ' Which table is reset is decided only by the content of ResetSingleTableII1. This
            ' class neither remembers nor checks it.
            inValue.ResetSingleTableII = ResetSingleTableII1
            Dim retVal As CncLib.OPENcontrol.ResetSingleTableIIResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).ResetSingleTableII(inValue)
            Return retVal.ResetSingleTableIIR
        End Function

        ''' <summary>
        ''' Contract member for LockTableII. Neither this member nor the wrapper records that a lock
        ''' was requested, so no later call on this client knows about it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LockTableII(ByVal request As CncLib.OPENcontrol.LockTableIIRequest) As CncLib.OPENcontrol.LockTableIIResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LockTableII
            ' A TimeoutException here leaves the lock state on the far end unknown, and this class
            ' records no lock either way.
            Return MyBase.Channel.LockTableII(request)
        End Function

        ''' <summary>
        ''' Sends LockTableII as a single call. This class never issues UnLockTableII by itself, not
        ''' on exceptions, Close, Abort or Dispose. The caller must make the matching call on every
        ''' path, including after an exception between the two.
        ''' </summary>
        Public Function LockTableII(ByVal LockTableII1 As CncLib.OPENcontrol.LockTableII) As CncLib.OPENcontrol.LockTableIIR
            Dim inValue As CncLib.OPENcontrol.LockTableIIRequest = New CncLib.OPENcontrol.LockTableIIRequest
            ' Whatever identifies the table to lock travels only in LockTableII1. The matching
            ' UnLockTableII request has to carry it again.
            inValue.LockTableII = LockTableII1
            Dim retVal As CncLib.OPENcontrol.LockTableIIResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LockTableII(inValue)
            Return retVal.LockTableIIR
        End Function

        ''' <summary>
        ''' Contract member for UnLockTableII, forwarding the full UnLockTableIIRequest unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_UnLockTableII(ByVal request As CncLib.OPENcontrol.UnLockTableIIRequest) As CncLib.OPENcontrol.UnLockTableIIResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.UnLockTableII
            ' Like every call here, this one can fail after the far end has acted. An exception
            ' from this line does not prove that the table is still locked.
            Return MyBase.Channel.UnLockTableII(request)
        End Function

        ''' <summary>
        ''' Sends UnLockTableII as an independent request. Nothing here links it to an earlier
        ''' LockTableII, so the request object must carry whatever identifies the table in question.
        ''' </summary>
        Public Function UnLockTableII(ByVal UnLockTableII1 As CncLib.OPENcontrol.UnLockTableII) As CncLib.OPENcontrol.UnLockTableIIR
            Dim inValue As CncLib.OPENcontrol.UnLockTableIIRequest = New CncLib.OPENcontrol.UnLockTableIIRequest
            inValue.UnLockTableII = UnLockTableII1
            ' If the client is already Faulted, this call throws without sending. An unlock in a
            ' cleanup path after a fault therefore needs a new client.
            Dim retVal As CncLib.OPENcontrol.UnLockTableIIResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).UnLockTableII(inValue)
            Return retVal.UnLockTableIIR
        End Function

        ''' <summary>
        ''' Contract member for GetOriginTabRecordII. The origin, tool, offset and user table
        ''' members that follow all use this Get and Set shape, each with its own request and
        ''' response types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetOriginTabRecordII(ByVal request As CncLib.OPENcontrol.GetOriginTabRecordIIRequest) As CncLib.OPENcontrol.GetOriginTabRecordIIResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetOriginTabRecordII
            ' The request passes through unchanged. No record is cached, so asking for the same
            ' record twice makes two round trips.
            Return MyBase.Channel.GetOriginTabRecordII(request)
        End Function

        ''' <summary>
        ''' Wraps GetOriginTabRecordII and returns GetOriginTabRecordIIR. One call moves one request
        ''' and one reply, so reading many records costs one round trip each.
        ''' </summary>
        Public Function GetOriginTabRecordII(ByVal GetOriginTabRecordII1 As CncLib.OPENcontrol.GetOriginTabRecordII) As CncLib.OPENcontrol.GetOriginTabRecordIIR
            Dim inValue As CncLib.OPENcontrol.GetOriginTabRecordIIRequest = New CncLib.OPENcontrol.GetOriginTabRecordIIRequest
            ' The record selection travels in GetOriginTabRecordII1 only. The class keeps no
            ' cursor or position between calls.
            inValue.GetOriginTabRecordII = GetOriginTabRecordII1
            Dim retVal As CncLib.OPENcontrol.GetOriginTabRecordIIResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetOriginTabRecordII(inValue)
            ' GetOriginTabRecordIIR holds what the far end had when it answered. Later calls do
            ' not refresh an object already returned.
            Return retVal.GetOriginTabRecordIIR
        End Function

        ''' <summary>
        ''' Contract member for SetOriginTabRecordII, taking the full request and returning the full
        ''' response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SetOriginTabRecordII(ByVal request As CncLib.OPENcontrol.SetOriginTabRecordIIRequest) As CncLib.OPENcontrol.SetOriginTabRecordIIResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SetOriginTabRecordII
            ' A TimeoutException here does not show whether the record was written. Reading it
            ' back with GetOriginTabRecordII is how the caller finds out.
            Return MyBase.Channel.SetOriginTabRecordII(request)
        End Function

        ''' <summary>
        ''' Sends SetOriginTabRecordII. A GetOriginTabRecordII, a change and this call are separate
        ''' round trips, and nothing here prevents another client writing the record in between.
        ''' </summary>
        Public Function SetOriginTabRecordII(ByVal SetOriginTabRecordII1 As CncLib.OPENcontrol.SetOriginTabRecordII) As CncLib.OPENcontrol.SetOriginTabRecordIIR
            Dim inValue As CncLib.OPENcontrol.SetOriginTabRecordIIRequest = New CncLib.OPENcontrol.SetOriginTabRecordIIRequest
            ' The record goes out exactly as the caller filled it. Nothing here merges it with the
            ' values an earlier GetOriginTabRecordII returned.
            inValue.SetOriginTabRecordII = SetOriginTabRecordII1
            Dim retVal As CncLib.OPENcontrol.SetOriginTabRecordIIResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SetOriginTabRecordII(inValue)
            Return retVal.SetOriginTabRecordIIR
        End Function

        ''' <summary>
        ''' Contract member for GetToolTabRecordII, forwarding GetToolTabRecordIIRequest as given.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetToolTabRecordII(ByVal request As CncLib.OPENcontrol.GetToolTabRecordIIRequest) As CncLib.OPENcontrol.GetToolTabRecordIIResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetToolTabRecordII
            ' An exception from the channel leaves here before any unwrapping, so the wrapper
            ' never sees a partial GetToolTabRecordIIResponse.
            Return MyBase.Channel.GetToolTabRecordII(request)
        End Function

        ''' <summary>
        ''' Wraps GetToolTabRecordII and returns GetToolTabRecordIIR, one record per round trip.
        ''' </summary>
        Public Function GetToolTabRecordII(ByVal GetToolTabRecordII1 As CncLib.OPENcontrol.GetToolTabRecordII) As CncLib.OPENcontrol.GetToolTabRecordIIR
            Dim inValue As CncLib.OPENcontrol.GetToolTabRecordIIRequest = New CncLib.OPENcontrol.GetToolTabRecordIIRequest
            inValue.GetToolTabRecordII = GetToolTabRecordII1
            ' For example, reading 100 tool records one at a time means 100 blocking calls; at a
            ' 20 ms round trip that is about two seconds.
            Dim retVal As CncLib.OPENcontrol.GetToolTabRecordIIResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetToolTabRecordII(inValue)
            Return retVal.GetToolTabRecordIIR
        End Function

        ''' <summary>
        ''' Contract member for SetToolTabRecordII, for callers that need the whole
        ''' SetToolTabRecordIIResponse.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SetToolTabRecordII(ByVal request As CncLib.OPENcontrol.SetToolTabRecordIIRequest) As CncLib.OPENcontrol.SetToolTabRecordIIResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SetToolTabRecordII
            ' A FaultException from the far end passes out of this line uncaught, as it does from
            ' every member of this class.
            Return MyBase.Channel.SetToolTabRecordII(request)
        End Function

        ''' <summary>
        ''' Sends SetToolTabRecordII and returns SetToolTabRecordIIR unchecked. Any refusal arrives
        ''' as data in the reply.
        ''' </summary>
        Public Function SetToolTabRecordII(ByVal SetToolTabRecordII1 As CncLib.OPENcontrol.SetToolTabRecordII) As CncLib.OPENcontrol.SetToolTabRecordIIR
            Dim inValue As CncLib.OPENcontrol.SetToolTabRecordIIRequest = New CncLib.OPENcontrol.SetToolTabRecordIIRequest
            ' Only SetToolTabRecordII1 is placed in the request, so any record key or index must
            ' already be set in it by the caller.
            inValue.SetToolTabRecordII = SetToolTabRecordII1
            Dim retVal As CncLib.OPENcontrol.SetToolTabRecordIIResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SetToolTabRecordII(inValue)
            Return retVal.SetToolTabRecordIIR
        End Function

        ''' <summary>
        ''' Contract member for GetOffsetTabRecordII, with the full message types in and out.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetOffsetTabRecordII(ByVal request As CncLib.OPENcontrol.GetOffsetTabRecordIIRequest) As CncLib.OPENcontrol.GetOffsetTabRecordIIResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetOffsetTabRecordII
            ' Request and response pass through unchanged. With no caching, a repeated call always
            ' goes to the far end.
            Return MyBase.Channel.GetOffsetTabRecordII(request)
        End Function

        ''' <summary>
        ''' Wraps GetOffsetTabRecordII and returns GetOffsetTabRecordIIR.
        ''' </summary>
        Public Function GetOffsetTabRecordII(ByVal GetOffsetTabRecordII1 As CncLib.OPENcontrol.GetOffsetTabRecordII) As CncLib.OPENcontrol.GetOffsetTabRecordIIR
            Dim inValue As CncLib.OPENcontrol.GetOffsetTabRecordIIRequest = New CncLib.OPENcontrol.GetOffsetTabRecordIIRequest
            inValue.GetOffsetTabRecordII = GetOffsetTabRecordII1
            ' This line blocks until GetOffsetTabRecordIIResponse arrives or the binding's
            ' SendTimeout ends the wait.
            Dim retVal As CncLib.OPENcontrol.GetOffsetTabRecordIIResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetOffsetTabRecordII(inValue)
            Return retVal.GetOffsetTabRecordIIR
        End Function

        ''' <summary>
        ''' Contract member for SetOffsetTabRecordII, forwarding the full
        ''' SetOffsetTabRecordIIRequest.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SetOffsetTabRecordII(ByVal request As CncLib.OPENcontrol.SetOffsetTabRecordIIRequest) As CncLib.OPENcontrol.SetOffsetTabRecordIIResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SetOffsetTabRecordII
            ' A refusal sent as a SOAP fault arrives here as FaultException. A refusal reported as
            ' data instead comes back inside the response and is not detected here.
            Return MyBase.Channel.SetOffsetTabRecordII(request)
        End Function

        ''' <summary>
        ''' Sends SetOffsetTabRecordII. Like the other table setters it is one independent request
        ''' and is not grouped with any other call.
        ''' </summary>
        Public Function SetOffsetTabRecordII(ByVal SetOffsetTabRecordII1 As CncLib.OPENcontrol.SetOffsetTabRecordII) As CncLib.OPENcontrol.SetOffsetTabRecordIIR
            Dim inValue As CncLib.OPENcontrol.SetOffsetTabRecordIIRequest = New CncLib.OPENcontrol.SetOffsetTabRecordIIRequest
            ' The offset record is sent as given. This class applies no range or sign check to its
            ' values.
            inValue.SetOffsetTabRecordII = SetOffsetTabRecordII1
            Dim retVal As CncLib.OPENcontrol.SetOffsetTabRecordIIResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SetOffsetTabRecordII(inValue)
            Return retVal.SetOffsetTabRecordIIR
        End Function

        ''' <summary>
        ''' Contract member for GetUserTabRecordII, passing GetUserTabRecordIIRequest through
        ''' unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetUserTabRecordII(ByVal request As CncLib.OPENcontrol.GetUserTabRecordIIRequest) As CncLib.OPENcontrol.GetUserTabRecordIIResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetUserTabRecordII
            ' No exception is translated here; channel errors reach the caller with their original
            ' types.
            Return MyBase.Channel.GetUserTabRecordII(request)
        End Function

        ''' <summary>
        ''' Wraps GetUserTabRecordII and returns GetUserTabRecordIIR.
        ''' </summary>
        Public Function GetUserTabRecordII(ByVal GetUserTabRecordII1 As CncLib.OPENcontrol.GetUserTabRecordII) As CncLib.OPENcontrol.GetUserTabRecordIIR
            Dim inValue As CncLib.OPENcontrol.GetUserTabRecordIIRequest = New CncLib.OPENcontrol.GetUserTabRecordIIRequest
            inValue.GetUserTabRecordII = GetUserTabRecordII1
            ' If another client writes the record between this read and a later
            ' SetUserTabRecordII, nothing on this side notices.
            Dim retVal As CncLib.OPENcontrol.GetUserTabRecordIIResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetUserTabRecordII(inValue)
            Return retVal.GetUserTabRecordIIR
        End Function

        ''' <summary>
        ''' Contract member for SetUserTabRecordII, taking and returning the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SetUserTabRecordII(ByVal request As CncLib.OPENcontrol.SetUserTabRecordIIRequest) As CncLib.OPENcontrol.SetUserTabRecordIIResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SetUserTabRecordII
            ' Once the client is Faulted, this line throws without sending, so the record is not
            ' written at all in that case.
            Return MyBase.Channel.SetUserTabRecordII(request)
        End Function

        ''' <summary>
        ''' Sends SetUserTabRecordII and returns SetUserTabRecordIIR. Pairing it with LockTableII
        ''' and UnLockTableII is left to the caller.
        ''' </summary>
        Public Function SetUserTabRecordII(ByVal SetUserTabRecordII1 As CncLib.OPENcontrol.SetUserTabRecordII) As CncLib.OPENcontrol.SetUserTabRecordIIR
            Dim inValue As CncLib.OPENcontrol.SetUserTabRecordIIRequest = New CncLib.OPENcontrol.SetUserTabRecordIIRequest
            ' The record is sent as the caller filled it. The class does not check that a
            ' LockTableII came first.
            inValue.SetUserTabRecordII = SetUserTabRecordII1
            Dim retVal As CncLib.OPENcontrol.SetUserTabRecordIIResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SetUserTabRecordII(inValue)
            Return retVal.SetUserTabRecordIIR
        End Function

        ''' <summary>
        ''' Contract member for SaveTables, with SaveTablesRequest in and SaveTablesResponse out.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SaveTables(ByVal request As CncLib.OPENcontrol.SaveTablesRequest) As CncLib.OPENcontrol.SaveTablesResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SaveTables
            ' With a standard binding's default SendTimeout of one minute, a save that needs 90
            ' seconds on the far end ends here in TimeoutException after 60 seconds.
            Return MyBase.Channel.SaveTables(request)
        End Function

        ''' <summary>
        ''' Sends SaveTables and returns SaveTablesR. The call blocks until the reply, so a slow
        ''' save on the far end can run into the binding's send timeout. The client is then Faulted
        ''' even if the save goes on to complete.
        ''' </summary>
        Public Function SaveTables(ByVal SaveTables1 As CncLib.OPENcontrol.SaveTables) As CncLib.OPENcontrol.SaveTablesR
            Dim inValue As CncLib.OPENcontrol.SaveTablesRequest = New CncLib.OPENcontrol.SaveTablesRequest
            inValue.SaveTables = SaveTables1
            ' Calling again after a timeout sends a second SaveTables request, while the first may
            ' still be running or already finished on the far end.
            Dim retVal As CncLib.OPENcontrol.SaveTablesResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SaveTables(inValue)
            Return retVal.SaveTablesR
        End Function

        ''' <summary>
        ''' Contract member for RestoreSingleTable, forwarding the full RestoreSingleTableRequest.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_RestoreSingleTable(ByVal request As CncLib.OPENcontrol.RestoreSingleTableRequest) As CncLib.OPENcontrol.RestoreSingleTableResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.RestoreSingleTable
            ' The synchronous channel call holds the calling thread for as long as the far end
            ' takes to answer.
            Return MyBase.Channel.RestoreSingleTable(request)
        End Function

        ''' <summary>
        ''' Sends RestoreSingleTable and returns RestoreSingleTableR. A timeout here says nothing
        ''' about whether the restore happened; the caller has to query afterwards to find out.
        ''' </summary>
        Public Function RestoreSingleTable(ByVal RestoreSingleTable1 As CncLib.OPENcontrol.RestoreSingleTable) As CncLib.OPENcontrol.RestoreSingleTableR
            Dim inValue As CncLib.OPENcontrol.RestoreSingleTableRequest = New CncLib.OPENcontrol.RestoreSingleTableRequest
            ' Which table is restored is carried only by RestoreSingleTable1. The class has no
            ' default table.
            inValue.RestoreSingleTable = RestoreSingleTable1
            Dim retVal As CncLib.OPENcontrol.RestoreSingleTableResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).RestoreSingleTable(inValue)
            Return retVal.RestoreSingleTableR
        End Function

        ''' <summary>
        ''' Contract member for SaveSingleTable, forwarding the full SaveSingleTableRequest
        ''' unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SaveSingleTable(ByVal request As CncLib.OPENcontrol.SaveSingleTableRequest) As CncLib.OPENcontrol.SaveSingleTableResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SaveSingleTable
            ' The channel call blocks until the far end answers. This class adds no timeout of its
            ' own beyond the binding's.
            Return MyBase.Channel.SaveSingleTable(request)
        End Function

        ''' <summary>
        ''' Wraps SaveSingleTable and returns SaveSingleTableR, with the same timeout caveat as
        ''' SaveTables.
        ''' </summary>
        Public Function SaveSingleTable(ByVal SaveSingleTable1 As CncLib.OPENcontrol.SaveSingleTable) As CncLib.OPENcontrol.SaveSingleTableR
            Dim inValue As CncLib.OPENcontrol.SaveSingleTableRequest = New CncLib.OPENcontrol.SaveSingleTableRequest
            ' Which table is saved travels only inside SaveSingleTable1.
            inValue.SaveSingleTable = SaveSingleTable1
            Dim retVal As CncLib.OPENcontrol.SaveSingleTableResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SaveSingleTable(inValue)
            Return retVal.SaveSingleTableR
        End Function

        ''' <summary>
        ''' Contract member for SaveBackupMemory, with the full message types in and out.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SaveBackupMemory(ByVal request As CncLib.OPENcontrol.SaveBackupMemoryRequest) As CncLib.OPENcontrol.SaveBackupMemoryResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SaveBackupMemory
            ' Nothing catches here, so a timeout or fault goes straight to the caller, with the
            ' state of the save on the far end unknown.
            Return MyBase.Channel.SaveBackupMemory(request)
        End Function

        ''' <summary>
        ''' Sends SaveBackupMemory and waits for SaveBackupMemoryR. A long-running operation on the
        ''' far end counts against the binding's send timeout.
        ''' </summary>
        Public Function SaveBackupMemory(ByVal SaveBackupMemory1 As CncLib.OPENcontrol.SaveBackupMemory) As CncLib.OPENcontrol.SaveBackupMemoryR
            Dim inValue As CncLib.OPENcontrol.SaveBackupMemoryRequest = New CncLib.OPENcontrol.SaveBackupMemoryRequest
            inValue.SaveBackupMemory = SaveBackupMemory1
            ' If this line throws, SaveBackupMemoryR below is never read, and nothing here records
            ' whether the save started.
            Dim retVal As CncLib.OPENcontrol.SaveBackupMemoryResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SaveBackupMemory(inValue)
            Return retVal.SaveBackupMemoryR
        End Function

        ''' <summary>
        ''' Contract member for RestoreBackupMemory, forwarding the full RestoreBackupMemoryRequest.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_RestoreBackupMemory(ByVal request As CncLib.OPENcontrol.RestoreBackupMemoryRequest) As CncLib.OPENcontrol.RestoreBackupMemoryResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.RestoreBackupMemory
            ' This member sends as soon as it is called. There is no confirmation step between the
            ' caller and the channel.
            Return MyBase.Channel.RestoreBackupMemory(request)
        End Function

        ''' <summary>
        ''' Sends RestoreBackupMemory and returns RestoreBackupMemoryR. If the call times out,
        ''' retrying blindly sends a second, independent request.
        ''' </summary>
        Public Function RestoreBackupMemory(ByVal RestoreBackupMemory1 As CncLib.OPENcontrol.RestoreBackupMemory) As CncLib.OPENcontrol.RestoreBackupMemoryR
            Dim inValue As CncLib.OPENcontrol.RestoreBackupMemoryRequest = New CncLib.OPENcontrol.RestoreBackupMemoryRequest
            inValue.RestoreBackupMemory = RestoreBackupMemory1
            ' A client that has Faulted throws here without sending, so in that case no restore
            ' request leaves this side.
            Dim retVal As CncLib.OPENcontrol.RestoreBackupMemoryResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).RestoreBackupMemory(inValue)
            Return retVal.RestoreBackupMemoryR
        End Function

        ''' <summary>
        ''' Contract member for Cycle, passing CycleRequest to the channel as given.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_Cycle(ByVal request As CncLib.OPENcontrol.CycleRequest) As CncLib.OPENcontrol.CycleResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.Cycle
            ' A SOAP fault from the far end surfaces here as FaultException; a status carried
            ' inside the response does not.
            Return MyBase.Channel.Cycle(request)
        End Function

        ''' <summary>
        ''' Sends Cycle and returns CycleR. The call returns when the reply arrives, which is not
        ''' necessarily when anything it started has finished.
        ''' </summary>
        Public Function Cycle(ByVal Cycle1 As CncLib.OPENcontrol.Cycle) As CncLib.OPENcontrol.CycleR
            Dim inValue As CncLib.OPENcontrol.CycleRequest = New CncLib.OPENcontrol.CycleRequest
            inValue.Cycle = Cycle1
            ' Two Cycle calls from one thread go out one after the other, each only after the
            ' previous reply, never overlapping.
            Dim retVal As CncLib.OPENcontrol.CycleResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).Cycle(inValue)
            Return retVal.CycleR
        End Function

        ''' <summary>
        ''' Contract member for SyncroCycle. It is a separate operation from Cycle, with its own
        ''' request and response types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SyncroCycle(ByVal request As CncLib.OPENcontrol.SyncroCycleRequest) As CncLib.OPENcontrol.SyncroCycleResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SyncroCycle
            ' The full SyncroCycleResponse comes back untouched; the wrapper below reads only its
            ' SyncroCycleR member.
            Return MyBase.Channel.SyncroCycle(request)
        End Function

        ''' <summary>
        ''' Wraps SyncroCycle and returns SyncroCycleR.
        ''' </summary>
        Public Function SyncroCycle(ByVal SyncroCycle1 As CncLib.OPENcontrol.SyncroCycle) As CncLib.OPENcontrol.SyncroCycleR
            Dim inValue As CncLib.OPENcontrol.SyncroCycleRequest = New CncLib.OPENcontrol.SyncroCycleRequest
            inValue.SyncroCycle = SyncroCycle1
            ' The thread waits here for SyncroCycleR, and a slow answer counts against the
            ' binding's SendTimeout like any other call.
            Dim retVal As CncLib.OPENcontrol.SyncroCycleResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SyncroCycle(inValue)
            Return retVal.SyncroCycleR
        End Function

        ''' <summary>
        ''' Contract member for Reset. Like the wrapper, it only sends a request; the client
        ''' object's own channel and state are untouched.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_Reset(ByVal request As CncLib.OPENcontrol.ResetRequest) As CncLib.OPENcontrol.ResetResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.Reset
            ' After Close or Abort on this client, this line throws instead of sending Reset.
            Return MyBase.Channel.Reset(request)
        End Function

        ''' <summary>
        ''' Sends Reset and returns ResetR. The name refers to the controller operation; it does not
        ''' reset this client object, which keeps its channel and state.
        ''' </summary>
        Public Function Reset(ByVal Reset1 As CncLib.OPENcontrol.Reset) As CncLib.OPENcontrol.ResetR
            Dim inValue As CncLib.OPENcontrol.ResetRequest = New CncLib.OPENcontrol.ResetRequest
            inValue.Reset = Reset1
            ' A Faulted client cannot send Reset at all: this line then throws
            ' CommunicationObjectFaultedException, and a new client has to be created first.
            Dim retVal As CncLib.OPENcontrol.ResetResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).Reset(inValue)
            Return retVal.ResetR
        End Function

        ''' <summary>
        ''' Contract member for Hold, forwarding HoldRequest to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_Hold(ByVal request As CncLib.OPENcontrol.HoldRequest) As CncLib.OPENcontrol.HoldResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.Hold
            ' The request travels over the shared channel like any other, and any exception the
            ' channel raises passes straight to the caller.
            Return MyBase.Channel.Hold(request)
        End Function

        ''' <summary>
        ''' Sends Hold and returns HoldR. Like every call here it queues behind nothing and preempts
        ''' nothing on the client side; it is simply the next request sent on this channel.
        ''' </summary>
        Public Function Hold(ByVal Hold1 As CncLib.OPENcontrol.Hold) As CncLib.OPENcontrol.HoldR
            Dim inValue As CncLib.OPENcontrol.HoldRequest = New CncLib.OPENcontrol.HoldRequest
            inValue.Hold = Hold1
            ' A Faulted client throws here without sending Hold, so a caller that depends on Hold
            ' reaching the far end needs a client that is still usable.
            Dim retVal As CncLib.OPENcontrol.HoldResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).Hold(inValue)
            Return retVal.HoldR
        End Function

        ''' <summary>
        ''' Contract member for SetFeedManOver. It and the three override setters after it,
        ''' SetFeedRateOver, SetFeedRapidOver and SetSpeedRateOver, are separate operations with
        ''' separate request types, so each is sent on its own.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SetFeedManOver(ByVal request As CncLib.OPENcontrol.SetFeedManOverRequest) As CncLib.OPENcontrol.SetFeedManOverResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SetFeedManOver
            ' The request passes through unchanged, and so does the SetFeedManOverResponse.
            Return MyBase.Channel.SetFeedManOver(request)
        End Function

        ''' <summary>
        ''' Sends SetFeedManOver and returns SetFeedManOverR. The value range accepted is decided by
        ''' the controller, and nothing is clamped or checked here.
        ''' </summary>
        Public Function SetFeedManOver(ByVal SetFeedManOver1 As CncLib.OPENcontrol.SetFeedManOver) As CncLib.OPENcontrol.SetFeedManOverR
            Dim inValue As CncLib.OPENcontrol.SetFeedManOverRequest = New CncLib.OPENcontrol.SetFeedManOverRequest
            inValue.SetFeedManOver = SetFeedManOver1
            ' The thread waits here for SetFeedManOverR. Until this returns, the caller does not
            ' know whether the change was accepted.
            Dim retVal As CncLib.OPENcontrol.SetFeedManOverResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SetFeedManOver(inValue)
            Return retVal.SetFeedManOverR
        End Function

        ''' <summary>
        ''' Contract member for SetFeedRateOver, with the full message types in and out.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SetFeedRateOver(ByVal request As CncLib.OPENcontrol.SetFeedRateOverRequest) As CncLib.OPENcontrol.SetFeedRateOverResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SetFeedRateOver
            ' Nothing is checked or clamped in this member either; the SetFeedRateOverRequest
            ' reaches the channel as built.
            Return MyBase.Channel.SetFeedRateOver(request)
        End Function

        ''' <summary>
        ''' Sends SetFeedRateOver; no range check happens on this side.
        ''' </summary>
        Public Function SetFeedRateOver(ByVal SetFeedRateOver1 As CncLib.OPENcontrol.SetFeedRateOver) As CncLib.OPENcontrol.SetFeedRateOverR
            Dim inValue As CncLib.OPENcontrol.SetFeedRateOverRequest = New CncLib.OPENcontrol.SetFeedRateOverRequest
            inValue.SetFeedRateOver = SetFeedRateOver1
            ' An exception here means SetFeedRateOverR is never read, and the caller cannot tell
            ' from it whether the new value took effect.
            Dim retVal As CncLib.OPENcontrol.SetFeedRateOverResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SetFeedRateOver(inValue)
            Return retVal.SetFeedRateOverR
        End Function

        ''' <summary>
        ''' Contract member for SetFeedRapidOver, forwarding SetFeedRapidOverRequest unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SetFeedRapidOver(ByVal request As CncLib.OPENcontrol.SetFeedRapidOverRequest) As CncLib.OPENcontrol.SetFeedRapidOverResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SetFeedRapidOver
            ' The channel call is synchronous and uncaught; its exceptions reach the caller
            ' directly.
            Return MyBase.Channel.SetFeedRapidOver(request)
        End Function

        ''' <summary>
        ''' Sends SetFeedRapidOver; the argument goes out as given.
        ''' </summary>
        Public Function SetFeedRapidOver(ByVal SetFeedRapidOver1 As CncLib.OPENcontrol.SetFeedRapidOver) As CncLib.OPENcontrol.SetFeedRapidOverR
            Dim inValue As CncLib.OPENcontrol.SetFeedRapidOverRequest = New CncLib.OPENcontrol.SetFeedRapidOverRequest
            inValue.SetFeedRapidOver = SetFeedRapidOver1
            ' Returns only after the far end has answered. The class offers no asynchronous path
            ' for this setter.
            Dim retVal As CncLib.OPENcontrol.SetFeedRapidOverResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SetFeedRapidOver(inValue)
            Return retVal.SetFeedRapidOverR
        End Function

        ''' <summary>
        ''' Contract member for SetSpeedRateOver, taking and returning the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SetSpeedRateOver(ByVal request As CncLib.OPENcontrol.SetSpeedRateOverRequest) As CncLib.OPENcontrol.SetSpeedRateOverResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SetSpeedRateOver
            ' The SetSpeedRateOverResponse is returned exactly as the channel produced it.
            Return MyBase.Channel.SetSpeedRateOver(request)
        End Function

        ''' <summary>
        ''' Sends SetSpeedRateOver and returns SetSpeedRateOverR unchecked.
        ''' </summary>
        Public Function SetSpeedRateOver(ByVal SetSpeedRateOver1 As CncLib.OPENcontrol.SetSpeedRateOver) As CncLib.OPENcontrol.SetSpeedRateOverR
            Dim inValue As CncLib.OPENcontrol.SetSpeedRateOverRequest = New CncLib.OPENcontrol.SetSpeedRateOverRequest
            inValue.SetSpeedRateOver = SetSpeedRateOver1
            ' SendTimeout applies here as for every call. When it elapses the method throws and
            ' SetSpeedRateOverR is not returned.
            Dim retVal As CncLib.OPENcontrol.SetSpeedRateOverResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SetSpeedRateOver(inValue)
            Return retVal.SetSpeedRateOverR
        End Function

        ''' <summary>
        ''' Contract member for SetManMovDirection, forwarding the full SetManMovDirectionRequest.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SetManMovDirection(ByVal request As CncLib.OPENcontrol.SetManMovDirectionRequest) As CncLib.OPENcontrol.SetManMovDirectionResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SetManMovDirection
            ' Exceptions from the channel pass straight through this member to the caller.
            Return MyBase.Channel.SetManMovDirection(request)
        End Function

        ''' <summary>
        ''' Wraps SetManMovDirection and returns SetManMovDirectionR.
        ''' </summary>
        Public Function SetManMovDirection(ByVal SetManMovDirection1 As CncLib.OPENcontrol.SetManMovDirection) As CncLib.OPENcontrol.SetManMovDirectionR
            Dim inValue As CncLib.OPENcontrol.SetManMovDirectionRequest = New CncLib.OPENcontrol.SetManMovDirectionRequest
            ' The direction is whatever SetManMovDirection1 holds. This class substitutes no
            ' default when the caller leaves it unset.
            inValue.SetManMovDirection = SetManMovDirection1
            Dim retVal As CncLib.OPENcontrol.SetManMovDirectionResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SetManMovDirection(inValue)
            Return retVal.SetManMovDirectionR
        End Function

        ''' <summary>
        ''' Contract member for GetVarJOG. GetVarJOG and SetVarJOG are separate operations with
        ''' separate request types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetVarJOG(ByVal request As CncLib.OPENcontrol.GetVarJOGRequest) As CncLib.OPENcontrol.GetVarJOGResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetVarJOG
            ' The GetVarJOGResponse is returned exactly as the channel built it.
            Return MyBase.Channel.GetVarJOG(request)
        End Function

        ''' <summary>
        ''' Wraps GetVarJOG and returns GetVarJOGR. A later SetVarJOG is an independent request.
        ''' </summary>
        Public Function GetVarJOG(ByVal GetVarJOG1 As CncLib.OPENcontrol.GetVarJOG) As CncLib.OPENcontrol.GetVarJOGR
            Dim inValue As CncLib.OPENcontrol.GetVarJOGRequest = New CncLib.OPENcontrol.GetVarJOGRequest
            inValue.GetVarJOG = GetVarJOG1
            ' The GetVarJOGR returned comes from this round trip; no earlier value is reused.
            Dim retVal As CncLib.OPENcontrol.GetVarJOGResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetVarJOG(inValue)
            Return retVal.GetVarJOGR
        End Function

        ''' <summary>
        ''' Contract member for SetVarJOG, taking and returning the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SetVarJOG(ByVal request As CncLib.OPENcontrol.SetVarJOGRequest) As CncLib.OPENcontrol.SetVarJOGResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SetVarJOG
            ' If the client is Faulted, this line throws without sending the new value.
            Return MyBase.Channel.SetVarJOG(request)
        End Function

        ''' <summary>
        ''' Sends SetVarJOG and returns SetVarJOGR.
        ''' </summary>
        Public Function SetVarJOG(ByVal SetVarJOG1 As CncLib.OPENcontrol.SetVarJOG) As CncLib.OPENcontrol.SetVarJOGR
            Dim inValue As CncLib.OPENcontrol.SetVarJOGRequest = New CncLib.OPENcontrol.SetVarJOGRequest
            inValue.SetVarJOG = SetVarJOG1
            ' If this call times out, a GetVarJOG afterwards is the way to see what the far end
            ' now holds.
            Dim retVal As CncLib.OPENcontrol.SetVarJOGResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SetVarJOG(inValue)
            Return retVal.SetVarJOGR
        End Function

        ''' <summary>
        ''' Contract member for SetVarUAS, forwarding SetVarUASRequest unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SetVarUAS(ByVal request As CncLib.OPENcontrol.SetVarUASRequest) As CncLib.OPENcontrol.SetVarUASResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SetVarUAS
            ' A SOAP fault from the far end leaves this line as FaultException.
            Return MyBase.Channel.SetVarUAS(request)
        End Function

        ''' <summary>
        ''' Sends SetVarUAS and returns SetVarUASR.
        ''' </summary>
        Public Function SetVarUAS(ByVal SetVarUAS1 As CncLib.OPENcontrol.SetVarUAS) As CncLib.OPENcontrol.SetVarUASR
            Dim inValue As CncLib.OPENcontrol.SetVarUASRequest = New CncLib.OPENcontrol.SetVarUASRequest
            inValue.SetVarUAS = SetVarUAS1
            ' No read-back follows the write, so SetVarUASR is the only confirmation the caller
            ' gets.
            Dim retVal As CncLib.OPENcontrol.SetVarUASResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SetVarUAS(inValue)
            Return retVal.SetVarUASR
        End Function

        ''' <summary>
        ''' Contract member for GetVarRCM, with GetVarRCMRequest in and GetVarRCMResponse out.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetVarRCM(ByVal request As CncLib.OPENcontrol.GetVarRCMRequest) As CncLib.OPENcontrol.GetVarRCMResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetVarRCM
            ' The request is passed through untouched; nothing is cached between calls.
            Return MyBase.Channel.GetVarRCM(request)
        End Function

        ''' <summary>
        ''' Wraps GetVarRCM and returns GetVarRCMR.
        ''' </summary>
        Public Function GetVarRCM(ByVal GetVarRCM1 As CncLib.OPENcontrol.GetVarRCM) As CncLib.OPENcontrol.GetVarRCMR
            Dim inValue As CncLib.OPENcontrol.GetVarRCMRequest = New CncLib.OPENcontrol.GetVarRCMRequest
            inValue.GetVarRCM = GetVarRCM1
            ' The call blocks until GetVarRCMResponse is in or the binding's SendTimeout expires.
            Dim retVal As CncLib.OPENcontrol.GetVarRCMResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetVarRCM(inValue)
            Return retVal.GetVarRCMR
        End Function

        ''' <summary>
        ''' Contract member for SetVarRCM, forwarding the full SetVarRCMRequest.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SetVarRCM(ByVal request As CncLib.OPENcontrol.SetVarRCMRequest) As CncLib.OPENcontrol.SetVarRCMResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SetVarRCM
            ' Exceptions raised by the channel are not caught or wrapped here.
            Return MyBase.Channel.SetVarRCM(request)
        End Function

        ''' <summary>
        ''' Sends SetVarRCM and returns SetVarRCMR.
        ''' </summary>
        Public Function SetVarRCM(ByVal SetVarRCM1 As CncLib.OPENcontrol.SetVarRCM) As CncLib.OPENcontrol.SetVarRCMR
            Dim inValue As CncLib.OPENcontrol.SetVarRCMRequest = New CncLib.OPENcontrol.SetVarRCMRequest
            inValue.SetVarRCM = SetVarRCM1
            ' A value read with GetVarRCM, changed and sent back here takes two requests, with
            ' nothing held on this side between them.
            Dim retVal As CncLib.OPENcontrol.SetVarRCMResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SetVarRCM(inValue)
            Return retVal.SetVarRCMR
        End Function

        ''' <summary>
        ''' Contract member for GetProcVarWord, passing the full GetProcVarWordRequest through.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetProcVarWord(ByVal request As CncLib.OPENcontrol.GetProcVarWordRequest) As CncLib.OPENcontrol.GetProcVarWordResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetProcVarWord
            ' The reply is returned untouched, so the GetProcVarWordResponse the caller gets is
            ' the channel's own result.
            Return MyBase.Channel.GetProcVarWord(request)
        End Function

        ''' <summary>
        ''' Wraps GetProcVarWord and returns GetProcVarWordR. Any process selection must travel in
        ''' the request, because this class remembers no selected process.
        ''' </summary>
        Public Function GetProcVarWord(ByVal GetProcVarWord1 As CncLib.OPENcontrol.GetProcVarWord) As CncLib.OPENcontrol.GetProcVarWordR
            Dim inValue As CncLib.OPENcontrol.GetProcVarWordRequest = New CncLib.OPENcontrol.GetProcVarWordRequest
            ' The body is the only thing placed in the request, so a caller working on several
            ' processes builds one body per process, and one client can serve them all.
            inValue.GetProcVarWord = GetProcVarWord1
            Dim retVal As CncLib.OPENcontrol.GetProcVarWordResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetProcVarWord(inValue)
            Return retVal.GetProcVarWordR
        End Function

        ''' <summary>
        ''' Contract member for SetProcVarWord, taking and returning the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SetProcVarWord(ByVal request As CncLib.OPENcontrol.SetProcVarWordRequest) As CncLib.OPENcontrol.SetProcVarWordResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SetProcVarWord
            ' If the client is Faulted, this line throws without sending the write.
            Return MyBase.Channel.SetProcVarWord(request)
        End Function

        ''' <summary>
        ''' Sends SetProcVarWord; the same rule about carrying the process in the request applies.
        ''' </summary>
        Public Function SetProcVarWord(ByVal SetProcVarWord1 As CncLib.OPENcontrol.SetProcVarWord) As CncLib.OPENcontrol.SetProcVarWordR
            Dim inValue As CncLib.OPENcontrol.SetProcVarWordRequest = New CncLib.OPENcontrol.SetProcVarWordRequest
            inValue.SetProcVarWord = SetProcVarWord1
            ' Returns only after the reply, so a GetProcVarWord issued next from this thread goes
            ' out after this write has been answered.
            Dim retVal As CncLib.OPENcontrol.SetProcVarWordResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SetProcVarWord(inValue)
            Return retVal.SetProcVarWordR
        End Function

        ''' <summary>
        ''' Contract member for GetProcVarDouble. Like GetProcVarWord, it reads through its own
        ''' request and reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetProcVarDouble(ByVal request As CncLib.OPENcontrol.GetProcVarDoubleRequest) As CncLib.OPENcontrol.GetProcVarDoubleResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetProcVarDouble
            ' The GetProcVarDoubleResponse comes back unchanged; exceptions pass out uncaught.
            Return MyBase.Channel.GetProcVarDouble(request)
        End Function

        ''' <summary>
        ''' Wraps GetProcVarDouble and returns GetProcVarDoubleR.
        ''' </summary>
        Public Function GetProcVarDouble(ByVal GetProcVarDouble1 As CncLib.OPENcontrol.GetProcVarDouble) As CncLib.OPENcontrol.GetProcVarDoubleR
            Dim inValue As CncLib.OPENcontrol.GetProcVarDoubleRequest = New CncLib.OPENcontrol.GetProcVarDoubleRequest
            inValue.GetProcVarDouble = GetProcVarDouble1
            ' The call blocks the thread until GetProcVarDoubleResponse arrives or the SendTimeout
            ' ends the wait.
            Dim retVal As CncLib.OPENcontrol.GetProcVarDoubleResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetProcVarDouble(inValue)
            Return retVal.GetProcVarDoubleR
        End Function

        ''' <summary>
        ''' Contract member for SetProcVarDouble, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SetProcVarDouble(ByVal request As CncLib.OPENcontrol.SetProcVarDoubleRequest) As CncLib.OPENcontrol.SetProcVarDoubleResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SetProcVarDouble
            ' The SetProcVarDoubleRequest reaches the channel exactly as the caller or the wrapper
            ' built it.
            Return MyBase.Channel.SetProcVarDouble(request)
        End Function

        ''' <summary>
        ''' Sends SetProcVarDouble and returns SetProcVarDoubleR.
        ''' </summary>
        Public Function SetProcVarDouble(ByVal SetProcVarDouble1 As CncLib.OPENcontrol.SetProcVarDouble) As CncLib.OPENcontrol.SetProcVarDoubleR
            Dim inValue As CncLib.OPENcontrol.SetProcVarDoubleRequest = New CncLib.OPENcontrol.SetProcVarDoubleRequest
            inValue.SetProcVarDouble = SetProcVarDouble1
            ' A timeout here leaves the value on the far end unknown, and GetProcVarDouble can
            ' read it back.
            Dim retVal As CncLib.OPENcontrol.SetProcVarDoubleResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SetProcVarDouble(inValue)
            Return retVal.SetProcVarDoubleR
        End Function

        ''' <summary>
        ''' Contract member for SetMdiString, forwarding SetMdiStringRequest unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SetMdiString(ByVal request As CncLib.OPENcontrol.SetMdiStringRequest) As CncLib.OPENcontrol.SetMdiStringResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SetMdiString
            ' Any fault the far end raises for the string surfaces here as FaultException.
            Return MyBase.Channel.SetMdiString(request)
        End Function

        ''' <summary>
        ''' Sends SetMdiString. The string is passed through untouched, with no trimming, encoding
        ''' or length check on this side.
        ''' </summary>
        Public Function SetMdiString(ByVal SetMdiString1 As CncLib.OPENcontrol.SetMdiString) As CncLib.OPENcontrol.SetMdiStringR
            Dim inValue As CncLib.OPENcontrol.SetMdiStringRequest = New CncLib.OPENcontrol.SetMdiStringRequest
            inValue.SetMdiString = SetMdiString1
            ' The string is serialized with the request at this line. How long a string the
            ' message may carry is limited by the binding and by the far end, not by this class.
            Dim retVal As CncLib.OPENcontrol.SetMdiStringResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SetMdiString(inValue)
            Return retVal.SetMdiStringR
        End Function

        ''' <summary>
        ''' Contract member for SetProcessMode, taking and returning the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SetProcessMode(ByVal request As CncLib.OPENcontrol.SetProcessModeRequest) As CncLib.OPENcontrol.SetProcessModeResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SetProcessMode
            ' Nothing is recorded about the mode sent; the member is only a pass-through to the
            ' channel.
            Return MyBase.Channel.SetProcessMode(request)
        End Function

        ''' <summary>
        ''' Sends SetProcessMode and returns SetProcessModeR.
        ''' </summary>
        Public Function SetProcessMode(ByVal SetProcessMode1 As CncLib.OPENcontrol.SetProcessMode) As CncLib.OPENcontrol.SetProcessModeR
            Dim inValue As CncLib.OPENcontrol.SetProcessModeRequest = New CncLib.OPENcontrol.SetProcessModeRequest
            inValue.SetProcessMode = SetProcessMode1
            ' The mode travels only in SetProcessMode1. The class keeps no record of the mode it
            ' last sent.
            Dim retVal As CncLib.OPENcontrol.SetProcessModeResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SetProcessMode(inValue)
            Return retVal.SetProcessModeR
        End Function

        ''' <summary>
        ''' Contract member for SelectProcess, with SelectProcessRequest and SelectProcessResponse
        ''' passed through whole.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SelectProcess(ByVal request As CncLib.OPENcontrol.SelectProcessRequest) As CncLib.OPENcontrol.SelectProcessResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SelectProcess
            ' A Faulted client throws here without sending the selection.
            Return MyBase.Channel.SelectProcess(request)
        End Function

        ''' <summary>
        ''' Sends SelectProcess. Any selection it makes lives on the far end; this object records
        ''' none of it, so two clients can see each other's selection.
        ''' </summary>
        Public Function SelectProcess(ByVal SelectProcess1 As CncLib.OPENcontrol.SelectProcess) As CncLib.OPENcontrol.SelectProcessR
            Dim inValue As CncLib.OPENcontrol.SelectProcessRequest = New CncLib.OPENcontrol.SelectProcessRequest
            inValue.SelectProcess = SelectProcess1
            ' After this returns, a GetSelectedProcess may show a different selection if another
            ' client selected one in between.
            Dim retVal As CncLib.OPENcontrol.SelectProcessResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SelectProcess(inValue)
            Return retVal.SelectProcessR
        End Function

        ''' <summary>
        ''' Contract member for GetSelectedProcess, forwarding GetSelectedProcessRequest unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetSelectedProcess(ByVal request As CncLib.OPENcontrol.GetSelectedProcessRequest) As CncLib.OPENcontrol.GetSelectedProcessResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetSelectedProcess
            ' The answer is whatever the far end reports at reply time, returned without caching.
            Return MyBase.Channel.GetSelectedProcess(request)
        End Function

        ''' <summary>
        ''' Wraps GetSelectedProcess and returns GetSelectedProcessR, queried fresh on every call.
        ''' </summary>
        Public Function GetSelectedProcess(ByVal GetSelectedProcess1 As CncLib.OPENcontrol.GetSelectedProcess) As CncLib.OPENcontrol.GetSelectedProcessR
            Dim inValue As CncLib.OPENcontrol.GetSelectedProcessRequest = New CncLib.OPENcontrol.GetSelectedProcessRequest
            inValue.GetSelectedProcess = GetSelectedProcess1
            ' The thread blocks here for one full round trip on every call.
            Dim retVal As CncLib.OPENcontrol.GetSelectedProcessResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetSelectedProcess(inValue)
            Return retVal.GetSelectedProcessR
        End Function

        ''' <summary>
        ''' Contract member for SelectProcAxis, with the full message types in and out.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SelectProcAxis(ByVal request As CncLib.OPENcontrol.SelectProcAxisRequest) As CncLib.OPENcontrol.SelectProcAxisResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SelectProcAxis
            ' The channel call is the whole member, with no check on the request's content.
            Return MyBase.Channel.SelectProcAxis(request)
        End Function

        ''' <summary>
        ''' Sends SelectProcAxis and returns SelectProcAxisR.
        ''' </summary>
        Public Function SelectProcAxis(ByVal SelectProcAxis1 As CncLib.OPENcontrol.SelectProcAxis) As CncLib.OPENcontrol.SelectProcAxisR
            Dim inValue As CncLib.OPENcontrol.SelectProcAxisRequest = New CncLib.OPENcontrol.SelectProcAxisRequest
            inValue.SelectProcAxis = SelectProcAxis1
            ' The process and axis choice is carried in SelectProcAxis1 and stored nowhere in this
            ' class.
            Dim retVal As CncLib.OPENcontrol.SelectProcAxisResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SelectProcAxis(inValue)
            Return retVal.SelectProcAxisR
        End Function

        ''' <summary>
        ''' Contract member for SelectPartProgram, forwarding SelectPartProgramRequest as given.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SelectPartProgram(ByVal request As CncLib.OPENcontrol.SelectPartProgramRequest) As CncLib.OPENcontrol.SelectPartProgramResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SelectPartProgram
            ' Exceptions from the channel pass straight through to the caller.
            Return MyBase.Channel.SelectPartProgram(request)
        End Function

        ''' <summary>
        ''' Sends SelectPartProgram and returns SelectPartProgramR. The program reference is sent as
        ''' given, with no path check here.
        ''' </summary>
        Public Function SelectPartProgram(ByVal SelectPartProgram1 As CncLib.OPENcontrol.SelectPartProgram) As CncLib.OPENcontrol.SelectPartProgramR
            Dim inValue As CncLib.OPENcontrol.SelectPartProgramRequest = New CncLib.OPENcontrol.SelectPartProgramRequest
            inValue.SelectPartProgram = SelectPartProgram1
            ' Whether an unknown program is reported as an exception from this line or inside
            ' SelectPartProgramR is up to the far end; nothing on this side checks it first.
            Dim retVal As CncLib.OPENcontrol.SelectPartProgramResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SelectPartProgram(inValue)
            Return retVal.SelectPartProgramR
        End Function

        ''' <summary>
        ''' Contract member for SelectPartProgramFromDrive. It is a separate operation from
        ''' SelectPartProgram, with its own request and response types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SelectPartProgramFromDrive(ByVal request As CncLib.OPENcontrol.SelectPartProgramFromDriveRequest) As CncLib.OPENcontrol.SelectPartProgramFromDriveResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SelectPartProgramFromDrive
            ' The request passes to the channel untouched.
            Return MyBase.Channel.SelectPartProgramFromDrive(request)
        End Function

        ''' <summary>
        ''' Sends SelectPartProgramFromDrive and returns SelectPartProgramFromDriveR.
        ''' </summary>
        Public Function SelectPartProgramFromDrive(ByVal SelectPartProgramFromDrive1 As CncLib.OPENcontrol.SelectPartProgramFromDrive) As CncLib.OPENcontrol.SelectPartProgramFromDriveR
            Dim inValue As CncLib.OPENcontrol.SelectPartProgramFromDriveRequest = New CncLib.OPENcontrol.SelectPartProgramFromDriveRequest
            inValue.SelectPartProgramFromDrive = SelectPartProgramFromDrive1
            ' The drive and program reference go out as given in SelectPartProgramFromDrive1, with
            ' no path handling on this side.
            Dim retVal As CncLib.OPENcontrol.SelectPartProgramFromDriveResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SelectPartProgramFromDrive(inValue)
            Return retVal.SelectPartProgramFromDriveR
        End Function

        ''' <summary>
        ''' Contract member for GetActivePartProgram, forwarding GetActivePartProgramRequest
        ''' unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetActivePartProgram(ByVal request As CncLib.OPENcontrol.GetActivePartProgramRequest) As CncLib.OPENcontrol.GetActivePartProgramResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetActivePartProgram
            ' The reply is returned untouched and nothing is cached, so each call asks the far end
            ' again.
            Return MyBase.Channel.GetActivePartProgram(request)
        End Function

        ''' <summary>
        ''' Wraps GetActivePartProgram and returns GetActivePartProgramR.
        ''' </summary>
        Public Function GetActivePartProgram(ByVal GetActivePartProgram1 As CncLib.OPENcontrol.GetActivePartProgram) As CncLib.OPENcontrol.GetActivePartProgramR
            Dim inValue As CncLib.OPENcontrol.GetActivePartProgramRequest = New CncLib.OPENcontrol.GetActivePartProgramRequest
            inValue.GetActivePartProgram = GetActivePartProgram1
            ' What comes back is the far end's answer at reply time. A SelectPartProgram from
            ' another client can change it right after.
            Dim retVal As CncLib.OPENcontrol.GetActivePartProgramResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetActivePartProgram(inValue)
            Return retVal.GetActivePartProgramR
        End Function

        ''' <summary>
        ''' Contract member for GetPartProgramLines, returning the whole
        ''' GetPartProgramLinesResponse.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetPartProgramLines(ByVal request As CncLib.OPENcontrol.GetPartProgramLinesRequest) As CncLib.OPENcontrol.GetPartProgramLinesResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetPartProgramLines
            ' The reply is taken from the channel in one piece; nothing here splits or pages it.
            Return MyBase.Channel.GetPartProgramLines(request)
        End Function

        ''' <summary>
        ''' Wraps GetPartProgramLines. The whole GetPartProgramLinesR arrives in one reply, so large
        ''' ranges are bounded by the binding's maximum received message size.
        ''' </summary>
        Public Function GetPartProgramLines(ByVal GetPartProgramLines1 As CncLib.OPENcontrol.GetPartProgramLines) As CncLib.OPENcontrol.GetPartProgramLinesR
            Dim inValue As CncLib.OPENcontrol.GetPartProgramLinesRequest = New CncLib.OPENcontrol.GetPartProgramLinesRequest
            inValue.GetPartProgramLines = GetPartProgramLines1
            ' Asking for fewer lines per call keeps each reply under the binding's message size
            ' limit, at the cost of one more round trip per call.
            Dim retVal As CncLib.OPENcontrol.GetPartProgramLinesResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetPartProgramLines(inValue)
            Return retVal.GetPartProgramLinesR
        End Function

        ''' <summary>
        ''' Contract member for GetAxOriginNum, with the full message types in and out.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetAxOriginNum(ByVal request As CncLib.OPENcontrol.GetAxOriginNumRequest) As CncLib.OPENcontrol.GetAxOriginNumResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetAxOriginNum
            ' Exceptions from the channel are not caught here.
            Return MyBase.Channel.GetAxOriginNum(request)
        End Function

        ''' <summary>
        ''' Wraps GetAxOriginNum and returns GetAxOriginNumR.
        ''' </summary>
        Public Function GetAxOriginNum(ByVal GetAxOriginNum1 As CncLib.OPENcontrol.GetAxOriginNum) As CncLib.OPENcontrol.GetAxOriginNumR
            Dim inValue As CncLib.OPENcontrol.GetAxOriginNumRequest = New CncLib.OPENcontrol.GetAxOriginNumRequest
            inValue.GetAxOriginNum = GetAxOriginNum1
            ' The thread waits here for GetAxOriginNumResponse; no earlier answer is reused.
            Dim retVal As CncLib.OPENcontrol.GetAxOriginNumResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetAxOriginNum(inValue)
            Return retVal.GetAxOriginNumR
        End Function

        ''' <summary>
        ''' Contract member for GetAxesPosition, forwarding GetAxesPositionRequest unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetAxesPosition(ByVal request As CncLib.OPENcontrol.GetAxesPositionRequest) As CncLib.OPENcontrol.GetAxesPositionResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetAxesPosition
            ' Each call is a new request; nothing here samples positions in the background.
            Return MyBase.Channel.GetAxesPosition(request)
        End Function

        ''' <summary>
        ''' Wraps GetAxesPosition. The positions are a snapshot taken when the far end answered,
        ''' already stale by the time the call returns.
        ''' </summary>
        Public Function GetAxesPosition(ByVal GetAxesPosition1 As CncLib.OPENcontrol.GetAxesPosition) As CncLib.OPENcontrol.GetAxesPositionR
            Dim inValue As CncLib.OPENcontrol.GetAxesPositionRequest = New CncLib.OPENcontrol.GetAxesPositionRequest
            inValue.GetAxesPosition = GetAxesPosition1
            ' For example, at a 20 ms round trip, polling in a loop from one thread yields at most
            ' about 50 snapshots a second.
            Dim retVal As CncLib.OPENcontrol.GetAxesPositionResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetAxesPosition(inValue)
            Return retVal.GetAxesPositionR
        End Function

        ''' <summary>
        ''' Contract member for GetNcInfo1. GetNcInfo2 below is a separate operation with its own
        ''' types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetNcInfo1(ByVal request As CncLib.OPENcontrol.GetNcInfo1Request) As CncLib.OPENcontrol.GetNcInfo1Response Implements CncLib.OPENcontrol.OPENcontrolPortType.GetNcInfo1
            ' The GetNcInfo1Response is returned exactly as the channel produced it.
            Return MyBase.Channel.GetNcInfo1(request)
        End Function

        ''' <summary>
        ''' The parameter is the GetNcInfo1 body with the usual trailing 1 added, not a separate
        ''' GetNcInfo11 type; the reply is GetNcInfo1R.
        ''' </summary>
        Public Function GetNcInfo1(ByVal GetNcInfo11 As CncLib.OPENcontrol.GetNcInfo1) As CncLib.OPENcontrol.GetNcInfo1R
            Dim inValue As CncLib.OPENcontrol.GetNcInfo1Request = New CncLib.OPENcontrol.GetNcInfo1Request
            inValue.GetNcInfo1 = GetNcInfo11
            ' This line blocks for one round trip and throws on timeout, fault or communication
            ' error.
            Dim retVal As CncLib.OPENcontrol.GetNcInfo1Response = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetNcInfo1(inValue)
            Return retVal.GetNcInfo1R
        End Function

        ''' <summary>
        ''' Contract member for GetNcInfo2, with the full message types in and out.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetNcInfo2(ByVal request As CncLib.OPENcontrol.GetNcInfo2Request) As CncLib.OPENcontrol.GetNcInfo2Response Implements CncLib.OPENcontrol.OPENcontrolPortType.GetNcInfo2
            ' Exceptions from the channel pass through this member unchanged.
            Return MyBase.Channel.GetNcInfo2(request)
        End Function

        ''' <summary>
        ''' Parameter named by the same rule as GetNcInfo1; wraps GetNcInfo2 and returns
        ''' GetNcInfo2R.
        ''' </summary>
        Public Function GetNcInfo2(ByVal GetNcInfo21 As CncLib.OPENcontrol.GetNcInfo2) As CncLib.OPENcontrol.GetNcInfo2R
            Dim inValue As CncLib.OPENcontrol.GetNcInfo2Request = New CncLib.OPENcontrol.GetNcInfo2Request
            inValue.GetNcInfo2 = GetNcInfo21
            ' The thread waits here for GetNcInfo2Response; nothing is cached from an earlier
            ' call.
            Dim retVal As CncLib.OPENcontrol.GetNcInfo2Response = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetNcInfo2(inValue)
            Return retVal.GetNcInfo2R
        End Function

        ''' <summary>
        ''' Contract member for GetToolNames, forwarding GetToolNamesRequest unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetToolNames(ByVal request As CncLib.OPENcontrol.GetToolNamesRequest) As CncLib.OPENcontrol.GetToolNamesResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetToolNames
            ' The whole response is received by the channel before this line returns.
            Return MyBase.Channel.GetToolNames(request)
        End Function

        ''' <summary>
        ''' Wraps GetToolNames; the full GetToolNamesR list arrives in one reply.
        ''' </summary>
        Public Function GetToolNames(ByVal GetToolNames1 As CncLib.OPENcontrol.GetToolNames) As CncLib.OPENcontrol.GetToolNamesR
            Dim inValue As CncLib.OPENcontrol.GetToolNamesRequest = New CncLib.OPENcontrol.GetToolNamesRequest
            inValue.GetToolNames = GetToolNames1
            ' If the name list outgrows the binding's received-message quota, this line throws and
            ' GetToolNamesR is never read.
            Dim retVal As CncLib.OPENcontrol.GetToolNamesResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetToolNames(inValue)
            Return retVal.GetToolNamesR
        End Function

        ''' <summary>
        ''' Contract member for GetProcessStatus, taking and returning the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetProcessStatus(ByVal request As CncLib.OPENcontrol.GetProcessStatusRequest) As CncLib.OPENcontrol.GetProcessStatusResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetProcessStatus
            ' The status is whatever the far end reports at reply time, passed through without
            ' caching.
            Return MyBase.Channel.GetProcessStatus(request)
        End Function

        ''' <summary>
        ''' Wraps GetProcessStatus and returns GetProcessStatusR. Polling frequency is the caller's
        ''' choice, since every call is a full round trip.
        ''' </summary>
        Public Function GetProcessStatus(ByVal GetProcessStatus1 As CncLib.OPENcontrol.GetProcessStatus) As CncLib.OPENcontrol.GetProcessStatusR
            Dim inValue As CncLib.OPENcontrol.GetProcessStatusRequest = New CncLib.OPENcontrol.GetProcessStatusRequest
            inValue.GetProcessStatus = GetProcessStatus1
            ' The thread blocks here for one full round trip on every call.
            Dim retVal As CncLib.OPENcontrol.GetProcessStatusResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetProcessStatus(inValue)
            Return retVal.GetProcessStatusR
        End Function

        ''' <summary>
        ''' Contract member for GetBlkNum, forwarding GetBlkNumRequest unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetBlkNum(ByVal request As CncLib.OPENcontrol.GetBlkNumRequest) As CncLib.OPENcontrol.GetBlkNumResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetBlkNum
            ' Exceptions from the channel pass straight through.
            Return MyBase.Channel.GetBlkNum(request)
        End Function

        ''' <summary>
        ''' Wraps GetBlkNum and returns GetBlkNumR.
        ''' </summary>
        Public Function GetBlkNum(ByVal GetBlkNum1 As CncLib.OPENcontrol.GetBlkNum) As CncLib.OPENcontrol.GetBlkNumR
            Dim inValue As CncLib.OPENcontrol.GetBlkNumRequest = New CncLib.OPENcontrol.GetBlkNumRequest
            inValue.GetBlkNum = GetBlkNum1
            ' The value returned reflects the far end at reply time and may already have changed
            ' when the caller reads it.
            Dim retVal As CncLib.OPENcontrol.GetBlkNumResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetBlkNum(inValue)
            Return retVal.GetBlkNumR
        End Function

        ''' <summary>
        ''' Contract member for ReadErrMsg. The ReadHistory and ReadCurrent message members further
        ''' down are separate operations with their own types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_ReadErrMsg(ByVal request As CncLib.OPENcontrol.ReadErrMsgRequest) As CncLib.OPENcontrol.ReadErrMsgResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.ReadErrMsg
            ' The ReadErrMsgResponse is returned exactly as the channel built it.
            Return MyBase.Channel.ReadErrMsg(request)
        End Function

        ''' <summary>
        ''' Wraps ReadErrMsg and returns ReadErrMsgR.
        ''' </summary>
        Public Function ReadErrMsg(ByVal ReadErrMsg1 As CncLib.OPENcontrol.ReadErrMsg) As CncLib.OPENcontrol.ReadErrMsgR
            Dim inValue As CncLib.OPENcontrol.ReadErrMsgRequest = New CncLib.OPENcontrol.ReadErrMsgRequest
            inValue.ReadErrMsg = ReadErrMsg1
            ' Each call is a new round trip, and nothing here waits for a message to appear.
            Dim retVal As CncLib.OPENcontrol.ReadErrMsgResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).ReadErrMsg(inValue)
            Return retVal.ReadErrMsgR
        End Function

        ''' <summary>
        ''' Contract member for ReadPartProgramMsg, with the full message types in and out.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_ReadPartProgramMsg(ByVal request As CncLib.OPENcontrol.ReadPartProgramMsgRequest) As CncLib.OPENcontrol.ReadPartProgramMsgResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.ReadPartProgramMsg
            ' Exceptions from the channel are not caught or wrapped here.
            Return MyBase.Channel.ReadPartProgramMsg(request)
        End Function

        ''' <summary>
        ''' Wraps ReadPartProgramMsg and returns ReadPartProgramMsgR.
        ''' </summary>
        Public Function ReadPartProgramMsg(ByVal ReadPartProgramMsg1 As CncLib.OPENcontrol.ReadPartProgramMsg) As CncLib.OPENcontrol.ReadPartProgramMsgR
            Dim inValue As CncLib.OPENcontrol.ReadPartProgramMsgRequest = New CncLib.OPENcontrol.ReadPartProgramMsgRequest
            inValue.ReadPartProgramMsg = ReadPartProgramMsg1
            ' The thread blocks here until ReadPartProgramMsgResponse arrives or the SendTimeout
            ' expires.
            Dim retVal As CncLib.OPENcontrol.ReadPartProgramMsgResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).ReadPartProgramMsg(inValue)
            Return retVal.ReadPartProgramMsgR
        End Function

        ''' <summary>
        ''' Contract member for GetGCode. GetMCode below has the same shape with its own types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetGCode(ByVal request As CncLib.OPENcontrol.GetGCodeRequest) As CncLib.OPENcontrol.GetGCodeResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetGCode
            ' The request passes through untouched and the reply comes back untouched.
            Return MyBase.Channel.GetGCode(request)
        End Function

        ''' <summary>
        ''' Wraps GetGCode and returns GetGCodeR.
        ''' </summary>
        Public Function GetGCode(ByVal GetGCode1 As CncLib.OPENcontrol.GetGCode) As CncLib.OPENcontrol.GetGCodeR
            Dim inValue As CncLib.OPENcontrol.GetGCodeRequest = New CncLib.OPENcontrol.GetGCodeRequest
            inValue.GetGCode = GetGCode1
            ' The thread waits here for one round trip; no earlier GetGCodeR is reused.
            Dim retVal As CncLib.OPENcontrol.GetGCodeResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetGCode(inValue)
            Return retVal.GetGCodeR
        End Function

        ''' <summary>
        ''' Contract member for GetMCode, forwarding GetMCodeRequest unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetMCode(ByVal request As CncLib.OPENcontrol.GetMCodeRequest) As CncLib.OPENcontrol.GetMCodeResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetMCode
            ' Exceptions from the channel reach the caller as raised.
            Return MyBase.Channel.GetMCode(request)
        End Function

        ''' <summary>
        ''' Wraps GetMCode and returns GetMCodeR.
        ''' </summary>
        Public Function GetMCode(ByVal GetMCode1 As CncLib.OPENcontrol.GetMCode) As CncLib.OPENcontrol.GetMCodeR
            Dim inValue As CncLib.OPENcontrol.GetMCodeRequest = New CncLib.OPENcontrol.GetMCodeRequest
            inValue.GetMCode = GetMCode1
            ' The thread blocks here for one full round trip on every call.
            Dim retVal As CncLib.OPENcontrol.GetMCodeResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetMCode(inValue)
            Return retVal.GetMCodeR
        End Function

        ''' <summary>
        ''' Contract member for SkipPProgBlock, forwarding the full SkipPProgBlockRequest.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SkipPProgBlock(ByVal request As CncLib.OPENcontrol.SkipPProgBlockRequest) As CncLib.OPENcontrol.SkipPProgBlockResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SkipPProgBlock
            ' A Faulted client throws here without sending the request.
            Return MyBase.Channel.SkipPProgBlock(request)
        End Function

        ''' <summary>
        ''' Sends SkipPProgBlock and returns SkipPProgBlockR.
        ''' </summary>
        Public Function SkipPProgBlock(ByVal SkipPProgBlock1 As CncLib.OPENcontrol.SkipPProgBlock) As CncLib.OPENcontrol.SkipPProgBlockR
            Dim inValue As CncLib.OPENcontrol.SkipPProgBlockRequest = New CncLib.OPENcontrol.SkipPProgBlockRequest
            inValue.SkipPProgBlock = SkipPProgBlock1
            ' The request is sent once per call. Nothing here repeats or undoes it if the reply is
            ' lost.
            Dim retVal As CncLib.OPENcontrol.SkipPProgBlockResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SkipPProgBlock(inValue)
            Return retVal.SkipPProgBlockR
        End Function

        ''' <summary>
        ''' Contract member for Ese, with EseRequest in and EseResponse out.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_Ese(ByVal request As CncLib.OPENcontrol.EseRequest) As CncLib.OPENcontrol.EseResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.Ese
            ' The request reaches the channel unchanged, and exceptions pass out uncaught.
            Return MyBase.Channel.Ese(request)
        End Function

        ''' <summary>
        ''' Sends Ese and returns EseR, with the same wrapping as every other operation.
        ''' </summary>
        Public Function Ese(ByVal Ese1 As CncLib.OPENcontrol.Ese) As CncLib.OPENcontrol.EseR
            Dim inValue As CncLib.OPENcontrol.EseRequest = New CncLib.OPENcontrol.EseRequest
            inValue.Ese = Ese1
            ' The thread waits here for EseResponse until the binding's SendTimeout expires.
            Dim retVal As CncLib.OPENcontrol.EseResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).Ese(inValue)
            Return retVal.EseR
        End Function

        ''' <summary>
        ''' Contract member for EseEx, with EseExRequest in and EseExResponse out.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_EseEx(ByVal request As CncLib.OPENcontrol.EseExRequest) As CncLib.OPENcontrol.EseExResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.EseEx
            ' The channel call is the whole member, with no check on the request's content.
            Return MyBase.Channel.EseEx(request)
        End Function

        ''' <summary>
        ''' Sends EseEx and returns EseExR. It is a separate contract operation from Ese, not an
        ''' overload, so each has its own request and reply types.
        ''' </summary>
        Public Function EseEx(ByVal EseEx1 As CncLib.OPENcontrol.EseEx) As CncLib.OPENcontrol.EseExR
            Dim inValue As CncLib.OPENcontrol.EseExRequest = New CncLib.OPENcontrol.EseExRequest
            inValue.EseEx = EseEx1
            ' The thread waits here for EseExResponse; a timeout leaves the outcome on the far end
            ' unknown.
            Dim retVal As CncLib.OPENcontrol.EseExResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).EseEx(inValue)
            Return retVal.EseExR
        End Function

        ''' <summary>
        ''' Contract member for Exe, forwarding ExeRequest unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_Exe(ByVal request As CncLib.OPENcontrol.ExeRequest) As CncLib.OPENcontrol.ExeResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.Exe
            ' Exceptions from the channel pass through this member to the caller.
            Return MyBase.Channel.Exe(request)
        End Function

        ''' <summary>
        ''' Sends Exe and returns ExeR.
        ''' </summary>
        Public Function Exe(ByVal Exe1 As CncLib.OPENcontrol.Exe) As CncLib.OPENcontrol.ExeR
            Dim inValue As CncLib.OPENcontrol.ExeRequest = New CncLib.OPENcontrol.ExeRequest
            inValue.Exe = Exe1
            ' The thread blocks here for one full round trip, and a timeout does not show whether
            ' the far end acted.
            Dim retVal As CncLib.OPENcontrol.ExeResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).Exe(inValue)
            Return retVal.ExeR
        End Function

        ''' <summary>
        ''' Contract member for AxesRef, taking and returning the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_AxesRef(ByVal request As CncLib.OPENcontrol.AxesRefRequest) As CncLib.OPENcontrol.AxesRefResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.AxesRef
            ' A Faulted client throws here without sending AxesRef.
            Return MyBase.Channel.AxesRef(request)
        End Function

        ''' <summary>
        ''' Sends AxesRef and returns AxesRefR. The call returns on reply, not on completion of any
        ''' motion it triggers.
        ''' </summary>
        Public Function AxesRef(ByVal AxesRef1 As CncLib.OPENcontrol.AxesRef) As CncLib.OPENcontrol.AxesRefR
            Dim inValue As CncLib.OPENcontrol.AxesRefRequest = New CncLib.OPENcontrol.AxesRefRequest
            inValue.AxesRef = AxesRef1
            ' A TimeoutException here does not say whether anything was started on the far end.
            Dim retVal As CncLib.OPENcontrol.AxesRefResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).AxesRef(inValue)
            Return retVal.AxesRefR
        End Function

        ''' <summary>
        ''' Contract member for DncInit. DncInit, DncData, DncEof and DncStop share nothing inside
        ''' this class, so whatever links them must be carried in each request by the caller.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_DncInit(ByVal request As CncLib.OPENcontrol.DncInitRequest) As CncLib.OPENcontrol.DncInitResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.DncInit
            ' Exceptions from the channel pass through uncaught, as for every operation here.
            Return MyBase.Channel.DncInit(request)
        End Function

        ''' <summary>
        ''' Opens a DNC exchange as far as the name goes. This class keeps no DNC state, so it never
        ''' sends DncEof or DncStop itself, even if the caller abandons the transfer or the client
        ''' is disposed.
        ''' </summary>
        Public Function DncInit(ByVal DncInit1 As CncLib.OPENcontrol.DncInit) As CncLib.OPENcontrol.DncInitR
            Dim inValue As CncLib.OPENcontrol.DncInitRequest = New CncLib.OPENcontrol.DncInitRequest
            inValue.DncInit = DncInit1
            ' If this call fails, the caller cannot tell from here whether an exchange was opened
            ' on the far end, so the error path may still need DncStop.
            Dim retVal As CncLib.OPENcontrol.DncInitResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).DncInit(inValue)
            Return retVal.DncInitR
        End Function

        ''' <summary>
        ''' Contract member for DncData, one DncDataRequest per chunk.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_DncData(ByVal request As CncLib.OPENcontrol.DncDataRequest) As CncLib.OPENcontrol.DncDataResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.DncData
            ' The chunk is forwarded exactly as held in the request; no buffering or batching
            ' happens on this side.
            Return MyBase.Channel.DncData(request)
        End Function

        ''' <summary>
        ''' Each DncData is one request carrying one chunk. The order in which chunks reach the far
        ''' end is the order of the caller's calls, because every call blocks until its reply.
        ''' </summary>
        Public Function DncData(ByVal DncData1 As CncLib.OPENcontrol.DncData) As CncLib.OPENcontrol.DncDataR
            Dim inValue As CncLib.OPENcontrol.DncDataRequest = New CncLib.OPENcontrol.DncDataRequest
            inValue.DncData = DncData1
            ' For example, a 100,000-byte program sent in 4,000-byte chunks takes 25 DncData
            ' calls, each waiting for its own reply before the next goes out.
            Dim retVal As CncLib.OPENcontrol.DncDataResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).DncData(inValue)
            Return retVal.DncDataR
        End Function

        ''' <summary>
        ''' Contract member for DncEof, forwarding DncEofRequest unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_DncEof(ByVal request As CncLib.OPENcontrol.DncEofRequest) As CncLib.OPENcontrol.DncEofResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.DncEof
            ' A SOAP fault from the far end surfaces here as FaultException.
            Return MyBase.Channel.DncEof(request)
        End Function

        ''' <summary>
        ''' Sends DncEof and returns DncEofR. Nothing here checks that DncInit came first.
        ''' </summary>
        Public Function DncEof(ByVal DncEof1 As CncLib.OPENcontrol.DncEof) As CncLib.OPENcontrol.DncEofR
            Dim inValue As CncLib.OPENcontrol.DncEofRequest = New CncLib.OPENcontrol.DncEofRequest
            inValue.DncEof = DncEof1
            ' The thread waits here for DncEofResponse; a timeout leaves the end of the exchange
            ' unconfirmed.
            Dim retVal As CncLib.OPENcontrol.DncEofResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).DncEof(inValue)
            Return retVal.DncEofR
        End Function

        ''' <summary>
        ''' Contract member for DncStop, forwarding DncStopRequest unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_DncStop(ByVal request As CncLib.OPENcontrol.DncStopRequest) As CncLib.OPENcontrol.DncStopResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.DncStop
            ' The channel call is the whole member; nothing marks any exchange as ended on this
            ' side.
            Return MyBase.Channel.DncStop(request)
        End Function

        ''' <summary>
        ''' Sends DncStop. It is the caller's job to send it on error paths as well, because an
        ''' exception from DncData leaves the exchange untouched on this side.
        ''' </summary>
        Public Function DncStop(ByVal DncStop1 As CncLib.OPENcontrol.DncStop) As CncLib.OPENcontrol.DncStopR
            Dim inValue As CncLib.OPENcontrol.DncStopRequest = New CncLib.OPENcontrol.DncStopRequest
            inValue.DncStop = DncStop1
            ' If the client is already Faulted, this line throws without sending, so DncStop in a
            ' cleanup path after a fault needs a new client.
            Dim retVal As CncLib.OPENcontrol.DncStopResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).DncStop(inValue)
            Return retVal.DncStopR
        End Function

        ''' <summary>
        ''' Contract member for GetAxesInfo3, with the full message types in and out.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetAxesInfo3(ByVal request As CncLib.OPENcontrol.GetAxesInfo3Request) As CncLib.OPENcontrol.GetAxesInfo3Response Implements CncLib.OPENcontrol.OPENcontrolPortType.GetAxesInfo3
            ' The reply is returned untouched.
            Return MyBase.Channel.GetAxesInfo3(request)
        End Function

        ''' <summary>
        ''' Parameter follows the type name plus 1 rule, so it is the GetAxesInfo3 body; returns
        ''' GetAxesInfo3R.
        ''' </summary>
        Public Function GetAxesInfo3(ByVal GetAxesInfo31 As CncLib.OPENcontrol.GetAxesInfo3) As CncLib.OPENcontrol.GetAxesInfo3R
            Dim inValue As CncLib.OPENcontrol.GetAxesInfo3Request = New CncLib.OPENcontrol.GetAxesInfo3Request
            inValue.GetAxesInfo3 = GetAxesInfo31
            ' The thread blocks here for one full round trip on every call.
            Dim retVal As CncLib.OPENcontrol.GetAxesInfo3Response = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetAxesInfo3(inValue)
            Return retVal.GetAxesInfo3R
        End Function

        ''' <summary>
        ''' Contract member for GetCodeNumber, forwarding GetCodeNumberRequest unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetCodeNumber(ByVal request As CncLib.OPENcontrol.GetCodeNumberRequest) As CncLib.OPENcontrol.GetCodeNumberResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetCodeNumber
            ' Exceptions from the channel pass straight through.
            Return MyBase.Channel.GetCodeNumber(request)
        End Function

        ''' <summary>
        ''' Wraps GetCodeNumber and returns GetCodeNumberR.
        ''' </summary>
        Public Function GetCodeNumber(ByVal GetCodeNumber1 As CncLib.OPENcontrol.GetCodeNumber) As CncLib.OPENcontrol.GetCodeNumberR
            Dim inValue As CncLib.OPENcontrol.GetCodeNumberRequest = New CncLib.OPENcontrol.GetCodeNumberRequest
            inValue.GetCodeNumber = GetCodeNumber1
            ' The thread waits here for GetCodeNumberResponse until the SendTimeout expires.
            Dim retVal As CncLib.OPENcontrol.GetCodeNumberResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetCodeNumber(inValue)
            Return retVal.GetCodeNumberR
        End Function

        ''' <summary>
        ''' Contract member for GetOptions, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetOptions(ByVal request As CncLib.OPENcontrol.GetOptionsRequest) As CncLib.OPENcontrol.GetOptionsResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetOptions
            ' The GetOptionsResponse is returned exactly as received.
            Return MyBase.Channel.GetOptions(request)
        End Function

        ''' <summary>
        ''' Wraps GetOptions and returns GetOptionsR, fetched fresh each time.
        ''' </summary>
        Public Function GetOptions(ByVal GetOptions1 As CncLib.OPENcontrol.GetOptions) As CncLib.OPENcontrol.GetOptionsR
            Dim inValue As CncLib.OPENcontrol.GetOptionsRequest = New CncLib.OPENcontrol.GetOptionsRequest
            inValue.GetOptions = GetOptions1
            ' Nothing is stored from the reply, so a caller that reads options often pays one
            ' round trip each time.
            Dim retVal As CncLib.OPENcontrol.GetOptionsResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetOptions(inValue)
            Return retVal.GetOptionsR
        End Function

        ''' <summary>
        ''' Contract member for GetDateTime, forwarding GetDateTimeRequest unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetDateTime(ByVal request As CncLib.OPENcontrol.GetDateTimeRequest) As CncLib.OPENcontrol.GetDateTimeResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetDateTime
            ' The channel call adds no clock correction of any kind.
            Return MyBase.Channel.GetDateTime(request)
        End Function

        ''' <summary>
        ''' Wraps GetDateTime and returns GetDateTimeR. The value reflects the far end's clock at
        ''' reply time, with network latency between that and the return.
        ''' </summary>
        Public Function GetDateTime(ByVal GetDateTime1 As CncLib.OPENcontrol.GetDateTime) As CncLib.OPENcontrol.GetDateTimeR
            Dim inValue As CncLib.OPENcontrol.GetDateTimeRequest = New CncLib.OPENcontrol.GetDateTimeRequest
            inValue.GetDateTime = GetDateTime1
            ' Comparing GetDateTimeR with the local clock mixes in the round trip. For example, a
            ' 40 ms round trip can make the two readings differ by up to 40 ms even when both
            ' clocks agree.
            Dim retVal As CncLib.OPENcontrol.GetDateTimeResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetDateTime(inValue)
            Return retVal.GetDateTimeR
        End Function

        ''' <summary>
        ''' Contract member for SetDateTime, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SetDateTime(ByVal request As CncLib.OPENcontrol.SetDateTimeRequest) As CncLib.OPENcontrol.SetDateTimeResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SetDateTime
            ' A Faulted client throws here without sending the new time.
            Return MyBase.Channel.SetDateTime(request)
        End Function

        ''' <summary>
        ''' Sends SetDateTime and returns SetDateTimeR. The value is sent exactly as the caller
        ''' built it, with no time zone conversion on this side.
        ''' </summary>
        Public Function SetDateTime(ByVal SetDateTime1 As CncLib.OPENcontrol.SetDateTime) As CncLib.OPENcontrol.SetDateTimeR
            Dim inValue As CncLib.OPENcontrol.SetDateTimeRequest = New CncLib.OPENcontrol.SetDateTimeRequest
            inValue.SetDateTime = SetDateTime1
            ' The value reaches the far end some time after the caller built it, so the far-end
            ' clock ends up behind the intended time by roughly the one-way delay.
            Dim retVal As CncLib.OPENcontrol.SetDateTimeResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SetDateTime(inValue)
            Return retVal.SetDateTimeR
        End Function

        ''' <summary>
        ''' Contract member for GetSerialNumber, forwarding GetSerialNumberRequest unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetSerialNumber(ByVal request As CncLib.OPENcontrol.GetSerialNumberRequest) As CncLib.OPENcontrol.GetSerialNumberResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetSerialNumber
            ' The reply is returned untouched.
            Return MyBase.Channel.GetSerialNumber(request)
        End Function

        ''' <summary>
        ''' Wraps GetSerialNumber and returns GetSerialNumberR.
        ''' </summary>
        Public Function GetSerialNumber(ByVal GetSerialNumber1 As CncLib.OPENcontrol.GetSerialNumber) As CncLib.OPENcontrol.GetSerialNumberR
            Dim inValue As CncLib.OPENcontrol.GetSerialNumberRequest = New CncLib.OPENcontrol.GetSerialNumberRequest
            inValue.GetSerialNumber = GetSerialNumber1
            ' Nothing is cached, so every call is a new round trip.
            Dim retVal As CncLib.OPENcontrol.GetSerialNumberResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetSerialNumber(inValue)
            Return retVal.GetSerialNumberR
        End Function

        ''' <summary>
        ''' Callers holding a ready PutFileRequest can use this contract member directly.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_PutFile(ByVal request As CncLib.OPENcontrol.PutFileRequest) As CncLib.OPENcontrol.PutFileResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.PutFile
            ' PutFileRequest goes to the channel as given, so everything the body holds is
            ' serialized into one message on this line.
            Return MyBase.Channel.PutFile(request)
        End Function

        ''' <summary>
        ''' Sends the whole file content in one PutFileRequest. The call blocks until it is all sent
        ''' and the PutFileR reply is back, so file size adds directly to call time and counts
        ''' against the send timeout.
        ''' </summary>
        Public Function PutFile(ByVal PutFile1 As CncLib.OPENcontrol.PutFile) As CncLib.OPENcontrol.PutFileR
            Dim inValue As CncLib.OPENcontrol.PutFileRequest = New CncLib.OPENcontrol.PutFileRequest
            ' The file body is placed in the request as passed; there is no chunking or
            ' compression step here.
            inValue.PutFile = PutFile1
            ' If this line throws, PutFileR is never read, and nothing on this side tells how much
            ' of the file reached the far end.
            Dim retVal As CncLib.OPENcontrol.PutFileResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).PutFile(inValue)
            Return retVal.PutFileR
        End Function

        ''' <summary>
        ''' Contract member for GetFile, returning the full GetFileResponse.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetFile(ByVal request As CncLib.OPENcontrol.GetFileRequest) As CncLib.OPENcontrol.GetFileResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetFile
            ' The channel must receive the whole reply before this line returns anything.
            Return MyBase.Channel.GetFile(request)
        End Function

        ''' <summary>
        ''' Returns the whole file in one GetFileR. With a standard binding left at its default
        ''' MaxReceivedMessageSize of 65536 bytes, a larger reply is refused on receipt with a
        ''' CommunicationException, and the client is Faulted.
        ''' </summary>
        Public Function GetFile(ByVal GetFile1 As CncLib.OPENcontrol.GetFile) As CncLib.OPENcontrol.GetFileR
            Dim inValue As CncLib.OPENcontrol.GetFileRequest = New CncLib.OPENcontrol.GetFileRequest
            inValue.GetFile = GetFile1
            ' For example, with the default 65,536-byte limit, a 70,000-byte reply is 4,464 bytes
            ' over and is refused. The limit is set on the binding, not in this class.
            Dim retVal As CncLib.OPENcontrol.GetFileResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetFile(inValue)
            Return retVal.GetFileR
        End Function

        ''' <summary>
        ''' Contract member for PutBinaryFile, forwarding the full PutBinaryFileRequest.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_PutBinaryFile(ByVal request As CncLib.OPENcontrol.PutBinaryFileRequest) As CncLib.OPENcontrol.PutBinaryFileResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.PutBinaryFile
            ' The content is serialized as one message; how the bytes are encoded is up to the
            ' binding's encoder.
            Return MyBase.Channel.PutBinaryFile(request)
        End Function

        ''' <summary>
        ''' Binary counterpart of PutFile. The content travels whole inside one
        ''' PutBinaryFileRequest, with the same timeout exposure.
        ''' </summary>
        Public Function PutBinaryFile(ByVal PutBinaryFile1 As CncLib.OPENcontrol.PutBinaryFile) As CncLib.OPENcontrol.PutBinaryFileR
            Dim inValue As CncLib.OPENcontrol.PutBinaryFileRequest = New CncLib.OPENcontrol.PutBinaryFileRequest
            inValue.PutBinaryFile = PutBinaryFile1
            ' The thread waits here for the whole upload and its reply, so a large file holds the
            ' thread for the full transfer time.
            Dim retVal As CncLib.OPENcontrol.PutBinaryFileResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).PutBinaryFile(inValue)
            Return retVal.PutBinaryFileR
        End Function

        ''' <summary>
        ''' Contract member for GetBinaryFile, returning the full GetBinaryFileResponse.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetBinaryFile(ByVal request As CncLib.OPENcontrol.GetBinaryFileRequest) As CncLib.OPENcontrol.GetBinaryFileResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetBinaryFile
            ' The whole reply has to be received before this line returns.
            Return MyBase.Channel.GetBinaryFile(request)
        End Function

        ''' <summary>
        ''' Binary counterpart of GetFile. The whole GetBinaryFileR must fit the binding's received
        ''' message and array length quotas, or the reply is refused.
        ''' </summary>
        Public Function GetBinaryFile(ByVal GetBinaryFile1 As CncLib.OPENcontrol.GetBinaryFile) As CncLib.OPENcontrol.GetBinaryFileR
            Dim inValue As CncLib.OPENcontrol.GetBinaryFileRequest = New CncLib.OPENcontrol.GetBinaryFileRequest
            inValue.GetBinaryFile = GetBinaryFile1
            ' If the reply is refused for size, the exception comes from this line and
            ' GetBinaryFileR is never read.
            Dim retVal As CncLib.OPENcontrol.GetBinaryFileResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetBinaryFile(inValue)
            Return retVal.GetBinaryFileR
        End Function

        ''' <summary>
        ''' Contract member for LogFSSetSecurityLevel, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSSetSecurityLevel(ByVal request As CncLib.OPENcontrol.LogFSSetSecurityLevelRequest) As CncLib.OPENcontrol.LogFSSetSecurityLevelResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSSetSecurityLevel
            ' Exceptions from the channel pass straight through to the caller.
            Return MyBase.Channel.LogFSSetSecurityLevel(request)
        End Function

        ''' <summary>
        ''' Sends LogFSSetSecurityLevel and returns LogFSSetSecurityLevelR. No level is stored here;
        ''' later calls do not carry it automatically.
        ''' </summary>
        Public Function LogFSSetSecurityLevel(ByVal LogFSSetSecurityLevel1 As CncLib.OPENcontrol.LogFSSetSecurityLevel) As CncLib.OPENcontrol.LogFSSetSecurityLevelR
            Dim inValue As CncLib.OPENcontrol.LogFSSetSecurityLevelRequest = New CncLib.OPENcontrol.LogFSSetSecurityLevelRequest
            inValue.LogFSSetSecurityLevel = LogFSSetSecurityLevel1
            ' The thread waits here for the reply; a timeout leaves the level on the far end
            ' unknown.
            Dim retVal As CncLib.OPENcontrol.LogFSSetSecurityLevelResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSSetSecurityLevel(inValue)
            Return retVal.LogFSSetSecurityLevelR
        End Function

        ''' <summary>
        ''' Contract member for LogFSGetSecurityLevel, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSGetSecurityLevel(ByVal request As CncLib.OPENcontrol.LogFSGetSecurityLevelRequest) As CncLib.OPENcontrol.LogFSGetSecurityLevelResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSGetSecurityLevel
            ' The reply is returned untouched and nothing is cached.
            Return MyBase.Channel.LogFSGetSecurityLevel(request)
        End Function

        ''' <summary>
        ''' Wraps LogFSGetSecurityLevel and returns LogFSGetSecurityLevelR.
        ''' </summary>
        Public Function LogFSGetSecurityLevel(ByVal LogFSGetSecurityLevel1 As CncLib.OPENcontrol.LogFSGetSecurityLevel) As CncLib.OPENcontrol.LogFSGetSecurityLevelR
            Dim inValue As CncLib.OPENcontrol.LogFSGetSecurityLevelRequest = New CncLib.OPENcontrol.LogFSGetSecurityLevelRequest
            inValue.LogFSGetSecurityLevel = LogFSGetSecurityLevel1
            ' The thread blocks here for one round trip on every call.
            Dim retVal As CncLib.OPENcontrol.LogFSGetSecurityLevelResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSGetSecurityLevel(inValue)
            Return retVal.LogFSGetSecurityLevelR
        End Function

        ''' <summary>
        ''' Contract member for LogFSLongFileNames, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSLongFileNames(ByVal request As CncLib.OPENcontrol.LogFSLongFileNamesRequest) As CncLib.OPENcontrol.LogFSLongFileNamesResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSLongFileNames
            ' The request passes through untouched.
            Return MyBase.Channel.LogFSLongFileNames(request)
        End Function

        ''' <summary>
        ''' Sends LogFSLongFileNames and returns LogFSLongFileNamesR.
        ''' </summary>
        Public Function LogFSLongFileNames(ByVal LogFSLongFileNames1 As CncLib.OPENcontrol.LogFSLongFileNames) As CncLib.OPENcontrol.LogFSLongFileNamesR
            Dim inValue As CncLib.OPENcontrol.LogFSLongFileNamesRequest = New CncLib.OPENcontrol.LogFSLongFileNamesRequest
            inValue.LogFSLongFileNames = LogFSLongFileNames1
            ' The thread waits here for LogFSLongFileNamesResponse until the SendTimeout expires.
            Dim retVal As CncLib.OPENcontrol.LogFSLongFileNamesResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSLongFileNames(inValue)
            Return retVal.LogFSLongFileNamesR
        End Function

        ''' <summary>
        ''' Contract member for LogFSGetNumDrive, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSGetNumDrive(ByVal request As CncLib.OPENcontrol.LogFSGetNumDriveRequest) As CncLib.OPENcontrol.LogFSGetNumDriveResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSGetNumDrive
            ' Exceptions from the channel are not caught here.
            Return MyBase.Channel.LogFSGetNumDrive(request)
        End Function

        ''' <summary>
        ''' Wraps LogFSGetNumDrive. A drive count and a later LogFSGetDriveList are two round trips
        ''' and may disagree if drives change in between.
        ''' </summary>
        Public Function LogFSGetNumDrive(ByVal LogFSGetNumDrive1 As CncLib.OPENcontrol.LogFSGetNumDrive) As CncLib.OPENcontrol.LogFSGetNumDriveR
            Dim inValue As CncLib.OPENcontrol.LogFSGetNumDriveRequest = New CncLib.OPENcontrol.LogFSGetNumDriveRequest
            inValue.LogFSGetNumDrive = LogFSGetNumDrive1
            ' The count returned holds only for the moment the far end answered.
            Dim retVal As CncLib.OPENcontrol.LogFSGetNumDriveResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSGetNumDrive(inValue)
            Return retVal.LogFSGetNumDriveR
        End Function

        ''' <summary>
        ''' Contract member for LogFSGetDriveList, returning the full LogFSGetDriveListResponse.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSGetDriveList(ByVal request As CncLib.OPENcontrol.LogFSGetDriveListRequest) As CncLib.OPENcontrol.LogFSGetDriveListResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSGetDriveList
            ' The reply is received in one piece by the channel.
            Return MyBase.Channel.LogFSGetDriveList(request)
        End Function

        ''' <summary>
        ''' Wraps LogFSGetDriveList; the whole list arrives in one LogFSGetDriveListR.
        ''' </summary>
        Public Function LogFSGetDriveList(ByVal LogFSGetDriveList1 As CncLib.OPENcontrol.LogFSGetDriveList) As CncLib.OPENcontrol.LogFSGetDriveListR
            Dim inValue As CncLib.OPENcontrol.LogFSGetDriveListRequest = New CncLib.OPENcontrol.LogFSGetDriveListRequest
            inValue.LogFSGetDriveList = LogFSGetDriveList1
            ' A list too large for the binding's quotas makes this line throw, and
            ' LogFSGetDriveListR is never read.
            Dim retVal As CncLib.OPENcontrol.LogFSGetDriveListResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSGetDriveList(inValue)
            Return retVal.LogFSGetDriveListR
        End Function

        ''' <summary>
        ''' Contract member for LogFSGetHiddenDriveList. It is a separate operation from
        ''' LogFSGetDriveList, with its own types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSGetHiddenDriveList(ByVal request As CncLib.OPENcontrol.LogFSGetHiddenDriveListRequest) As CncLib.OPENcontrol.LogFSGetHiddenDriveListResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSGetHiddenDriveList
            ' The reply is returned untouched.
            Return MyBase.Channel.LogFSGetHiddenDriveList(request)
        End Function

        ''' <summary>
        ''' Wraps LogFSGetHiddenDriveList and returns LogFSGetHiddenDriveListR.
        ''' </summary>
        Public Function LogFSGetHiddenDriveList(ByVal LogFSGetHiddenDriveList1 As CncLib.OPENcontrol.LogFSGetHiddenDriveList) As CncLib.OPENcontrol.LogFSGetHiddenDriveListR
            Dim inValue As CncLib.OPENcontrol.LogFSGetHiddenDriveListRequest = New CncLib.OPENcontrol.LogFSGetHiddenDriveListRequest
            inValue.LogFSGetHiddenDriveList = LogFSGetHiddenDriveList1
            ' The thread blocks here for one full round trip.
            Dim retVal As CncLib.OPENcontrol.LogFSGetHiddenDriveListResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSGetHiddenDriveList(inValue)
            Return retVal.LogFSGetHiddenDriveListR
        End Function

        ''' <summary>
        ''' Contract member for LogFSGetDrivePath, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSGetDrivePath(ByVal request As CncLib.OPENcontrol.LogFSGetDrivePathRequest) As CncLib.OPENcontrol.LogFSGetDrivePathResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSGetDrivePath
            ' Exceptions from the channel pass straight through.
            Return MyBase.Channel.LogFSGetDrivePath(request)
        End Function

        ''' <summary>
        ''' Wraps LogFSGetDrivePath and returns LogFSGetDrivePathR.
        ''' </summary>
        Public Function LogFSGetDrivePath(ByVal LogFSGetDrivePath1 As CncLib.OPENcontrol.LogFSGetDrivePath) As CncLib.OPENcontrol.LogFSGetDrivePathR
            Dim inValue As CncLib.OPENcontrol.LogFSGetDrivePathRequest = New CncLib.OPENcontrol.LogFSGetDrivePathRequest
            inValue.LogFSGetDrivePath = LogFSGetDrivePath1
            ' The path returned is not stored here; each lookup is a new request.
            Dim retVal As CncLib.OPENcontrol.LogFSGetDrivePathResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSGetDrivePath(inValue)
            Return retVal.LogFSGetDrivePathR
        End Function

        ''' <summary>
        ''' Contract member for LogFSAddDrive, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSAddDrive(ByVal request As CncLib.OPENcontrol.LogFSAddDriveRequest) As CncLib.OPENcontrol.LogFSAddDriveResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSAddDrive
            ' A Faulted client throws here without sending.
            Return MyBase.Channel.LogFSAddDrive(request)
        End Function

        ''' <summary>
        ''' Sends LogFSAddDrive and returns LogFSAddDriveR.
        ''' </summary>
        Public Function LogFSAddDrive(ByVal LogFSAddDrive1 As CncLib.OPENcontrol.LogFSAddDrive) As CncLib.OPENcontrol.LogFSAddDriveR
            Dim inValue As CncLib.OPENcontrol.LogFSAddDriveRequest = New CncLib.OPENcontrol.LogFSAddDriveRequest
            inValue.LogFSAddDrive = LogFSAddDrive1
            ' A drive list the caller fetched earlier does not include this change;
            ' LogFSGetDriveList must be called again.
            Dim retVal As CncLib.OPENcontrol.LogFSAddDriveResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSAddDrive(inValue)
            Return retVal.LogFSAddDriveR
        End Function

        ''' <summary>
        ''' Contract member for LogFSRemoveDrive, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSRemoveDrive(ByVal request As CncLib.OPENcontrol.LogFSRemoveDriveRequest) As CncLib.OPENcontrol.LogFSRemoveDriveResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSRemoveDrive
            ' Exceptions from the channel pass through uncaught.
            Return MyBase.Channel.LogFSRemoveDrive(request)
        End Function

        ''' <summary>
        ''' Sends LogFSRemoveDrive and returns LogFSRemoveDriveR.
        ''' </summary>
        Public Function LogFSRemoveDrive(ByVal LogFSRemoveDrive1 As CncLib.OPENcontrol.LogFSRemoveDrive) As CncLib.OPENcontrol.LogFSRemoveDriveR
            Dim inValue As CncLib.OPENcontrol.LogFSRemoveDriveRequest = New CncLib.OPENcontrol.LogFSRemoveDriveRequest
            inValue.LogFSRemoveDrive = LogFSRemoveDrive1
            ' A timeout here leaves open whether the drive was removed on the far end.
            Dim retVal As CncLib.OPENcontrol.LogFSRemoveDriveResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSRemoveDrive(inValue)
            Return retVal.LogFSRemoveDriveR
        End Function

        ''' <summary>
        ''' Contract member for LogFSReloadDriveList, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSReloadDriveList(ByVal request As CncLib.OPENcontrol.LogFSReloadDriveListRequest) As CncLib.OPENcontrol.LogFSReloadDriveListResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSReloadDriveList
            ' The request passes through untouched.
            Return MyBase.Channel.LogFSReloadDriveList(request)
        End Function

        ''' <summary>
        ''' Sends LogFSReloadDriveList and returns LogFSReloadDriveListR. Any drive list a caller
        ''' holds from before this call is not refreshed by it.
        ''' </summary>
        Public Function LogFSReloadDriveList(ByVal LogFSReloadDriveList1 As CncLib.OPENcontrol.LogFSReloadDriveList) As CncLib.OPENcontrol.LogFSReloadDriveListR
            Dim inValue As CncLib.OPENcontrol.LogFSReloadDriveListRequest = New CncLib.OPENcontrol.LogFSReloadDriveListRequest
            inValue.LogFSReloadDriveList = LogFSReloadDriveList1
            ' The thread waits here for the reply before the caller can fetch a new list.
            Dim retVal As CncLib.OPENcontrol.LogFSReloadDriveListResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSReloadDriveList(inValue)
            Return retVal.LogFSReloadDriveListR
        End Function

        ''' <summary>
        ''' Contract member for LogFSCreateDir, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSCreateDir(ByVal request As CncLib.OPENcontrol.LogFSCreateDirRequest) As CncLib.OPENcontrol.LogFSCreateDirResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSCreateDir
            ' A SOAP fault from the far end leaves this line as FaultException.
            Return MyBase.Channel.LogFSCreateDir(request)
        End Function

        ''' <summary>
        ''' Sends LogFSCreateDir; the path goes out as given, with no validation here.
        ''' </summary>
        Public Function LogFSCreateDir(ByVal LogFSCreateDir1 As CncLib.OPENcontrol.LogFSCreateDir) As CncLib.OPENcontrol.LogFSCreateDirR
            Dim inValue As CncLib.OPENcontrol.LogFSCreateDirRequest = New CncLib.OPENcontrol.LogFSCreateDirRequest
            inValue.LogFSCreateDir = LogFSCreateDir1
            ' A TimeoutException here leaves open whether the directory exists, so a repeated call
            ' may meet one created by the first request.
            Dim retVal As CncLib.OPENcontrol.LogFSCreateDirResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSCreateDir(inValue)
            Return retVal.LogFSCreateDirR
        End Function

        ''' <summary>
        ''' Contract member for LogFSCreateFile, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSCreateFile(ByVal request As CncLib.OPENcontrol.LogFSCreateFileRequest) As CncLib.OPENcontrol.LogFSCreateFileResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSCreateFile
            ' Exceptions from the channel pass straight through.
            Return MyBase.Channel.LogFSCreateFile(request)
        End Function

        ''' <summary>
        ''' Sends LogFSCreateFile and returns LogFSCreateFileR.
        ''' </summary>
        Public Function LogFSCreateFile(ByVal LogFSCreateFile1 As CncLib.OPENcontrol.LogFSCreateFile) As CncLib.OPENcontrol.LogFSCreateFileR
            Dim inValue As CncLib.OPENcontrol.LogFSCreateFileRequest = New CncLib.OPENcontrol.LogFSCreateFileRequest
            inValue.LogFSCreateFile = LogFSCreateFile1
            ' The path goes out as given in LogFSCreateFile1, with no validation here.
            Dim retVal As CncLib.OPENcontrol.LogFSCreateFileResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSCreateFile(inValue)
            Return retVal.LogFSCreateFileR
        End Function

        ''' <summary>
        ''' Contract member for LogFSGetFileSize, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSGetFileSize(ByVal request As CncLib.OPENcontrol.LogFSGetFileSizeRequest) As CncLib.OPENcontrol.LogFSGetFileSizeResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSGetFileSize
            ' The reply is returned untouched.
            Return MyBase.Channel.LogFSGetFileSize(request)
        End Function

        ''' <summary>
        ''' Wraps LogFSGetFileSize and returns LogFSGetFileSizeR.
        ''' </summary>
        Public Function LogFSGetFileSize(ByVal LogFSGetFileSize1 As CncLib.OPENcontrol.LogFSGetFileSize) As CncLib.OPENcontrol.LogFSGetFileSizeR
            Dim inValue As CncLib.OPENcontrol.LogFSGetFileSizeRequest = New CncLib.OPENcontrol.LogFSGetFileSizeRequest
            inValue.LogFSGetFileSize = LogFSGetFileSize1
            ' The size is what the far end saw at reply time. A write from another client can
            ' change it before a following GetFile or GetBinaryFile.
            Dim retVal As CncLib.OPENcontrol.LogFSGetFileSizeResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSGetFileSize(inValue)
            Return retVal.LogFSGetFileSizeR
        End Function

        ''' <summary>
        ''' Contract member for LogFSGetFileAttrib, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSGetFileAttrib(ByVal request As CncLib.OPENcontrol.LogFSGetFileAttribRequest) As CncLib.OPENcontrol.LogFSGetFileAttribResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSGetFileAttrib
            ' Nothing is cached, so each call asks the far end again.
            Return MyBase.Channel.LogFSGetFileAttrib(request)
        End Function

        ''' <summary>
        ''' Wraps LogFSGetFileAttrib and returns LogFSGetFileAttribR.
        ''' </summary>
        Public Function LogFSGetFileAttrib(ByVal LogFSGetFileAttrib1 As CncLib.OPENcontrol.LogFSGetFileAttrib) As CncLib.OPENcontrol.LogFSGetFileAttribR
            Dim inValue As CncLib.OPENcontrol.LogFSGetFileAttribRequest = New CncLib.OPENcontrol.LogFSGetFileAttribRequest
            inValue.LogFSGetFileAttrib = LogFSGetFileAttrib1
            ' The thread blocks here for one full round trip.
            Dim retVal As CncLib.OPENcontrol.LogFSGetFileAttribResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSGetFileAttrib(inValue)
            Return retVal.LogFSGetFileAttribR
        End Function

        ''' <summary>
        ''' Contract member for LogFSSetFileAttrib, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSSetFileAttrib(ByVal request As CncLib.OPENcontrol.LogFSSetFileAttribRequest) As CncLib.OPENcontrol.LogFSSetFileAttribResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSSetFileAttrib
            ' A Faulted client throws here without sending.
            Return MyBase.Channel.LogFSSetFileAttrib(request)
        End Function

        ''' <summary>
        ''' Sends LogFSSetFileAttrib and returns LogFSSetFileAttribR.
        ''' </summary>
        Public Function LogFSSetFileAttrib(ByVal LogFSSetFileAttrib1 As CncLib.OPENcontrol.LogFSSetFileAttrib) As CncLib.OPENcontrol.LogFSSetFileAttribR
            Dim inValue As CncLib.OPENcontrol.LogFSSetFileAttribRequest = New CncLib.OPENcontrol.LogFSSetFileAttribRequest
            inValue.LogFSSetFileAttrib = LogFSSetFileAttrib1
            ' The attributes go out as given in LogFSSetFileAttrib1, with no check on this side.
            Dim retVal As CncLib.OPENcontrol.LogFSSetFileAttribResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSSetFileAttrib(inValue)
            Return retVal.LogFSSetFileAttribR
        End Function

        ''' <summary>
        ''' Contract member for LogFSChangeFileAttrib, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSChangeFileAttrib(ByVal request As CncLib.OPENcontrol.LogFSChangeFileAttribRequest) As CncLib.OPENcontrol.LogFSChangeFileAttribResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSChangeFileAttrib
            ' Exceptions from the channel pass through uncaught.
            Return MyBase.Channel.LogFSChangeFileAttrib(request)
        End Function

        ''' <summary>
        ''' Sends LogFSChangeFileAttrib. It is a separate operation from LogFSSetFileAttrib with its
        ''' own request and reply types.
        ''' </summary>
        Public Function LogFSChangeFileAttrib(ByVal LogFSChangeFileAttrib1 As CncLib.OPENcontrol.LogFSChangeFileAttrib) As CncLib.OPENcontrol.LogFSChangeFileAttribR
            Dim inValue As CncLib.OPENcontrol.LogFSChangeFileAttribRequest = New CncLib.OPENcontrol.LogFSChangeFileAttribRequest
            inValue.LogFSChangeFileAttrib = LogFSChangeFileAttrib1
            ' The thread waits here for the reply; a timeout leaves the attributes on the far end
            ' unknown.
            Dim retVal As CncLib.OPENcontrol.LogFSChangeFileAttribResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSChangeFileAttrib(inValue)
            Return retVal.LogFSChangeFileAttribR
        End Function

        ''' <summary>
        ''' Contract member for LogFSFindFirst, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSFindFirst(ByVal request As CncLib.OPENcontrol.LogFSFindFirstRequest) As CncLib.OPENcontrol.LogFSFindFirstResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSFindFirst
            ' The reply is returned untouched; nothing here keeps the search going.
            Return MyBase.Channel.LogFSFindFirst(request)
        End Function

        ''' <summary>
        ''' LogFSFindFirst, LogFSFindNext and LogFSFindClose share nothing inside this class.
        ''' Whatever ties them together must be copied by the caller from each reply into the next
        ''' request. This class never sends LogFSFindClose itself.
        ''' </summary>
        Public Function LogFSFindFirst(ByVal LogFSFindFirst1 As CncLib.OPENcontrol.LogFSFindFirst) As CncLib.OPENcontrol.LogFSFindFirstR
            Dim inValue As CncLib.OPENcontrol.LogFSFindFirstRequest = New CncLib.OPENcontrol.LogFSFindFirstRequest
            inValue.LogFSFindFirst = LogFSFindFirst1
            ' If this call fails, no LogFSFindFirstR comes back, and the caller cannot tell from
            ' here whether a search was opened on the far end.
            Dim retVal As CncLib.OPENcontrol.LogFSFindFirstResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSFindFirst(inValue)
            Return retVal.LogFSFindFirstR
        End Function

        ''' <summary>
        ''' Contract member for LogFSFindNext, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSFindNext(ByVal request As CncLib.OPENcontrol.LogFSFindNextRequest) As CncLib.OPENcontrol.LogFSFindNextResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSFindNext
            ' Exceptions from the channel pass straight through.
            Return MyBase.Channel.LogFSFindNext(request)
        End Function

        ''' <summary>
        ''' Each LogFSFindNext is a full round trip, so listing many entries costs one request per
        ''' step.
        ''' </summary>
        Public Function LogFSFindNext(ByVal LogFSFindNext1 As CncLib.OPENcontrol.LogFSFindNext) As CncLib.OPENcontrol.LogFSFindNextR
            Dim inValue As CncLib.OPENcontrol.LogFSFindNextRequest = New CncLib.OPENcontrol.LogFSFindNextRequest
            inValue.LogFSFindNext = LogFSFindNext1
            ' Each call waits here for its own reply, so a listing can go no faster than one round
            ' trip per step.
            Dim retVal As CncLib.OPENcontrol.LogFSFindNextResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSFindNext(inValue)
            Return retVal.LogFSFindNextR
        End Function

        ''' <summary>
        ''' Contract member for LogFSFindClose, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSFindClose(ByVal request As CncLib.OPENcontrol.LogFSFindCloseRequest) As CncLib.OPENcontrol.LogFSFindCloseResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSFindClose
            ' The channel call is the whole member; nothing marks a search as closed on this side.
            Return MyBase.Channel.LogFSFindClose(request)
        End Function

        ''' <summary>
        ''' Sends LogFSFindClose. Callers should send it on error paths too, because an exception
        ''' between find calls leaves nothing closed on this side.
        ''' </summary>
        Public Function LogFSFindClose(ByVal LogFSFindClose1 As CncLib.OPENcontrol.LogFSFindClose) As CncLib.OPENcontrol.LogFSFindCloseR
            Dim inValue As CncLib.OPENcontrol.LogFSFindCloseRequest = New CncLib.OPENcontrol.LogFSFindCloseRequest
            inValue.LogFSFindClose = LogFSFindClose1
            ' A Faulted client throws here without sending, so closing a search after a fault
            ' needs a new client.
            Dim retVal As CncLib.OPENcontrol.LogFSFindCloseResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSFindClose(inValue)
            Return retVal.LogFSFindCloseR
        End Function

        ''' <summary>
        ''' Contract member for LogFSRemoveFile, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSRemoveFile(ByVal request As CncLib.OPENcontrol.LogFSRemoveFileRequest) As CncLib.OPENcontrol.LogFSRemoveFileResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSRemoveFile
            ' A SOAP fault from the far end leaves this line as FaultException.
            Return MyBase.Channel.LogFSRemoveFile(request)
        End Function

        ''' <summary>
        ''' Sends LogFSRemoveFile and returns LogFSRemoveFileR, with no confirmation on this side.
        ''' </summary>
        Public Function LogFSRemoveFile(ByVal LogFSRemoveFile1 As CncLib.OPENcontrol.LogFSRemoveFile) As CncLib.OPENcontrol.LogFSRemoveFileR
            Dim inValue As CncLib.OPENcontrol.LogFSRemoveFileRequest = New CncLib.OPENcontrol.LogFSRemoveFileRequest
            inValue.LogFSRemoveFile = LogFSRemoveFile1
            ' A timeout here leaves open whether the file is gone; a repeated call may find it
            ' already removed.
            Dim retVal As CncLib.OPENcontrol.LogFSRemoveFileResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSRemoveFile(inValue)
            Return retVal.LogFSRemoveFileR
        End Function

        ''' <summary>
        ''' Contract member for LogFSRemoveDir, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSRemoveDir(ByVal request As CncLib.OPENcontrol.LogFSRemoveDirRequest) As CncLib.OPENcontrol.LogFSRemoveDirResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSRemoveDir
            ' Exceptions from the channel pass through uncaught.
            Return MyBase.Channel.LogFSRemoveDir(request)
        End Function

        ''' <summary>
        ''' Sends LogFSRemoveDir and returns LogFSRemoveDirR.
        ''' </summary>
        Public Function LogFSRemoveDir(ByVal LogFSRemoveDir1 As CncLib.OPENcontrol.LogFSRemoveDir) As CncLib.OPENcontrol.LogFSRemoveDirR
            Dim inValue As CncLib.OPENcontrol.LogFSRemoveDirRequest = New CncLib.OPENcontrol.LogFSRemoveDirRequest
            inValue.LogFSRemoveDir = LogFSRemoveDir1
            ' The directory path goes out as given in LogFSRemoveDir1, with no check on this side.
            Dim retVal As CncLib.OPENcontrol.LogFSRemoveDirResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSRemoveDir(inValue)
            Return retVal.LogFSRemoveDirR
        End Function

        ''' <summary>
        ''' Contract member for LogFSRename, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSRename(ByVal request As CncLib.OPENcontrol.LogFSRenameRequest) As CncLib.OPENcontrol.LogFSRenameResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSRename
            ' The request passes through untouched.
            Return MyBase.Channel.LogFSRename(request)
        End Function

        ''' <summary>
        ''' Sends LogFSRename; both names travel in the one request.
        ''' </summary>
        Public Function LogFSRename(ByVal LogFSRename1 As CncLib.OPENcontrol.LogFSRename) As CncLib.OPENcontrol.LogFSRenameR
            Dim inValue As CncLib.OPENcontrol.LogFSRenameRequest = New CncLib.OPENcontrol.LogFSRenameRequest
            inValue.LogFSRename = LogFSRename1
            ' A timeout here leaves open which name the file now has on the far end.
            Dim retVal As CncLib.OPENcontrol.LogFSRenameResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSRename(inValue)
            Return retVal.LogFSRenameR
        End Function

        ''' <summary>
        ''' Contract member for LogFSCopyFile, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSCopyFile(ByVal request As CncLib.OPENcontrol.LogFSCopyFileRequest) As CncLib.OPENcontrol.LogFSCopyFileResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSCopyFile
            ' Exceptions from the channel pass straight through.
            Return MyBase.Channel.LogFSCopyFile(request)
        End Function

        ''' <summary>
        ''' Sends LogFSCopyFile. The copy is requested of the far end; no file content passes
        ''' through this client.
        ''' </summary>
        Public Function LogFSCopyFile(ByVal LogFSCopyFile1 As CncLib.OPENcontrol.LogFSCopyFile) As CncLib.OPENcontrol.LogFSCopyFileR
            Dim inValue As CncLib.OPENcontrol.LogFSCopyFileRequest = New CncLib.OPENcontrol.LogFSCopyFileRequest
            inValue.LogFSCopyFile = LogFSCopyFile1
            ' The call blocks until the far end answers, so a long copy there counts against this
            ' client's SendTimeout even though no content crosses the wire.
            Dim retVal As CncLib.OPENcontrol.LogFSCopyFileResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSCopyFile(inValue)
            Return retVal.LogFSCopyFileR
        End Function

        ''' <summary>
        ''' Contract member for LogFSGetInfo, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSGetInfo(ByVal request As CncLib.OPENcontrol.LogFSGetInfoRequest) As CncLib.OPENcontrol.LogFSGetInfoResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSGetInfo
            ' The reply is returned untouched.
            Return MyBase.Channel.LogFSGetInfo(request)
        End Function

        ''' <summary>
        ''' Wraps LogFSGetInfo and returns LogFSGetInfoR.
        ''' </summary>
        Public Function LogFSGetInfo(ByVal LogFSGetInfo1 As CncLib.OPENcontrol.LogFSGetInfo) As CncLib.OPENcontrol.LogFSGetInfoR
            Dim inValue As CncLib.OPENcontrol.LogFSGetInfoRequest = New CncLib.OPENcontrol.LogFSGetInfoRequest
            inValue.LogFSGetInfo = LogFSGetInfo1
            ' The thread blocks here for one full round trip.
            Dim retVal As CncLib.OPENcontrol.LogFSGetInfoResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSGetInfo(inValue)
            Return retVal.LogFSGetInfoR
        End Function

        ''' <summary>
        ''' Contract member for GetAvailableCustomEvents, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetAvailableCustomEvents(ByVal request As CncLib.OPENcontrol.GetAvailableCustomEventsRequest) As CncLib.OPENcontrol.GetAvailableCustomEventsResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetAvailableCustomEvents
            ' Nothing is cached, so each call asks the far end again.
            Return MyBase.Channel.GetAvailableCustomEvents(request)
        End Function

        ''' <summary>
        ''' Wraps GetAvailableCustomEvents and returns GetAvailableCustomEventsR.
        ''' </summary>
        Public Function GetAvailableCustomEvents(ByVal GetAvailableCustomEvents1 As CncLib.OPENcontrol.GetAvailableCustomEvents) As CncLib.OPENcontrol.GetAvailableCustomEventsR
            Dim inValue As CncLib.OPENcontrol.GetAvailableCustomEventsRequest = New CncLib.OPENcontrol.GetAvailableCustomEventsRequest
            inValue.GetAvailableCustomEvents = GetAvailableCustomEvents1
            ' A reply too large for the binding's quotas makes this line throw.
            Dim retVal As CncLib.OPENcontrol.GetAvailableCustomEventsResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetAvailableCustomEvents(inValue)
            Return retVal.GetAvailableCustomEventsR
        End Function

        ''' <summary>
        ''' Contract member for GetSysTick, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetSysTick(ByVal request As CncLib.OPENcontrol.GetSysTickRequest) As CncLib.OPENcontrol.GetSysTickResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetSysTick
            ' The request passes through untouched.
            Return MyBase.Channel.GetSysTick(request)
        End Function

        ''' <summary>
        ''' Wraps GetSysTick. Round-trip latency lies between the reading and the return, so two
        ''' readings differ by more than the elapsed time on the far end alone.
        ''' </summary>
        Public Function GetSysTick(ByVal GetSysTick1 As CncLib.OPENcontrol.GetSysTick) As CncLib.OPENcontrol.GetSysTickR
            Dim inValue As CncLib.OPENcontrol.GetSysTickRequest = New CncLib.OPENcontrol.GetSysTickRequest
            inValue.GetSysTick = GetSysTick1
            ' For example, two readings started 1,000 ms apart on the client, each with a 30 ms
            ' round trip, can differ on the far end by anywhere from about 970 to 1,030 ms.
            Dim retVal As CncLib.OPENcontrol.GetSysTickResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetSysTick(inValue)
            Return retVal.GetSysTickR
        End Function

        ''' <summary>
        ''' Contract member for GetProcessConfNum, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetProcessConfNum(ByVal request As CncLib.OPENcontrol.GetProcessConfNumRequest) As CncLib.OPENcontrol.GetProcessConfNumResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetProcessConfNum
            ' Exceptions from the channel pass through uncaught.
            Return MyBase.Channel.GetProcessConfNum(request)
        End Function

        ''' <summary>
        ''' Wraps GetProcessConfNum and returns GetProcessConfNumR.
        ''' </summary>
        Public Function GetProcessConfNum(ByVal GetProcessConfNum1 As CncLib.OPENcontrol.GetProcessConfNum) As CncLib.OPENcontrol.GetProcessConfNumR
            Dim inValue As CncLib.OPENcontrol.GetProcessConfNumRequest = New CncLib.OPENcontrol.GetProcessConfNumRequest
            inValue.GetProcessConfNum = GetProcessConfNum1
            ' The thread blocks here for one full round trip.
            Dim retVal As CncLib.OPENcontrol.GetProcessConfNumResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetProcessConfNum(inValue)
            Return retVal.GetProcessConfNumR
        End Function

        ''' <summary>
        ''' Contract member for MonOpenChannel, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_MonOpenChannel(ByVal request As CncLib.OPENcontrol.MonOpenChannelRequest) As CncLib.OPENcontrol.MonOpenChannelResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.MonOpenChannel
            ' The reply is returned untouched; this member keeps nothing from it.
            Return MyBase.Channel.MonOpenChannel(request)
        End Function

        ''' <summary>
        ''' The Mon calls, from MonOpenChannel through MonCloseChannel, are unrelated requests as
        ''' far as this class knows. It never closes a monitoring channel for the caller, not on
        ''' Dispose, Abort or after a fault.
        ''' </summary>
        Public Function MonOpenChannel(ByVal MonOpenChannel1 As CncLib.OPENcontrol.MonOpenChannel) As CncLib.OPENcontrol.MonOpenChannelR
            Dim inValue As CncLib.OPENcontrol.MonOpenChannelRequest = New CncLib.OPENcontrol.MonOpenChannelRequest
            inValue.MonOpenChannel = MonOpenChannel1
            ' If this call fails, whether a channel was opened on the far end is unknown, and no
            ' MonOpenChannelR comes back to the caller.
            Dim retVal As CncLib.OPENcontrol.MonOpenChannelResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).MonOpenChannel(inValue)
            Return retVal.MonOpenChannelR
        End Function

        ''' <summary>
        ''' Contract member for MonCloseChannel, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_MonCloseChannel(ByVal request As CncLib.OPENcontrol.MonCloseChannelRequest) As CncLib.OPENcontrol.MonCloseChannelResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.MonCloseChannel
            ' Exceptions from the channel pass straight through.
            Return MyBase.Channel.MonCloseChannel(request)
        End Function

        ''' <summary>
        ''' Sends MonCloseChannel. It is the only way, from this class, to end what MonOpenChannel
        ''' began, so it belongs in the caller's cleanup path.
        ''' </summary>
        Public Function MonCloseChannel(ByVal MonCloseChannel1 As CncLib.OPENcontrol.MonCloseChannel) As CncLib.OPENcontrol.MonCloseChannelR
            Dim inValue As CncLib.OPENcontrol.MonCloseChannelRequest = New CncLib.OPENcontrol.MonCloseChannelRequest
            inValue.MonCloseChannel = MonCloseChannel1
            ' A Faulted client throws here without sending, so a cleanup MonCloseChannel after a
            ' fault has to go through a new client.
            Dim retVal As CncLib.OPENcontrol.MonCloseChannelResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).MonCloseChannel(inValue)
            Return retVal.MonCloseChannelR
        End Function

        ''' <summary>
        ''' Contract member for MonAddVariable, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_MonAddVariable(ByVal request As CncLib.OPENcontrol.MonAddVariableRequest) As CncLib.OPENcontrol.MonAddVariableResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.MonAddVariable
            ' The request passes through untouched.
            Return MyBase.Channel.MonAddVariable(request)
        End Function

        ''' <summary>
        ''' Sends MonAddVariable; any channel reference it needs travels in the request.
        ''' </summary>
        Public Function MonAddVariable(ByVal MonAddVariable1 As CncLib.OPENcontrol.MonAddVariable) As CncLib.OPENcontrol.MonAddVariableR
            Dim inValue As CncLib.OPENcontrol.MonAddVariableRequest = New CncLib.OPENcontrol.MonAddVariableRequest
            inValue.MonAddVariable = MonAddVariable1
            ' The thread waits here for the reply; a timeout leaves open whether the variable was
            ' added.
            Dim retVal As CncLib.OPENcontrol.MonAddVariableResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).MonAddVariable(inValue)
            Return retVal.MonAddVariableR
        End Function

        ''' <summary>
        ''' Contract member for MonDeleteVariable, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_MonDeleteVariable(ByVal request As CncLib.OPENcontrol.MonDeleteVariableRequest) As CncLib.OPENcontrol.MonDeleteVariableResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.MonDeleteVariable
            ' A SOAP fault from the far end leaves this line as FaultException.
            Return MyBase.Channel.MonDeleteVariable(request)
        End Function

        ''' <summary>
        ''' Sends MonDeleteVariable and returns MonDeleteVariableR.
        ''' </summary>
        Public Function MonDeleteVariable(ByVal MonDeleteVariable1 As CncLib.OPENcontrol.MonDeleteVariable) As CncLib.OPENcontrol.MonDeleteVariableR
            Dim inValue As CncLib.OPENcontrol.MonDeleteVariableRequest = New CncLib.OPENcontrol.MonDeleteVariableRequest
            inValue.MonDeleteVariable = MonDeleteVariable1
            ' The variable reference goes out as given in MonDeleteVariable1.
            Dim retVal As CncLib.OPENcontrol.MonDeleteVariableResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).MonDeleteVariable(inValue)
            Return retVal.MonDeleteVariableR
        End Function

        ''' <summary>
        ''' Contract member for MonStartSampling, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_MonStartSampling(ByVal request As CncLib.OPENcontrol.MonStartSamplingRequest) As CncLib.OPENcontrol.MonStartSamplingResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.MonStartSampling
            ' Exceptions from the channel pass through uncaught.
            Return MyBase.Channel.MonStartSampling(request)
        End Function

        ''' <summary>
        ''' Sends MonStartSampling. The call returns on reply; any sampling it starts goes on
        ''' without this client.
        ''' </summary>
        Public Function MonStartSampling(ByVal MonStartSampling1 As CncLib.OPENcontrol.MonStartSampling) As CncLib.OPENcontrol.MonStartSamplingR
            Dim inValue As CncLib.OPENcontrol.MonStartSamplingRequest = New CncLib.OPENcontrol.MonStartSamplingRequest
            inValue.MonStartSampling = MonStartSampling1
            ' A timeout here leaves open whether sampling began on the far end.
            Dim retVal As CncLib.OPENcontrol.MonStartSamplingResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).MonStartSampling(inValue)
            Return retVal.MonStartSamplingR
        End Function

        ''' <summary>
        ''' Contract member for MonStopSampling, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_MonStopSampling(ByVal request As CncLib.OPENcontrol.MonStopSamplingRequest) As CncLib.OPENcontrol.MonStopSamplingResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.MonStopSampling
            ' The channel call is the whole member; nothing marks sampling as stopped on this
            ' side.
            Return MyBase.Channel.MonStopSampling(request)
        End Function

        ''' <summary>
        ''' Sends MonStopSampling and returns MonStopSamplingR.
        ''' </summary>
        Public Function MonStopSampling(ByVal MonStopSampling1 As CncLib.OPENcontrol.MonStopSampling) As CncLib.OPENcontrol.MonStopSamplingR
            Dim inValue As CncLib.OPENcontrol.MonStopSamplingRequest = New CncLib.OPENcontrol.MonStopSamplingRequest
            inValue.MonStopSampling = MonStopSampling1
            ' Disposing or aborting this client does not send MonStopSampling, so the caller has
            ' to call it.
            Dim retVal As CncLib.OPENcontrol.MonStopSamplingResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).MonStopSampling(inValue)
            Return retVal.MonStopSamplingR
        End Function

        ''' <summary>
        ''' Contract member for MonGetVariable, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_MonGetVariable(ByVal request As CncLib.OPENcontrol.MonGetVariableRequest) As CncLib.OPENcontrol.MonGetVariableResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.MonGetVariable
            ' The reply is returned untouched.
            Return MyBase.Channel.MonGetVariable(request)
        End Function

        ''' <summary>
        ''' Each MonGetVariable is one polled round trip; there is no callback or push path in this
        ''' class.
        ''' </summary>
        Public Function MonGetVariable(ByVal MonGetVariable1 As CncLib.OPENcontrol.MonGetVariable) As CncLib.OPENcontrol.MonGetVariableR
            Dim inValue As CncLib.OPENcontrol.MonGetVariableRequest = New CncLib.OPENcontrol.MonGetVariableRequest
            inValue.MonGetVariable = MonGetVariable1
            ' For example, polling every 100 ms from one thread works only while each round trip
            ' stays under 100 ms, since each call blocks until its reply.
            Dim retVal As CncLib.OPENcontrol.MonGetVariableResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).MonGetVariable(inValue)
            Return retVal.MonGetVariableR
        End Function

        ''' <summary>
        ''' Contract member for CheckHistory, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_CheckHistory(ByVal request As CncLib.OPENcontrol.CheckHistoryRequest) As CncLib.OPENcontrol.CheckHistoryResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.CheckHistory
            ' Exceptions from the channel pass straight through.
            Return MyBase.Channel.CheckHistory(request)
        End Function

        ''' <summary>
        ''' Wraps CheckHistory and returns CheckHistoryR.
        ''' </summary>
        Public Function CheckHistory(ByVal CheckHistory1 As CncLib.OPENcontrol.CheckHistory) As CncLib.OPENcontrol.CheckHistoryR
            Dim inValue As CncLib.OPENcontrol.CheckHistoryRequest = New CncLib.OPENcontrol.CheckHistoryRequest
            inValue.CheckHistory = CheckHistory1
            ' The thread blocks here for one full round trip.
            Dim retVal As CncLib.OPENcontrol.CheckHistoryResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).CheckHistory(inValue)
            Return retVal.CheckHistoryR
        End Function

        ''' <summary>
        ''' Contract member for ReadHistoryEmergMsg. The other ReadHistory and ReadCurrent members
        ''' below have the same shape, each with its own types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_ReadHistoryEmergMsg(ByVal request As CncLib.OPENcontrol.ReadHistoryEmergMsgRequest) As CncLib.OPENcontrol.ReadHistoryEmergMsgResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.ReadHistoryEmergMsg
            ' The reply is returned untouched.
            Return MyBase.Channel.ReadHistoryEmergMsg(request)
        End Function

        ''' <summary>
        ''' Wraps ReadHistoryEmergMsg and returns ReadHistoryEmergMsgR, one reply per call.
        ''' </summary>
        Public Function ReadHistoryEmergMsg(ByVal ReadHistoryEmergMsg1 As CncLib.OPENcontrol.ReadHistoryEmergMsg) As CncLib.OPENcontrol.ReadHistoryEmergMsgR
            Dim inValue As CncLib.OPENcontrol.ReadHistoryEmergMsgRequest = New CncLib.OPENcontrol.ReadHistoryEmergMsgRequest
            inValue.ReadHistoryEmergMsg = ReadHistoryEmergMsg1
            ' Nothing is cached, so each call asks the far end again.
            Dim retVal As CncLib.OPENcontrol.ReadHistoryEmergMsgResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).ReadHistoryEmergMsg(inValue)
            Return retVal.ReadHistoryEmergMsgR
        End Function

        ''' <summary>
        ''' Contract member for ReadHistoryErrorMsg, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_ReadHistoryErrorMsg(ByVal request As CncLib.OPENcontrol.ReadHistoryErrorMsgRequest) As CncLib.OPENcontrol.ReadHistoryErrorMsgResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.ReadHistoryErrorMsg
            ' Exceptions from the channel pass through uncaught.
            Return MyBase.Channel.ReadHistoryErrorMsg(request)
        End Function

        ''' <summary>
        ''' Wraps ReadHistoryErrorMsg and returns ReadHistoryErrorMsgR.
        ''' </summary>
        Public Function ReadHistoryErrorMsg(ByVal ReadHistoryErrorMsg1 As CncLib.OPENcontrol.ReadHistoryErrorMsg) As CncLib.OPENcontrol.ReadHistoryErrorMsgR
            Dim inValue As CncLib.OPENcontrol.ReadHistoryErrorMsgRequest = New CncLib.OPENcontrol.ReadHistoryErrorMsgRequest
            inValue.ReadHistoryErrorMsg = ReadHistoryErrorMsg1
            ' The thread waits here for ReadHistoryErrorMsgResponse until the SendTimeout expires.
            Dim retVal As CncLib.OPENcontrol.ReadHistoryErrorMsgResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).ReadHistoryErrorMsg(inValue)
            Return retVal.ReadHistoryErrorMsgR
        End Function

        ''' <summary>
        ''' Contract member for ReadHistoryLogMsg, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_ReadHistoryLogMsg(ByVal request As CncLib.OPENcontrol.ReadHistoryLogMsgRequest) As CncLib.OPENcontrol.ReadHistoryLogMsgResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.ReadHistoryLogMsg
            ' The request passes through untouched.
            Return MyBase.Channel.ReadHistoryLogMsg(request)
        End Function

        ''' <summary>
        ''' Wraps ReadHistoryLogMsg and returns ReadHistoryLogMsgR.
        ''' </summary>
        Public Function ReadHistoryLogMsg(ByVal ReadHistoryLogMsg1 As CncLib.OPENcontrol.ReadHistoryLogMsg) As CncLib.OPENcontrol.ReadHistoryLogMsgR
            Dim inValue As CncLib.OPENcontrol.ReadHistoryLogMsgRequest = New CncLib.OPENcontrol.ReadHistoryLogMsgRequest
            inValue.ReadHistoryLogMsg = ReadHistoryLogMsg1
            ' A reply too large for the binding's quotas makes this line throw.
            Dim retVal As CncLib.OPENcontrol.ReadHistoryLogMsgResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).ReadHistoryLogMsg(inValue)
            Return retVal.ReadHistoryLogMsgR
        End Function

        ''' <summary>
        ''' Contract member for ReadHistoryAnomalyMsg, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_ReadHistoryAnomalyMsg(ByVal request As CncLib.OPENcontrol.ReadHistoryAnomalyMsgRequest) As CncLib.OPENcontrol.ReadHistoryAnomalyMsgResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.ReadHistoryAnomalyMsg
            ' Exceptions from the channel pass straight through.
            Return MyBase.Channel.ReadHistoryAnomalyMsg(request)
        End Function

        ''' <summary>
        ''' Wraps ReadHistoryAnomalyMsg and returns ReadHistoryAnomalyMsgR.
        ''' </summary>
        Public Function ReadHistoryAnomalyMsg(ByVal ReadHistoryAnomalyMsg1 As CncLib.OPENcontrol.ReadHistoryAnomalyMsg) As CncLib.OPENcontrol.ReadHistoryAnomalyMsgR
            Dim inValue As CncLib.OPENcontrol.ReadHistoryAnomalyMsgRequest = New CncLib.OPENcontrol.ReadHistoryAnomalyMsgRequest
            inValue.ReadHistoryAnomalyMsg = ReadHistoryAnomalyMsg1
            ' The thread blocks here for one full round trip.
            Dim retVal As CncLib.OPENcontrol.ReadHistoryAnomalyMsgResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).ReadHistoryAnomalyMsg(inValue)
            Return retVal.ReadHistoryAnomalyMsgR
        End Function

        ''' <summary>
        ''' Contract member for ReadCurrentErrorMsg, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_ReadCurrentErrorMsg(ByVal request As CncLib.OPENcontrol.ReadCurrentErrorMsgRequest) As CncLib.OPENcontrol.ReadCurrentErrorMsgResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.ReadCurrentErrorMsg
            ' The reply is returned untouched.
            Return MyBase.Channel.ReadCurrentErrorMsg(request)
        End Function

        ''' <summary>
        ''' Wraps ReadCurrentErrorMsg. It is a separate operation from ReadHistoryErrorMsg with its
        ''' own reply type.
        ''' </summary>
        Public Function ReadCurrentErrorMsg(ByVal ReadCurrentErrorMsg1 As CncLib.OPENcontrol.ReadCurrentErrorMsg) As CncLib.OPENcontrol.ReadCurrentErrorMsgR
            Dim inValue As CncLib.OPENcontrol.ReadCurrentErrorMsgRequest = New CncLib.OPENcontrol.ReadCurrentErrorMsgRequest
            inValue.ReadCurrentErrorMsg = ReadCurrentErrorMsg1
            ' Each call is a new request; nothing here waits for an error to appear.
            Dim retVal As CncLib.OPENcontrol.ReadCurrentErrorMsgResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).ReadCurrentErrorMsg(inValue)
            Return retVal.ReadCurrentErrorMsgR
        End Function

        ''' <summary>
        ''' Contract member for ReadCurrentEmergMsg, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_ReadCurrentEmergMsg(ByVal request As CncLib.OPENcontrol.ReadCurrentEmergMsgRequest) As CncLib.OPENcontrol.ReadCurrentEmergMsgResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.ReadCurrentEmergMsg
            ' Exceptions from the channel pass through uncaught.
            Return MyBase.Channel.ReadCurrentEmergMsg(request)
        End Function

        ''' <summary>
        ''' Wraps ReadCurrentEmergMsg and returns ReadCurrentEmergMsgR.
        ''' </summary>
        Public Function ReadCurrentEmergMsg(ByVal ReadCurrentEmergMsg1 As CncLib.OPENcontrol.ReadCurrentEmergMsg) As CncLib.OPENcontrol.ReadCurrentEmergMsgR
            Dim inValue As CncLib.OPENcontrol.ReadCurrentEmergMsgRequest = New CncLib.OPENcontrol.ReadCurrentEmergMsgRequest
            inValue.ReadCurrentEmergMsg = ReadCurrentEmergMsg1
            ' The thread blocks here for one full round trip on every call.
            Dim retVal As CncLib.OPENcontrol.ReadCurrentEmergMsgResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).ReadCurrentEmergMsg(inValue)
            Return retVal.ReadCurrentEmergMsgR
        End Function

        ''' <summary>
        ''' Contract member for ReadCurrentAnomalyMsg, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_ReadCurrentAnomalyMsg(ByVal request As CncLib.OPENcontrol.ReadCurrentAnomalyMsgRequest) As CncLib.OPENcontrol.ReadCurrentAnomalyMsgResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.ReadCurrentAnomalyMsg
            ' The request passes through untouched.
            Return MyBase.Channel.ReadCurrentAnomalyMsg(request)
        End Function

        ''' <summary>
        ''' Wraps ReadCurrentAnomalyMsg and returns ReadCurrentAnomalyMsgR.
        ''' </summary>
        Public Function ReadCurrentAnomalyMsg(ByVal ReadCurrentAnomalyMsg1 As CncLib.OPENcontrol.ReadCurrentAnomalyMsg) As CncLib.OPENcontrol.ReadCurrentAnomalyMsgR
            Dim inValue As CncLib.OPENcontrol.ReadCurrentAnomalyMsgRequest = New CncLib.OPENcontrol.ReadCurrentAnomalyMsgRequest
            inValue.ReadCurrentAnomalyMsg = ReadCurrentAnomalyMsg1
            ' Nothing is cached, so each call asks the far end again.
            Dim retVal As CncLib.OPENcontrol.ReadCurrentAnomalyMsgResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).ReadCurrentAnomalyMsg(inValue)
            Return retVal.ReadCurrentAnomalyMsgR
        End Function

        ''' <summary>
        ''' Contract member for GetPTechSizes, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetPTechSizes(ByVal request As CncLib.OPENcontrol.GetPTechSizesRequest) As CncLib.OPENcontrol.GetPTechSizesResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetPTechSizes
            ' The reply is returned untouched.
            Return MyBase.Channel.GetPTechSizes(request)
        End Function

        ''' <summary>
        ''' Wraps GetPTechSizes and returns GetPTechSizesR.
        ''' </summary>
        Public Function GetPTechSizes(ByVal GetPTechSizes1 As CncLib.OPENcontrol.GetPTechSizes) As CncLib.OPENcontrol.GetPTechSizesR
            Dim inValue As CncLib.OPENcontrol.GetPTechSizesRequest = New CncLib.OPENcontrol.GetPTechSizesRequest
            inValue.GetPTechSizes = GetPTechSizes1
            ' The thread blocks here for one full round trip.
            Dim retVal As CncLib.OPENcontrol.GetPTechSizesResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetPTechSizes(inValue)
            Return retVal.GetPTechSizesR
        End Function

        ''' <summary>
        ''' Contract member for LoadPTech, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LoadPTech(ByVal request As CncLib.OPENcontrol.LoadPTechRequest) As CncLib.OPENcontrol.LoadPTechResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LoadPTech
            ' A Faulted client throws here without sending.
            Return MyBase.Channel.LoadPTech(request)
        End Function

        ''' <summary>
        ''' Sends LoadPTech and returns LoadPTechR.
        ''' </summary>
        Public Function LoadPTech(ByVal LoadPTech1 As CncLib.OPENcontrol.LoadPTech) As CncLib.OPENcontrol.LoadPTechR
            Dim inValue As CncLib.OPENcontrol.LoadPTechRequest = New CncLib.OPENcontrol.LoadPTechRequest
            inValue.LoadPTech = LoadPTech1
            ' A timeout here leaves open whether the load took place on the far end.
            Dim retVal As CncLib.OPENcontrol.LoadPTechResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LoadPTech(inValue)
            Return retVal.LoadPTechR
        End Function

        ''' <summary>
        ''' Contract member for GetMarkerInfo, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetMarkerInfo(ByVal request As CncLib.OPENcontrol.GetMarkerInfoRequest) As CncLib.OPENcontrol.GetMarkerInfoResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetMarkerInfo
            ' Exceptions from the channel pass straight through.
            Return MyBase.Channel.GetMarkerInfo(request)
        End Function

        ''' <summary>
        ''' Wraps GetMarkerInfo and returns GetMarkerInfoR.
        ''' </summary>
        Public Function GetMarkerInfo(ByVal GetMarkerInfo1 As CncLib.OPENcontrol.GetMarkerInfo) As CncLib.OPENcontrol.GetMarkerInfoR
            Dim inValue As CncLib.OPENcontrol.GetMarkerInfoRequest = New CncLib.OPENcontrol.GetMarkerInfoRequest
            inValue.GetMarkerInfo = GetMarkerInfo1
            ' The thread blocks here for one full round trip.
            Dim retVal As CncLib.OPENcontrol.GetMarkerInfoResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetMarkerInfo(inValue)
            Return retVal.GetMarkerInfoR
        End Function

        ''' <summary>
        ''' Contract member for ManagePartProgram, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_ManagePartProgram(ByVal request As CncLib.OPENcontrol.ManagePartProgramRequest) As CncLib.OPENcontrol.ManagePartProgramResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.ManagePartProgram
            ' The request passes through untouched.
            Return MyBase.Channel.ManagePartProgram(request)
        End Function

        ''' <summary>
        ''' Sends ManagePartProgram and returns ManagePartProgramR unchecked.
        ''' </summary>
        Public Function ManagePartProgram(ByVal ManagePartProgram1 As CncLib.OPENcontrol.ManagePartProgram) As CncLib.OPENcontrol.ManagePartProgramR
            Dim inValue As CncLib.OPENcontrol.ManagePartProgramRequest = New CncLib.OPENcontrol.ManagePartProgramRequest
            inValue.ManagePartProgram = ManagePartProgram1
            ' The thread waits here for the reply; a timeout leaves the outcome on the far end
            ' unknown.
            Dim retVal As CncLib.OPENcontrol.ManagePartProgramResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).ManagePartProgram(inValue)
            Return retVal.ManagePartProgramR
        End Function

        ''' <summary>
        ''' Contract member for LogFSOpenFile, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSOpenFile(ByVal request As CncLib.OPENcontrol.LogFSOpenFileRequest) As CncLib.OPENcontrol.LogFSOpenFileResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSOpenFile
            ' The reply is returned untouched; no handle is kept.
            Return MyBase.Channel.LogFSOpenFile(request)
        End Function

        ''' <summary>
        ''' LogFSOpenFile, LogFSWriteRecord, LogFSReadRecord and LogFSCloseFile keep no handle
        ''' inside this class. The caller copies it from the open reply into each later request, and
        ''' must send LogFSCloseFile itself on every path.
        ''' </summary>
        Public Function LogFSOpenFile(ByVal LogFSOpenFile1 As CncLib.OPENcontrol.LogFSOpenFile) As CncLib.OPENcontrol.LogFSOpenFileR
            Dim inValue As CncLib.OPENcontrol.LogFSOpenFileRequest = New CncLib.OPENcontrol.LogFSOpenFileRequest
            inValue.LogFSOpenFile = LogFSOpenFile1
            ' If this line throws, no LogFSOpenFileR comes back, and the caller cannot tell from
            ' here whether a file was opened on the far end.
            Dim retVal As CncLib.OPENcontrol.LogFSOpenFileResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSOpenFile(inValue)
            Return retVal.LogFSOpenFileR
        End Function

        ''' <summary>
        ''' Contract member for LogFSCloseFile, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSCloseFile(ByVal request As CncLib.OPENcontrol.LogFSCloseFileRequest) As CncLib.OPENcontrol.LogFSCloseFileResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSCloseFile
            ' Exceptions from the channel pass through uncaught.
            Return MyBase.Channel.LogFSCloseFile(request)
        End Function

        ''' <summary>
        ''' Sends LogFSCloseFile. Disposing or aborting this client does not send it.
        ''' </summary>
        Public Function LogFSCloseFile(ByVal LogFSCloseFile1 As CncLib.OPENcontrol.LogFSCloseFile) As CncLib.OPENcontrol.LogFSCloseFileR
            Dim inValue As CncLib.OPENcontrol.LogFSCloseFileRequest = New CncLib.OPENcontrol.LogFSCloseFileRequest
            inValue.LogFSCloseFile = LogFSCloseFile1
            ' If the client is Faulted, this line throws without sending, so closing a file after
            ' a fault needs a new client.
            Dim retVal As CncLib.OPENcontrol.LogFSCloseFileResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSCloseFile(inValue)
            Return retVal.LogFSCloseFileR
        End Function

        ''' <summary>
        ''' Contract member for LogFSWriteRecord, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSWriteRecord(ByVal request As CncLib.OPENcontrol.LogFSWriteRecordRequest) As CncLib.OPENcontrol.LogFSWriteRecordResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSWriteRecord
            ' The record is forwarded as held in the request, with no buffering on this side.
            Return MyBase.Channel.LogFSWriteRecord(request)
        End Function

        ''' <summary>
        ''' One record per request. Records reach the far end in call order because each call blocks
        ''' until its reply.
        ''' </summary>
        Public Function LogFSWriteRecord(ByVal LogFSWriteRecord1 As CncLib.OPENcontrol.LogFSWriteRecord) As CncLib.OPENcontrol.LogFSWriteRecordR
            Dim inValue As CncLib.OPENcontrol.LogFSWriteRecordRequest = New CncLib.OPENcontrol.LogFSWriteRecordRequest
            inValue.LogFSWriteRecord = LogFSWriteRecord1
            ' For example, writing 500 records at a 10 ms round trip holds the calling thread for
            ' about five seconds.
            Dim retVal As CncLib.OPENcontrol.LogFSWriteRecordResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSWriteRecord(inValue)
            Return retVal.LogFSWriteRecordR
        End Function

        ''' <summary>
        ''' Contract member for LogFSReadRecord, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_LogFSReadRecord(ByVal request As CncLib.OPENcontrol.LogFSReadRecordRequest) As CncLib.OPENcontrol.LogFSReadRecordResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.LogFSReadRecord
            ' The reply is returned untouched.
            Return MyBase.Channel.LogFSReadRecord(request)
        End Function

        ''' <summary>
        ''' One record per reply; reading a file record by record costs one round trip per record.
        ''' </summary>
        Public Function LogFSReadRecord(ByVal LogFSReadRecord1 As CncLib.OPENcontrol.LogFSReadRecord) As CncLib.OPENcontrol.LogFSReadRecordR
            Dim inValue As CncLib.OPENcontrol.LogFSReadRecordRequest = New CncLib.OPENcontrol.LogFSReadRecordRequest
            inValue.LogFSReadRecord = LogFSReadRecord1
            ' A record too large for the binding's quotas makes this line throw.
            Dim retVal As CncLib.OPENcontrol.LogFSReadRecordResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).LogFSReadRecord(inValue)
            Return retVal.LogFSReadRecordR
        End Function

        ''' <summary>
        ''' Contract member for ReadRemapDefinitions, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_ReadRemapDefinitions(ByVal request As CncLib.OPENcontrol.ReadRemapDefinitionsRequest) As CncLib.OPENcontrol.ReadRemapDefinitionsResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.ReadRemapDefinitions
            ' Exceptions from the channel pass straight through.
            Return MyBase.Channel.ReadRemapDefinitions(request)
        End Function

        ''' <summary>
        ''' Wraps ReadRemapDefinitions and returns ReadRemapDefinitionsR.
        ''' </summary>
        Public Function ReadRemapDefinitions(ByVal ReadRemapDefinitions1 As CncLib.OPENcontrol.ReadRemapDefinitions) As CncLib.OPENcontrol.ReadRemapDefinitionsR
            Dim inValue As CncLib.OPENcontrol.ReadRemapDefinitionsRequest = New CncLib.OPENcontrol.ReadRemapDefinitionsRequest
            inValue.ReadRemapDefinitions = ReadRemapDefinitions1
            ' The thread blocks here for one full round trip.
            Dim retVal As CncLib.OPENcontrol.ReadRemapDefinitionsResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).ReadRemapDefinitions(inValue)
            Return retVal.ReadRemapDefinitionsR
        End Function

        ''' <summary>
        ''' Contract member for WriteRemapDefinitions, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_WriteRemapDefinitions(ByVal request As CncLib.OPENcontrol.WriteRemapDefinitionsRequest) As CncLib.OPENcontrol.WriteRemapDefinitionsResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.WriteRemapDefinitions
            ' A Faulted client throws here without sending.
            Return MyBase.Channel.WriteRemapDefinitions(request)
        End Function

        ''' <summary>
        ''' Sends WriteRemapDefinitions and returns WriteRemapDefinitionsR.
        ''' </summary>
        Public Function WriteRemapDefinitions(ByVal WriteRemapDefinitions1 As CncLib.OPENcontrol.WriteRemapDefinitions) As CncLib.OPENcontrol.WriteRemapDefinitionsR
            Dim inValue As CncLib.OPENcontrol.WriteRemapDefinitionsRequest = New CncLib.OPENcontrol.WriteRemapDefinitionsRequest
            inValue.WriteRemapDefinitions = WriteRemapDefinitions1
            ' Nothing returned by an earlier ReadRemapDefinitions is merged in; the definitions
            ' sent are exactly what WriteRemapDefinitions1 holds.
            Dim retVal As CncLib.OPENcontrol.WriteRemapDefinitionsResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).WriteRemapDefinitions(inValue)
            Return retVal.WriteRemapDefinitionsR
        End Function

        ''' <summary>
        ''' Contract member for GetServoPar, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetServoPar(ByVal request As CncLib.OPENcontrol.GetServoParRequest) As CncLib.OPENcontrol.GetServoParResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetServoPar
            ' The reply is returned untouched.
            Return MyBase.Channel.GetServoPar(request)
        End Function

        ''' <summary>
        ''' Wraps GetServoPar and returns GetServoParR.
        ''' </summary>
        Public Function GetServoPar(ByVal GetServoPar1 As CncLib.OPENcontrol.GetServoPar) As CncLib.OPENcontrol.GetServoParR
            Dim inValue As CncLib.OPENcontrol.GetServoParRequest = New CncLib.OPENcontrol.GetServoParRequest
            inValue.GetServoPar = GetServoPar1
            ' The thread blocks here for one full round trip.
            Dim retVal As CncLib.OPENcontrol.GetServoParResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetServoPar(inValue)
            Return retVal.GetServoParR
        End Function

        ''' <summary>
        ''' Contract member for SetServoPar, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SetServoPar(ByVal request As CncLib.OPENcontrol.SetServoParRequest) As CncLib.OPENcontrol.SetServoParResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SetServoPar
            ' Exceptions from the channel pass through uncaught.
            Return MyBase.Channel.SetServoPar(request)
        End Function

        ''' <summary>
        ''' Sends SetServoPar and returns SetServoParR. The value goes out as given, with no range
        ''' check on this side.
        ''' </summary>
        Public Function SetServoPar(ByVal SetServoPar1 As CncLib.OPENcontrol.SetServoPar) As CncLib.OPENcontrol.SetServoParR
            Dim inValue As CncLib.OPENcontrol.SetServoParRequest = New CncLib.OPENcontrol.SetServoParRequest
            inValue.SetServoPar = SetServoPar1
            ' A TimeoutException leaves the parameter's new state unknown, and GetServoPar is the
            ' way to read it back.
            Dim retVal As CncLib.OPENcontrol.SetServoParResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SetServoPar(inValue)
            Return retVal.SetServoParR
        End Function

        ''' <summary>
        ''' Contract member for GetCNCRegKey, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetCNCRegKey(ByVal request As CncLib.OPENcontrol.GetCNCRegKeyRequest) As CncLib.OPENcontrol.GetCNCRegKeyResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetCNCRegKey
            ' The reply is returned untouched.
            Return MyBase.Channel.GetCNCRegKey(request)
        End Function

        ''' <summary>
        ''' Wraps GetCNCRegKey and returns GetCNCRegKeyR.
        ''' </summary>
        Public Function GetCNCRegKey(ByVal GetCNCRegKey1 As CncLib.OPENcontrol.GetCNCRegKey) As CncLib.OPENcontrol.GetCNCRegKeyR
            Dim inValue As CncLib.OPENcontrol.GetCNCRegKeyRequest = New CncLib.OPENcontrol.GetCNCRegKeyRequest
            inValue.GetCNCRegKey = GetCNCRegKey1
            ' Nothing is cached, so each call asks the far end again.
            Dim retVal As CncLib.OPENcontrol.GetCNCRegKeyResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetCNCRegKey(inValue)
            Return retVal.GetCNCRegKeyR
        End Function

        ''' <summary>
        ''' Contract member for SetIpAddress, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SetIpAddress(ByVal request As CncLib.OPENcontrol.SetIpAddressRequest) As CncLib.OPENcontrol.SetIpAddressResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SetIpAddress
            ' A Faulted client throws here without sending.
            Return MyBase.Channel.SetIpAddress(request)
        End Function

        ''' <summary>
        ''' Sends SetIpAddress. If the controller then answers on another address, this client still
        ''' targets the old one. ClientBase's endpoint address cannot change once the channel is
        ''' open, so reaching the new address takes a new client.
        ''' </summary>
        Public Function SetIpAddress(ByVal SetIpAddress1 As CncLib.OPENcontrol.SetIpAddress) As CncLib.OPENcontrol.SetIpAddressR
            Dim inValue As CncLib.OPENcontrol.SetIpAddressRequest = New CncLib.OPENcontrol.SetIpAddressRequest
            inValue.SetIpAddress = SetIpAddress1
            ' An exception from this line does not prove the address was left unchanged, because
            ' the request may have been acted on before the reply was lost.
            Dim retVal As CncLib.OPENcontrol.SetIpAddressResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SetIpAddress(inValue)
            Return retVal.SetIpAddressR
        End Function

        ''' <summary>
        ''' Contract member for GetProcInInput, forwarding the request unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_GetProcInInput(ByVal request As CncLib.OPENcontrol.GetProcInInputRequest) As CncLib.OPENcontrol.GetProcInInputResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.GetProcInInput
            ' Exceptions from the channel pass straight through.
            Return MyBase.Channel.GetProcInInput(request)
        End Function

        ''' <summary>
        ''' Wraps GetProcInInput and returns GetProcInInputR.
        ''' </summary>
        Public Function GetProcInInput(ByVal GetProcInInput1 As CncLib.OPENcontrol.GetProcInInput) As CncLib.OPENcontrol.GetProcInInputR
            Dim inValue As CncLib.OPENcontrol.GetProcInInputRequest = New CncLib.OPENcontrol.GetProcInInputRequest
            inValue.GetProcInInput = GetProcInInput1
            ' The thread blocks here for one full round trip.
            Dim retVal As CncLib.OPENcontrol.GetProcInInputResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).GetProcInInput(inValue)
            Return retVal.GetProcInInputR
        End Function

        ''' <summary>
        ''' Contract member for SndProcInpData, with the full message types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function OPENcontrol_OPENcontrolPortType_SndProcInpData(ByVal request As CncLib.OPENcontrol.SndProcInpDataRequest) As CncLib.OPENcontrol.SndProcInpDataResponse Implements CncLib.OPENcontrol.OPENcontrolPortType.SndProcInpData
            ' The request passes through untouched.
            Return MyBase.Channel.SndProcInpData(request)
        End Function

        ''' <summary>
        ''' Sends SndProcInpData and returns SndProcInpDataR.
        ''' </summary>
        Public Function SndProcInpData(ByVal SndProcInpData1 As CncLib.OPENcontrol.SndProcInpData) As CncLib.OPENcontrol.SndProcInpDataR
            Dim inValue As CncLib.OPENcontrol.SndProcInpDataRequest = New CncLib.OPENcontrol.SndProcInpDataRequest
            inValue.SndProcInpData = SndProcInpData1
            ' The thread waits here for the reply; a timeout leaves open whether the data reached
            ' the far end.
            Dim retVal As CncLib.OPENcontrol.SndProcInpDataResponse = CType(Me, CncLib.OPENcontrol.OPENcontrolPortType).SndProcInpData(inValue)
            Return retVal.SndProcInpDataR
        End Function
    End Class
End Namespace

Imports System.ServiceModel

Namespace OPENcontrol

    ''' <summary>
    ''' Namespace gives the XML namespace of the contract and is the prefix of every default action
    ''' name below. ConfigurationName is the string that an endpoint's contract setting in the
    ''' configuration file must match. The contract's own name on the wire stays the interface name,
    ''' OPENcontrolPortType. No SessionMode is set, so the default of Allowed applies: the contract
    ''' neither requires nor forbids a session, and the binding decides whether one exists.
    ''' </summary>
    <ServiceContract([Namespace]:="urn:OPENcontrol", ConfigurationName:="OPENcontrol.OPENcontrolPortType")>
    Public Interface OPENcontrolPortType

        ''' <summary>
        ''' No operation here sets Action or ReplyAction, so WCF builds them from the contract
        ''' namespace, the interface name and the method name. For this call the action is
        ''' urn:OPENcontrol/OPENcontrolPortType/BootPhaseEnquiry, and the reply action is the same
        ''' string with Response appended. Renaming a method therefore changes what is sent on the
        ''' wire and breaks matching with the other end. Reordering the methods in this interface
        ''' does not.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function BootPhaseEnquiry(ByVal request As BootPhaseEnquiryRequest) As BootPhaseEnquiryResponse

        ''' <summary>
        ''' XmlSerializerFormat makes XmlSerializer, rather than DataContractSerializer, handle the
        ''' messages of this operation. That is why the message classes in this namespace depend on
        ''' XmlElement and XmlType attributes, including their explicit Order values.
        ''' SupportFaults:=True applies the same serializer to fault details.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function BootReboot(ByVal request As BootRebootRequest) As BootRebootResponse

        ''' <summary>
        ''' IsOneWay keeps its default of False on every operation in this contract. Each call
        ''' therefore sends a request and waits for the response message, and the caller is blocked
        ''' until a reply, a fault or the binding's timeout arrives.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function BootShutDown(ByVal request As BootShutDownRequest) As BootShutDownResponse

        ''' <summary>
        ''' Each operation takes exactly one request object and returns one response object. Those
        ''' two types alone decide what is sent and received for the call, so a change to the data
        ''' of a call is made in them and not in this signature.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function BootMode(ByVal request As BootModeRequest) As BootModeResponse

        ''' <summary>
        ''' Only synchronous signatures are declared. There are no Begin/End or Task-returning
        ''' counterparts, so a proxy built from this interface alone offers blocking calls only.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetHWKey(ByVal request As GetHWKeyRequest) As GetHWKeyResponse

        ''' <summary>
        ''' Reads and writes of the same kind of variable are separate operations, each with its own
        ''' round trip. Nothing in the contract groups a read and a later write into one exchange.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function ReadVarWord(ByVal request As ReadVarWordRequest) As ReadVarWordResponse

        ''' <summary>
        ''' Word and double variables use separate operations with their own message types. A change
        ''' to the messages of one pair leaves the wire format of the other pair unchanged.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function ReadVarDouble(ByVal request As ReadVarDoubleRequest) As ReadVarDoubleResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function WriteVarWord(ByVal request As WriteVarWordRequest) As WriteVarWordResponse

        ''' <summary>
        ''' WriteVarWordBit is a distinct operation from WriteVarWord and has its own action,
        ''' urn:OPENcontrol/OPENcontrolPortType/WriteVarWordBit. A service dispatches the two calls
        ''' separately.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function WriteVarWordBit(ByVal request As WriteVarWordBitRequest) As WriteVarWordBitResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function WriteVarDouble(ByVal request As WriteVarDoubleRequest) As WriteVarDoubleResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function ReadVarText(ByVal request As ReadVarTextRequest) As ReadVarTextResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function WriteVarText(ByVal request As WriteVarTextRequest) As WriteVarTextResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function ReadWarningMsg(ByVal request As ReadWarningMsgRequest) As ReadWarningMsgResponse

        ''' <summary>
        ''' When the service fails, the caller receives a FaultException instead of a response
        ''' object. No operation in this contract declares a FaultContract, so no typed fault detail
        ''' is defined for any of them. SupportFaults only governs how fault details would be
        ''' serialized.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function ResetSingleTableII(ByVal request As ResetSingleTableIIRequest) As ResetSingleTableIIResponse

        ''' <summary>
        ''' IsInitiating and IsTerminating keep their defaults, so WCF accepts every operation at
        ''' any time. The contract does not make UnLockTableII follow LockTableII, and it does not
        ''' tie the pair to one channel. Keeping them paired is left to the callers and the service.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LockTableII(ByVal request As LockTableIIRequest) As LockTableIIResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function UnLockTableII(ByVal request As UnLockTableIIRequest) As UnLockTableIIResponse

        ''' <summary>
        ''' Origin, tool, offset and user tables each have a Get operation and a Set operation with
        ''' their own message types. A change to the record layout of one table affects only its own
        ''' pair of messages.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetOriginTabRecordII(ByVal request As GetOriginTabRecordIIRequest) As GetOriginTabRecordIIResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SetOriginTabRecordII(ByVal request As SetOriginTabRecordIIRequest) As SetOriginTabRecordIIResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetToolTabRecordII(ByVal request As GetToolTabRecordIIRequest) As GetToolTabRecordIIResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SetToolTabRecordII(ByVal request As SetToolTabRecordIIRequest) As SetToolTabRecordIIResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetOffsetTabRecordII(ByVal request As GetOffsetTabRecordIIRequest) As GetOffsetTabRecordIIResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SetOffsetTabRecordII(ByVal request As SetOffsetTabRecordIIRequest) As SetOffsetTabRecordIIResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetUserTabRecordII(ByVal request As GetUserTabRecordIIRequest) As GetUserTabRecordIIResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SetUserTabRecordII(ByVal request As SetUserTabRecordIIRequest) As SetUserTabRecordIIResponse

        ''' <summary>
        ''' SaveTables, RestoreSingleTable and SaveSingleTable are separate from the record Get and
        ''' Set calls above. The contract holds no state between calls, so any dependence of one
        ''' operation on another lies with the service.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SaveTables(ByVal request As SaveTablesRequest) As SaveTablesResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function RestoreSingleTable(ByVal request As RestoreSingleTableRequest) As RestoreSingleTableResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SaveSingleTable(ByVal request As SaveSingleTableRequest) As SaveSingleTableResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SaveBackupMemory(ByVal request As SaveBackupMemoryRequest) As SaveBackupMemoryResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function RestoreBackupMemory(ByVal request As RestoreBackupMemoryRequest) As RestoreBackupMemoryResponse

        ''' <summary>
        ''' Cycle and SyncroCycle have unrelated request and response types. Each carries its own
        ''' arguments and reply and has its own default action.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function Cycle(ByVal request As CycleRequest) As CycleResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SyncroCycle(ByVal request As SyncroCycleRequest) As SyncroCycleResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function Reset(ByVal request As ResetRequest) As ResetResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function Hold(ByVal request As HoldRequest) As HoldResponse

        ''' <summary>
        ''' The four Set...Over operations each have a dedicated operation and message pair rather
        ''' than one call with a selector. Each therefore has its own default action, for example
        ''' urn:OPENcontrol/OPENcontrolPortType/SetFeedRateOver.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SetFeedManOver(ByVal request As SetFeedManOverRequest) As SetFeedManOverResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SetFeedRateOver(ByVal request As SetFeedRateOverRequest) As SetFeedRateOverResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SetFeedRapidOver(ByVal request As SetFeedRapidOverRequest) As SetFeedRapidOverResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SetSpeedRateOver(ByVal request As SetSpeedRateOverRequest) As SetSpeedRateOverResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SetManMovDirection(ByVal request As SetManMovDirectionRequest) As SetManMovDirectionResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetVarJOG(ByVal request As GetVarJOGRequest) As GetVarJOGResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SetVarJOG(ByVal request As SetVarJOGRequest) As SetVarJOGResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SetVarUAS(ByVal request As SetVarUASRequest) As SetVarUASResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetVarRCM(ByVal request As GetVarRCMRequest) As GetVarRCMResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SetVarRCM(ByVal request As SetVarRCMRequest) As SetVarRCMResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetProcVarWord(ByVal request As GetProcVarWordRequest) As GetProcVarWordResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SetProcVarWord(ByVal request As SetProcVarWordRequest) As SetProcVarWordResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetProcVarDouble(ByVal request As GetProcVarDoubleRequest) As GetProcVarDoubleResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SetProcVarDouble(ByVal request As SetProcVarDoubleRequest) As SetProcVarDoubleResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SetMdiString(ByVal request As SetMdiStringRequest) As SetMdiStringResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SetProcessMode(ByVal request As SetProcessModeRequest) As SetProcessModeResponse

        ''' <summary>
        ''' A selection made through SelectProcess is not carried by this interface. No session is
        ''' required, so whether the selection holds for later calls such as GetSelectedProcess
        ''' depends on the service and the binding.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SelectProcess(ByVal request As SelectProcessRequest) As SelectProcessResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetSelectedProcess(ByVal request As GetSelectedProcessRequest) As GetSelectedProcessResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SelectProcAxis(ByVal request As SelectProcAxisRequest) As SelectProcAxisResponse

        ''' <summary>
        ''' SelectPartProgram and SelectPartProgramFromDrive are two operation names with two
        ''' message pairs. They are not overloads, because WCF requires every operation name in a
        ''' contract to be unique and would reject two methods with the same name unless a Name were
        ''' set.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SelectPartProgram(ByVal request As SelectPartProgramRequest) As SelectPartProgramResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SelectPartProgramFromDrive(ByVal request As SelectPartProgramFromDriveRequest) As SelectPartProgramFromDriveResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetActivePartProgram(ByVal request As GetActivePartProgramRequest) As GetActivePartProgramResponse

        ''' <summary>
        ''' Whatever set of lines this call returns is bounded only by its response type and by the
        ''' binding's message size quota. The contract itself sets no limit.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetPartProgramLines(ByVal request As GetPartProgramLinesRequest) As GetPartProgramLinesResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetAxOriginNum(ByVal request As GetAxOriginNumRequest) As GetAxOriginNumResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetAxesPosition(ByVal request As GetAxesPositionRequest) As GetAxesPositionResponse

        ''' <summary>
        ''' GetNcInfo1 and GetNcInfo2 are independent operations. The digit is part of each name,
        ''' and so it is part of each default action.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetNcInfo1(ByVal request As GetNcInfo1Request) As GetNcInfo1Response

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetNcInfo2(ByVal request As GetNcInfo2Request) As GetNcInfo2Response

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetToolNames(ByVal request As GetToolNamesRequest) As GetToolNamesResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetProcessStatus(ByVal request As GetProcessStatusRequest) As GetProcessStatusResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetBlkNum(ByVal request As GetBlkNumRequest) As GetBlkNumResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function ReadErrMsg(ByVal request As ReadErrMsgRequest) As ReadErrMsgResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function ReadPartProgramMsg(ByVal request As ReadPartProgramMsgRequest) As ReadPartProgramMsgResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetGCode(ByVal request As GetGCodeRequest) As GetGCodeResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetMCode(ByVal request As GetMCodeRequest) As GetMCodeResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SkipPProgBlock(ByVal request As SkipPProgBlockRequest) As SkipPProgBlockResponse

        ''' <summary>
        ''' Ese, EseEx and Exe are three separate operations with distinct actions. The Ex suffix is
        ''' what lets EseEx sit beside Ese, since operation names must be unique in a WCF contract.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function Ese(ByVal request As EseRequest) As EseResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function EseEx(ByVal request As EseExRequest) As EseExResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function Exe(ByVal request As ExeRequest) As ExeResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function AxesRef(ByVal request As AxesRefRequest) As AxesRefResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function DncInit(ByVal request As DncInitRequest) As DncInitResponse

        ''' <summary>
        ''' DncInit, DncData, DncEof and DncStop are four independent operations. WCF does not check
        ''' any order between them, so any sequence the service expects must be kept by the caller.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function DncData(ByVal request As DncDataRequest) As DncDataResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function DncEof(ByVal request As DncEofRequest) As DncEofResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function DncStop(ByVal request As DncStopRequest) As DncStopResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetAxesInfo3(ByVal request As GetAxesInfo3Request) As GetAxesInfo3Response

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetCodeNumber(ByVal request As GetCodeNumberRequest) As GetCodeNumberResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetOptions(ByVal request As GetOptionsRequest) As GetOptionsResponse

        ''' <summary>
        ''' GetDateTime and SetDateTime move their values only through their own request and
        ''' response types. This contract does no time-zone or format handling.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetDateTime(ByVal request As GetDateTimeRequest) As GetDateTimeResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SetDateTime(ByVal request As SetDateTimeRequest) As SetDateTimeResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetSerialNumber(ByVal request As GetSerialNumberRequest) As GetSerialNumberResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function PutFile(ByVal request As PutFileRequest) As PutFileResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetFile(ByVal request As GetFileRequest) As GetFileResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function PutBinaryFile(ByVal request As PutBinaryFileRequest) As PutBinaryFileResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetBinaryFile(ByVal request As GetBinaryFileRequest) As GetBinaryFileResponse

        ''' <summary>
        ''' The operations prefixed LogFS each carry their own message pair. Security level, drive,
        ''' directory, file and attribute calls are kept apart, so none of them shares a request or
        ''' response type with another.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSSetSecurityLevel(ByVal request As LogFSSetSecurityLevelRequest) As LogFSSetSecurityLevelResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSGetSecurityLevel(ByVal request As LogFSGetSecurityLevelRequest) As LogFSGetSecurityLevelResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSLongFileNames(ByVal request As LogFSLongFileNamesRequest) As LogFSLongFileNamesResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSGetNumDrive(ByVal request As LogFSGetNumDriveRequest) As LogFSGetNumDriveResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSGetDriveList(ByVal request As LogFSGetDriveListRequest) As LogFSGetDriveListResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSGetHiddenDriveList(ByVal request As LogFSGetHiddenDriveListRequest) As LogFSGetHiddenDriveListResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSGetDrivePath(ByVal request As LogFSGetDrivePathRequest) As LogFSGetDrivePathResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSAddDrive(ByVal request As LogFSAddDriveRequest) As LogFSAddDriveResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSRemoveDrive(ByVal request As LogFSRemoveDriveRequest) As LogFSRemoveDriveResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSReloadDriveList(ByVal request As LogFSReloadDriveListRequest) As LogFSReloadDriveListResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSCreateDir(ByVal request As LogFSCreateDirRequest) As LogFSCreateDirResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSCreateFile(ByVal request As LogFSCreateFileRequest) As LogFSCreateFileResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSGetFileSize(ByVal request As LogFSGetFileSizeRequest) As LogFSGetFileSizeResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSGetFileAttrib(ByVal request As LogFSGetFileAttribRequest) As LogFSGetFileAttribResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSSetFileAttrib(ByVal request As LogFSSetFileAttribRequest) As LogFSSetFileAttribResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSChangeFileAttrib(ByVal request As LogFSChangeFileAttribRequest) As LogFSChangeFileAttribResponse

        ''' <summary>
        ''' LogFSFindFirst, LogFSFindNext and LogFSFindClose are separate calls at the contract
        ''' level, and nothing in their signatures links them. Any handle that connects a FindNext
        ''' to an earlier FindFirst must travel in their messages or be kept by the service.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSFindFirst(ByVal request As LogFSFindFirstRequest) As LogFSFindFirstResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSFindNext(ByVal request As LogFSFindNextRequest) As LogFSFindNextResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSFindClose(ByVal request As LogFSFindCloseRequest) As LogFSFindCloseResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSRemoveFile(ByVal request As LogFSRemoveFileRequest) As LogFSRemoveFileResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSRemoveDir(ByVal request As LogFSRemoveDirRequest) As LogFSRemoveDirResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSRename(ByVal request As LogFSRenameRequest) As LogFSRenameResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSCopyFile(ByVal request As LogFSCopyFileRequest) As LogFSCopyFileResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSGetInfo(ByVal request As LogFSGetInfoRequest) As LogFSGetInfoResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetAvailableCustomEvents(ByVal request As GetAvailableCustomEventsRequest) As GetAvailableCustomEventsResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetSysTick(ByVal request As GetSysTickRequest) As GetSysTickResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetProcessConfNum(ByVal request As GetProcessConfNumRequest) As GetProcessConfNumResponse

        ''' <summary>
        ''' The Mon operations open and close a channel and add, delete, sample and read variables
        ''' through separate calls. The contract enforces no order among MonOpenChannel,
        ''' MonAddVariable, MonStartSampling and MonCloseChannel.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function MonOpenChannel(ByVal request As MonOpenChannelRequest) As MonOpenChannelResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function MonCloseChannel(ByVal request As MonCloseChannelRequest) As MonCloseChannelResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function MonAddVariable(ByVal request As MonAddVariableRequest) As MonAddVariableResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function MonDeleteVariable(ByVal request As MonDeleteVariableRequest) As MonDeleteVariableResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function MonStartSampling(ByVal request As MonStartSamplingRequest) As MonStartSamplingResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function MonStopSampling(ByVal request As MonStopSamplingRequest) As MonStopSamplingResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function MonGetVariable(ByVal request As MonGetVariableRequest) As MonGetVariableResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function CheckHistory(ByVal request As CheckHistoryRequest) As CheckHistoryResponse

        ''' <summary>
        ''' The ReadHistory readers and the ReadCurrent readers each cover emergency, error and
        ''' anomaly messages with one operation per kind. The history set also has
        ''' ReadHistoryLogMsg, which has no ReadCurrent counterpart here.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function ReadHistoryEmergMsg(ByVal request As ReadHistoryEmergMsgRequest) As ReadHistoryEmergMsgResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function ReadHistoryErrorMsg(ByVal request As ReadHistoryErrorMsgRequest) As ReadHistoryErrorMsgResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function ReadHistoryLogMsg(ByVal request As ReadHistoryLogMsgRequest) As ReadHistoryLogMsgResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function ReadHistoryAnomalyMsg(ByVal request As ReadHistoryAnomalyMsgRequest) As ReadHistoryAnomalyMsgResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function ReadCurrentErrorMsg(ByVal request As ReadCurrentErrorMsgRequest) As ReadCurrentErrorMsgResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function ReadCurrentEmergMsg(ByVal request As ReadCurrentEmergMsgRequest) As ReadCurrentEmergMsgResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function ReadCurrentAnomalyMsg(ByVal request As ReadCurrentAnomalyMsgRequest) As ReadCurrentAnomalyMsgResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetPTechSizes(ByVal request As GetPTechSizesRequest) As GetPTechSizesResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LoadPTech(ByVal request As LoadPTechRequest) As LoadPTechResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetMarkerInfo(ByVal request As GetMarkerInfoRequest) As GetMarkerInfoResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function ManagePartProgram(ByVal request As ManagePartProgramRequest) As ManagePartProgramResponse

        ''' <summary>
        ''' Neither LogFSOpenFile nor LogFSCloseFile is marked as initiating or terminating, so WCF
        ''' dispatches LogFSWriteRecord and LogFSReadRecord regardless of earlier calls. Any rule
        ''' that a file must be opened before a read or write is checked by the service, if at all.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSOpenFile(ByVal request As LogFSOpenFileRequest) As LogFSOpenFileResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSCloseFile(ByVal request As LogFSCloseFileRequest) As LogFSCloseFileResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSWriteRecord(ByVal request As LogFSWriteRecordRequest) As LogFSWriteRecordResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function LogFSReadRecord(ByVal request As LogFSReadRecordRequest) As LogFSReadRecordResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function ReadRemapDefinitions(ByVal request As ReadRemapDefinitionsRequest) As ReadRemapDefinitionsResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function WriteRemapDefinitions(ByVal request As WriteRemapDefinitionsRequest) As WriteRemapDefinitionsResponse

        ''' <summary>
        ''' GetServoPar and SetServoPar form a read and write pair with separate message types. As
        ''' with the other pairs, a read followed by a write takes two independent round trips.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetServoPar(ByVal request As GetServoParRequest) As GetServoParResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SetServoPar(ByVal request As SetServoParRequest) As SetServoParResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetCNCRegKey(ByVal request As GetCNCRegKeyRequest) As GetCNCRegKeyResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SetIpAddress(ByVal request As SetIpAddressRequest) As SetIpAddressResponse

        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function GetProcInInput(ByVal request As GetProcInInputRequest) As GetProcInInputResponse

        ''' <summary>
        ''' A new operation needs the same pair of attributes, OperationContract and
        ''' XmlSerializerFormat, to behave like the rest. Without XmlSerializerFormat, WCF would
        ''' serialize that operation with DataContractSerializer, which ignores the XmlElement Order
        ''' and XmlType settings that the message classes depend on.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat(SupportFaults:=True)>
        Function SndProcInpData(ByVal request As SndProcInpDataRequest) As SndProcInpDataResponse
    End Interface
End Namespace

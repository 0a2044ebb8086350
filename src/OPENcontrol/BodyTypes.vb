Imports System.Xml.Serialization

Namespace OPENcontrol

    ''' <summary>
    ''' An empty class like this serializes to a childless element in urn:OPENcontrol, for example
    ''' &lt;BootShutDown xmlns="urn:OPENcontrol"/&gt;. AnonymousType keeps the XmlSerializer from
    ''' giving it a named schema type.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class BootShutDown
    End Class

    ''' <summary>
    ''' Reply classes with no members deserialize to an empty object whatever children the reply
    ''' element holds, because the XmlSerializer skips unknown elements by default.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class BootShutDownR
    End Class

    ''' <summary>
    ''' No members, so the request element carries no mode value.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class BootMode
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class BootModeR
    End Class

    ''' <summary>
    ''' Has no members, so a key request is an empty element.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetHWKey
    End Class

    ''' <summary>
    ''' The reply maps to an empty object, so no key value reaches managed code through this type.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetHWKeyR
    End Class

    ''' <summary>
    ''' Every member sets Order because the XmlSerializer rejects a class that orders only some of
    ''' its elements. All three fields are UShort, which limits each to 0..65535.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class ReadVarWord
        <XmlElement(Order:=0)>
        Public Property Code As UShort
        <XmlElement(Order:=1)>
        Public Property Index As UShort
        ''' <summary>
        ''' NumVar is sent exactly as set. For example, Index 3403 with NumVar 1 writes
        ''' &lt;Index&gt;3403&lt;/Index&gt;&lt;NumVar&gt;1&lt;/NumVar&gt; after Code.
        ''' </summary>
        <XmlElement(Order:=2)>
        Public Property NumVar As UShort
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class ReadVarWordR
        ''' <summary>
        ''' retval comes first in the reply sequence, ahead of the data.
        ''' </summary>
        <XmlElement(Order:=0)>
        Public Property retval As UShort
        ''' <summary>
        ''' XmlArray puts one item element per word inside a Value element, so {7, 9} becomes
        ''' &lt;Value&gt;&lt;item&gt;7&lt;/item&gt;&lt;item&gt;9&lt;/item&gt;&lt;/Value&gt;.
        ''' IsNullable on the array writes Nothing as a nil Value element instead of leaving it out.
        ''' </summary>
        <XmlArray(IsNullable:=True, Order:=1), XmlArrayItem("item", IsNullable:=False)>
        Public Property Value As UShort()
        <XmlElement(Order:=2)>
        Public Property ErrClass As UInteger
        ''' <summary>
        ''' ErrClass and ErrNum close the sequence as unsigned 32-bit values.
        ''' </summary>
        <XmlElement(Order:=3)>
        Public Property ErrNum As UInteger
    End Class

    ''' <summary>
    ''' Has the same three request fields as ReadVarWord; only the reply's element type differs.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class ReadVarDouble
        <XmlElement(Order:=0)>
        Public Property Code As UShort
        <XmlElement(Order:=1)>
        Public Property Index As UShort
        <XmlElement(Order:=2)>
        Public Property NumVar As UShort
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class ReadVarDoubleR
        <XmlElement(Order:=0)>
        Public Property retval As UShort
        ''' <summary>
        ''' Each item parses as xs:double, so &lt;item&gt;12.5&lt;/item&gt; gives 12.5.
        ''' </summary>
        <XmlArray(IsNullable:=True, Order:=1), XmlArrayItem("item", IsNullable:=False)>
        Public Property Value As Double()
        <XmlElement(Order:=2)>
        Public Property ErrClass As UInteger
        <XmlElement(Order:=3)>
        Public Property ErrNum As UInteger
    End Class

    ''' <summary>
    ''' NumVar and Value are independent members, and nothing here checks that Value has NumVar
    ''' entries. NumVar 2 with a one-item Value serializes as given.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class WriteVarWord
        <XmlElement(Order:=0)>
        Public Property Code As UShort
        <XmlElement(Order:=1)>
        Public Property Index As UShort
        <XmlElement(Order:=2)>
        Public Property NumVar As UShort
        ''' <summary>
        ''' The array is nullable, so Nothing is written as a nil Value element rather than an empty
        ''' list.
        ''' </summary>
        <XmlArray(IsNullable:=True, Order:=3), XmlArrayItem("item", IsNullable:=False)>
        Public Property Value As UShort()
    End Class

    ''' <summary>
    ''' The reply has no Value member, only the return and error codes.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class WriteVarWordR
        <XmlElement(Order:=0)>
        Public Property retval As UShort
        <XmlElement(Order:=1)>
        Public Property ErrClass As UInteger
        <XmlElement(Order:=2)>
        Public Property ErrNum As UInteger
    End Class

    ''' <summary>
    ''' There is no range check, so a BitIndex of 20 or a BitValue of 5 serializes unchanged.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class WriteVarWordBit
        <XmlElement(Order:=0)>
        Public Property Code As UShort
        <XmlElement(Order:=1)>
        Public Property Index As UShort
        <XmlElement(Order:=2)>
        Public Property BitIndex As UShort
        <XmlElement(Order:=3)>
        Public Property BitValue As UShort
    End Class

    ''' <summary>
    ''' Has the same shape as WriteVarWordR: retval, ErrClass, ErrNum.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class WriteVarWordBitR
        <XmlElement(Order:=0)>
        Public Property retval As UShort
        <XmlElement(Order:=1)>
        Public Property ErrClass As UInteger
        <XmlElement(Order:=2)>
        Public Property ErrNum As UInteger
    End Class

    ''' <summary>
    ''' Matches WriteVarWord except that Value holds doubles.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class WriteVarDouble
        <XmlElement(Order:=0)>
        Public Property Code As UShort
        <XmlElement(Order:=1)>
        Public Property Index As UShort
        <XmlElement(Order:=2)>
        Public Property NumVar As UShort
        <XmlArray(IsNullable:=True, Order:=3), XmlArrayItem("item", IsNullable:=False)>
        Public Property Value As Double()
    End Class

    ''' <summary>
    ''' Has no members, so the reply yields an empty object.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetFeedManOverR
    End Class

    ''' <summary>
    ''' Memberless, so no override value is carried in the element.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetFeedRateOver
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetFeedRateOverR
    End Class

    ''' <summary>
    ''' Memberless, like the other override requests: the element is empty.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetFeedRapidOver
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetFeedRapidOverR
    End Class

    ''' <summary>
    ''' Memberless, so no speed value is written.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetSpeedRateOver
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetSpeedRateOverR
    End Class

    ''' <summary>
    ''' Memberless, so no direction value is serialized.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetManMovDirection
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetVarRCMR
    End Class

    ''' <summary>
    ''' Memberless, so the request element is empty.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetVarRCM
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetVarRCMR
    End Class

    ''' <summary>
    ''' The request and reply types for process words and doubles that follow are all memberless, so
    ''' each serializes as a bare element.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetProcVarWord
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetProcVarWordR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetProcVarWord
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetProcVarWordR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetProcVarDouble
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetProcVarDoubleR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetProcVarDouble
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetProcVarDoubleR
    End Class

    ''' <summary>
    ''' No string member is present, so the MDI text is not carried by this type.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetMdiString
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetMdiStringR
    End Class

    ''' <summary>
    ''' Memberless, so no mode is written.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetProcessMode
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetProcessModeR
    End Class

    ''' <summary>
    ''' Memberless, so no process number is serialized.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SelectProcess
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SelectPartProgramFromDriveR
    End Class

    ''' <summary>
    ''' Both the request and the reply are memberless, so no program name reaches managed code
    ''' through them.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetActivePartProgram
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetActivePartProgramR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetPartProgramLines
        ''' <summary>
        ''' ProcNum is the only request field, written as an xs:unsignedShort.
        ''' </summary>
        <XmlElement(Order:=0)>
        Public Property ProcNum As UShort
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetPartProgramLinesR
        <XmlElement(Order:=0)>
        Public Property retval As UShort
        ''' <summary>
        ''' When PPLine2 is Nothing, the element is left out on write, and a missing element on read
        ''' leaves it Nothing.
        ''' </summary>
        <XmlElement(Order:=1)>
        Public Property PPLine2 As String
        <XmlElement(Order:=2)>
        Public Property ErrClass As UInteger
        <XmlElement(Order:=3)>
        Public Property ErrNum As UInteger
    End Class

    ''' <summary>
    ''' The origin-number request and reply are both memberless.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetAxOriginNum
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetAxOriginNumR
    End Class

    ''' <summary>
    ''' Both the status request and reply are memberless, so no status value is exposed.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetProcessStatus
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetProcessStatusR
    End Class

    ''' <summary>
    ''' Memberless block-number pair.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetBlkNum
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetBlkNumR
    End Class

    ''' <summary>
    ''' The error-message and part-program-message request/reply classes through ReadPartProgramMsgR
    ''' have no members.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class ReadErrMsg
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class ReadErrMsgR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class ReadPartProgramMsg
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class ReadPartProgramMsgR
    End Class

    ''' <summary>
    ''' Every LogFS request and reply class from here through LogFSCopyFileR is memberless, so each
    ''' serializes as an empty element and deserializes without data.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSGetNumDrive
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSGetNumDriveR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSGetDriveList
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSGetDriveListR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSGetHiddenDriveList
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSGetHiddenDriveListR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSGetDrivePath
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSGetDrivePathR
    End Class

    ''' <summary>
    ''' Memberless, so no drive name or path is written.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSAddDrive
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSAddDriveR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSRemoveDrive
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSRemoveDriveR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSReloadDriveList
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSReloadDriveListR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSCreateDir
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSCreateDirR
    End Class

    ''' <summary>
    ''' Memberless, so no file name travels in this element.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSCreateFile
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSCreateFileR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSGetFileSize
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSGetFileSizeR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSGetFileAttrib
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSGetFileAttribR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSSetFileAttrib
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSSetFileAttribR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSRemoveFile
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSRemoveFileR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSRemoveDir
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSRemoveDirR
    End Class

    ''' <summary>
    ''' Memberless, so neither an old nor a new name is serialized.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSRename
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSRenameR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSCopyFile
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSCopyFileR
    End Class

    ''' <summary>
    ''' The monitoring start, stop and variable-read classes carry no members.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class MonStartSampling
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class MonStartSamplingR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class MonStopSampling
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class MonStopSamplingR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class MonGetVariable
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class MonGetVariableR
    End Class

    ''' <summary>
    ''' Memberless history-check pair.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class CheckHistory
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class CheckHistoryR
    End Class

    ''' <summary>
    ''' The LogFS open, close and record read/write classes that follow are memberless too.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSOpenFile
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSOpenFileR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSCloseFile
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSCloseFileR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSWriteRecord
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSWriteRecordR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSReadRecord
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LogFSReadRecordR
    End Class

    ''' <summary>
    ''' The remap-definition read and write classes are memberless.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class ReadRemapDefinitions
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class ReadRemapDefinitionsR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class WriteRemapDefinitions
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class WriteRemapDefinitionsR
    End Class

    ''' <summary>
    ''' The servo-parameter get and set classes are memberless, so no parameter values are exchanged
    ''' through them.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetServoPar
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetServoParR
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetServoPar
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetServoParR
    End Class

    ''' <summary>
    ''' Memberless registry-key request and reply.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetCNCRegKey
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetCNCRegKeyR
    End Class

    ''' <summary>
    ''' Memberless, so no address text is written.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetIpAddress
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetIpAddressR
    End Class

    ''' <summary>
    ''' Memberless process-input query and reply.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetProcInInput
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetProcInInputR
    End Class

    ''' <summary>
    ''' The last pair is memberless as well, so the request element is empty and the reply object
    ''' carries nothing.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SndProcInpData
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SndProcInpDataR
    End Class
End Namespace

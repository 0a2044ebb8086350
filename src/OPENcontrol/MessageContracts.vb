Imports System.ServiceModel
Imports System.Xml.Serialization

Namespace OPENcontrol

    ''' <summary>
    ''' IsWrapped False puts the single body member straight into the SOAP body with no wrapper
    ''' element, so this reply's body is just one BootReboot-R element in urn:OPENcontrol.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class BootRebootResponse
        ''' <summary>
        ''' A hyphenated element name cannot be a VB identifier, so the field drops the hyphen and
        ''' Name maps it back. XmlElement repeats the same name, so the element name is the same
        ''' whichever of the two attributes the serializer applies.
        ''' </summary>
        <MessageBodyMember(Name:="BootReboot-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("BootReboot-R")>
        Public BootRebootR As BootRebootR
    End Class

    ''' <summary>
    ''' Requests leave Name unset, so the element takes the field's name. A shutdown request body is
    ''' therefore &lt;BootShutDown xmlns="urn:OPENcontrol"/&gt;, empty because BootShutDown has no
    ''' members.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class BootShutDownRequest
        ''' <summary>
        ''' Order 0 is the only position in use. A second body member would need its own Order value
        ''' to fix its place after this one.
        ''' </summary>
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public BootShutDown As BootShutDown
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class BootShutDownResponse
        ''' <summary>
        ''' The reply element BootShutDown-R maps onto a memberless type, so its children are
        ''' skipped on read.
        ''' </summary>
        <MessageBodyMember(Name:="BootShutDown-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("BootShutDown-R")>
        Public BootShutDownR As BootShutDownR
    End Class

    ''' <summary>
    ''' Has the same single-element shape as the shutdown request; BootMode has no members, so the
    ''' element has no children.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class BootModeRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public BootMode As BootMode
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class BootModeResponse
        ''' <summary>
        ''' BootMode-R deserializes into a memberless BootModeR, so any data under it is dropped.
        ''' </summary>
        <MessageBodyMember(Name:="BootMode-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("BootMode-R")>
        Public BootModeR As BootModeR
    End Class

    ''' <summary>
    ''' Request body is the bare GetHWKey element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetHWKeyRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetHWKey As GetHWKey
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetHWKeyResponse
        ''' <summary>
        ''' The reply type has no members, so the object only records that a GetHWKey-R element
        ''' arrived.
        ''' </summary>
        <MessageBodyMember(Name:="GetHWKey-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetHWKey-R")>
        Public GetHWKeyR As GetHWKeyR
    End Class

    ''' <summary>
    ''' The body is &lt;ReadVarWord&gt; with Code, Index and NumVar children in that order. For
    ''' example, Index 3403 and NumVar 1 write
    ''' &lt;Index&gt;3403&lt;/Index&gt;&lt;NumVar&gt;1&lt;/NumVar&gt; after Code.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class ReadVarWordRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public ReadVarWord As ReadVarWord
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ReadVarWordResponse
        ''' <summary>
        ''' The ReadVarWord-R body holds retval, a Value list of item elements, then ErrClass and
        ''' ErrNum. A two-item Value becomes a two-element UShort array.
        ''' </summary>
        <MessageBodyMember(Name:="ReadVarWord-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("ReadVarWord-R")>
        Public ReadVarWordR As ReadVarWordR
    End Class

    ''' <summary>
    ''' Uses the same three request fields as the word read; only the reply's Value element type
    ''' changes.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class ReadVarDoubleRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public ReadVarDouble As ReadVarDouble
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ReadVarDoubleResponse
        ''' <summary>
        ''' ReadVarDouble-R maps Value to Double(), so &lt;item&gt;12.5&lt;/item&gt; becomes 12.5 in
        ''' the array.
        ''' </summary>
        <MessageBodyMember(Name:="ReadVarDouble-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("ReadVarDouble-R")>
        Public ReadVarDoubleR As ReadVarDoubleR
    End Class

    ''' <summary>
    ''' NumVar and the Value array travel side by side in the body, and neither this contract nor
    ''' the body type checks that their sizes agree.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class WriteVarWordRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public WriteVarWord As WriteVarWord
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class WriteVarWordResponse
        ''' <summary>
        ''' WriteVarWord-R has no Value, so a write returns only retval, ErrClass and ErrNum.
        ''' </summary>
        <MessageBodyMember(Name:="WriteVarWord-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("WriteVarWord-R")>
        Public WriteVarWordR As WriteVarWordR
    End Class

    ''' <summary>
    ''' The body carries Code, Index, BitIndex and BitValue, each as an xs:unsignedShort in that
    ''' order.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class WriteVarWordBitRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public WriteVarWordBit As WriteVarWordBit
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class WriteVarWordBitResponse
        ''' <summary>
        ''' The reply mirrors the word-write reply: three code fields and no data.
        ''' </summary>
        <MessageBodyMember(Name:="WriteVarWordBit-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("WriteVarWordBit-R")>
        Public WriteVarWordBitR As WriteVarWordBitR
    End Class

    ''' <summary>
    ''' Value is Double() here. A Nothing array is written as a nil Value element because the array
    ''' is marked nullable.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class WriteVarDoubleRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public WriteVarDouble As WriteVarDouble
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class WriteVarDoubleResponse
        ''' <summary>
        ''' The reply element is WriteVarDouble-R, with the same code fields as the word write.
        ''' </summary>
        <MessageBodyMember(Name:="WriteVarDouble-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("WriteVarDouble-R")>
        Public WriteVarDoubleR As WriteVarDoubleR
    End Class

    ''' <summary>
    ''' The text read request's element is named ReadVarText after the field.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class ReadVarTextRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public ReadVarText As ReadVarText
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ReadVarTextResponse
        ''' <summary>
        ''' The reply element ReadVarText-R follows the hyphenated naming, with the field name
        ''' unhyphenated.
        ''' </summary>
        <MessageBodyMember(Name:="ReadVarText-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("ReadVarText-R")>
        Public ReadVarTextR As ReadVarTextR
    End Class

    ''' <summary>
    ''' The text write request body is a single WriteVarText element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class WriteVarTextRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public WriteVarText As WriteVarText
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class WriteVarTextResponse
        ''' <summary>
        ''' WriteVarText-R is the only element of this reply body.
        ''' </summary>
        <MessageBodyMember(Name:="WriteVarText-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("WriteVarText-R")>
        Public WriteVarTextR As WriteVarTextR
    End Class

    ''' <summary>
    ''' The warning-message request body is a single ReadWarningMsg element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class ReadWarningMsgRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public ReadWarningMsg As ReadWarningMsg
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ReadWarningMsgResponse
        ''' <summary>
        ''' ReadWarningMsg-R maps to the ReadWarningMsgR field through Name and XmlElement.
        ''' </summary>
        <MessageBodyMember(Name:="ReadWarningMsg-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("ReadWarningMsg-R")>
        Public ReadWarningMsgR As ReadWarningMsgR
    End Class

    ''' <summary>
    ''' The table II operations from here through SetUserTabRecordII each use this two-class
    ''' pattern: the request element takes the field name, and the reply adds "-R".
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class ResetSingleTableIIRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public ResetSingleTableII As ResetSingleTableII
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ResetSingleTableIIResponse
        ''' <summary>
        ''' The reply body is ResetSingleTableII-R, the only member of the message.
        ''' </summary>
        <MessageBodyMember(Name:="ResetSingleTableII-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("ResetSingleTableII-R")>
        Public ResetSingleTableIIR As ResetSingleTableIIR
    End Class

    ''' <summary>
    ''' The lock request's body is one LockTableII element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LockTableIIRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LockTableII As LockTableII
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LockTableIIResponse
        ''' <summary>
        ''' LockTableII-R is the sole body element of the lock reply.
        ''' </summary>
        <MessageBodyMember(Name:="LockTableII-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LockTableII-R")>
        Public LockTableIIR As LockTableIIR
    End Class

    ''' <summary>
    ''' The unlock request's body is one UnLockTableII element; the capital L is part of the element
    ''' name and must match exactly, since XML names are case-sensitive.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class UnLockTableIIRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public UnLockTableII As UnLockTableII
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class UnLockTableIIResponse
        ''' <summary>
        ''' UnLockTableII-R keeps the same casing in its Name and XmlElement.
        ''' </summary>
        <MessageBodyMember(Name:="UnLockTableII-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("UnLockTableII-R")>
        Public UnLockTableIIR As UnLockTableIIR
    End Class

    ''' <summary>
    ''' The origin-table read request is carried as GetOriginTabRecordII.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetOriginTabRecordIIRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetOriginTabRecordII As GetOriginTabRecordII
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetOriginTabRecordIIResponse
        ''' <summary>
        ''' The reply element GetOriginTabRecordII-R is read into the GetOriginTabRecordIIR field.
        ''' </summary>
        <MessageBodyMember(Name:="GetOriginTabRecordII-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetOriginTabRecordII-R")>
        Public GetOriginTabRecordIIR As GetOriginTabRecordIIR
    End Class

    ''' <summary>
    ''' The origin-table write request is a single SetOriginTabRecordII element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SetOriginTabRecordIIRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SetOriginTabRecordII As SetOriginTabRecordII
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SetOriginTabRecordIIResponse
        ''' <summary>
        ''' SetOriginTabRecordII-R is the reply's only element.
        ''' </summary>
        <MessageBodyMember(Name:="SetOriginTabRecordII-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SetOriginTabRecordII-R")>
        Public SetOriginTabRecordIIR As SetOriginTabRecordIIR
    End Class

    ''' <summary>
    ''' The tool-table read request is a single GetToolTabRecordII element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetToolTabRecordIIRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetToolTabRecordII As GetToolTabRecordII
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetToolTabRecordIIResponse
        ''' <summary>
        ''' The tool-table read reply arrives as GetToolTabRecordII-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetToolTabRecordII-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetToolTabRecordII-R")>
        Public GetToolTabRecordIIR As GetToolTabRecordIIR
    End Class

    ''' <summary>
    ''' The tool-table write request's body is SetToolTabRecordII.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SetToolTabRecordIIRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SetToolTabRecordII As SetToolTabRecordII
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SetToolTabRecordIIResponse
        ''' <summary>
        ''' The SetToolTabRecordII-R element is mapped with the same Name and XmlElement pair as the
        ''' other replies.
        ''' </summary>
        <MessageBodyMember(Name:="SetToolTabRecordII-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SetToolTabRecordII-R")>
        Public SetToolTabRecordIIR As SetToolTabRecordIIR
    End Class

    ''' <summary>
    ''' The offset-table read request's element is GetOffsetTabRecordII.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetOffsetTabRecordIIRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetOffsetTabRecordII As GetOffsetTabRecordII
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetOffsetTabRecordIIResponse
        ''' <summary>
        ''' The offset-table read reply's element is GetOffsetTabRecordII-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetOffsetTabRecordII-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetOffsetTabRecordII-R")>
        Public GetOffsetTabRecordIIR As GetOffsetTabRecordIIR
    End Class

    ''' <summary>
    ''' The offset-table write request is a single SetOffsetTabRecordII element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SetOffsetTabRecordIIRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SetOffsetTabRecordII As SetOffsetTabRecordII
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SetOffsetTabRecordIIResponse
        ''' <summary>
        ''' The reply element is SetOffsetTabRecordII-R.
        ''' </summary>
        <MessageBodyMember(Name:="SetOffsetTabRecordII-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SetOffsetTabRecordII-R")>
        Public SetOffsetTabRecordIIR As SetOffsetTabRecordIIR
    End Class

    ''' <summary>
    ''' The user-table read request's element is GetUserTabRecordII.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetUserTabRecordIIRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetUserTabRecordII As GetUserTabRecordII
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetUserTabRecordIIResponse
        ''' <summary>
        ''' The user-table read reply's element is GetUserTabRecordII-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetUserTabRecordII-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetUserTabRecordII-R")>
        Public GetUserTabRecordIIR As GetUserTabRecordIIR
    End Class

    ''' <summary>
    ''' The user-table write request is a single SetUserTabRecordII element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SetUserTabRecordIIRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SetUserTabRecordII As SetUserTabRecordII
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SetUserTabRecordIIResponse
        ''' <summary>
        ''' SetUserTabRecordII-R closes the table II group.
        ''' </summary>
        <MessageBodyMember(Name:="SetUserTabRecordII-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SetUserTabRecordII-R")>
        Public SetUserTabRecordIIR As SetUserTabRecordIIR
    End Class

    ''' <summary>
    ''' The save-all-tables request body is one SaveTables element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SaveTablesRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SaveTables As SaveTables
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SaveTablesResponse
        ''' <summary>
        ''' SaveTables-R is the reply's only element.
        ''' </summary>
        <MessageBodyMember(Name:="SaveTables-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SaveTables-R")>
        Public SaveTablesR As SaveTablesR
    End Class

    ''' <summary>
    ''' The single-table restore request's element is RestoreSingleTable.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class RestoreSingleTableRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public RestoreSingleTable As RestoreSingleTable
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class RestoreSingleTableResponse
        ''' <summary>
        ''' The reply element is RestoreSingleTable-R.
        ''' </summary>
        <MessageBodyMember(Name:="RestoreSingleTable-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("RestoreSingleTable-R")>
        Public RestoreSingleTableR As RestoreSingleTableR
    End Class

    ''' <summary>
    ''' The single-table save request's element is SaveSingleTable.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SaveSingleTableRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SaveSingleTable As SaveSingleTable
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SaveSingleTableResponse
        ''' <summary>
        ''' The reply element is SaveSingleTable-R.
        ''' </summary>
        <MessageBodyMember(Name:="SaveSingleTable-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SaveSingleTable-R")>
        Public SaveSingleTableR As SaveSingleTableR
    End Class

    ''' <summary>
    ''' The backup-memory save request is carried as SaveBackupMemory.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SaveBackupMemoryRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SaveBackupMemory As SaveBackupMemory
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SaveBackupMemoryResponse
        ''' <summary>
        ''' The reply element is SaveBackupMemory-R.
        ''' </summary>
        <MessageBodyMember(Name:="SaveBackupMemory-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SaveBackupMemory-R")>
        Public SaveBackupMemoryR As SaveBackupMemoryR
    End Class

    ''' <summary>
    ''' The backup-memory restore request is carried as RestoreBackupMemory.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class RestoreBackupMemoryRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public RestoreBackupMemory As RestoreBackupMemory
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class RestoreBackupMemoryResponse
        ''' <summary>
        ''' The reply element is RestoreBackupMemory-R.
        ''' </summary>
        <MessageBodyMember(Name:="RestoreBackupMemory-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("RestoreBackupMemory-R")>
        Public RestoreBackupMemoryR As RestoreBackupMemoryR
    End Class

    ''' <summary>
    ''' The cycle request body is one Cycle element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class CycleRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public Cycle As Cycle
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class CycleResponse
        ''' <summary>
        ''' The reply is a Cycle-R element; the field is CycleR because the hyphen is not allowed in
        ''' a VB name.
        ''' </summary>
        <MessageBodyMember(Name:="Cycle-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("Cycle-R")>
        Public CycleR As CycleR
    End Class

    ''' <summary>
    ''' The synchronized cycle request is one SyncroCycle element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SyncroCycleRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SyncroCycle As SyncroCycle
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SyncroCycleResponse
        ''' <summary>
        ''' The reply element is SyncroCycle-R.
        ''' </summary>
        <MessageBodyMember(Name:="SyncroCycle-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SyncroCycle-R")>
        Public SyncroCycleR As SyncroCycleR
    End Class

    ''' <summary>
    ''' The request element is Reset, named after the field.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class ResetRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public Reset As Reset
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ResetResponse
        ''' <summary>
        ''' The reply element is Reset-R.
        ''' </summary>
        <MessageBodyMember(Name:="Reset-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("Reset-R")>
        Public ResetR As ResetR
    End Class

    ''' <summary>
    ''' The request element is Hold.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class HoldRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public Hold As Hold
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class HoldResponse
        ''' <summary>
        ''' The reply element is Hold-R.
        ''' </summary>
        <MessageBodyMember(Name:="Hold-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("Hold-R")>
        Public HoldR As HoldR
    End Class

    ''' <summary>
    ''' The manual feed override request is one SetFeedManOver element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SetFeedManOverRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SetFeedManOver As SetFeedManOver
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SetFeedManOverResponse
        ''' <summary>
        ''' SetFeedManOver-R maps onto a memberless reply type, so its contents are skipped.
        ''' </summary>
        <MessageBodyMember(Name:="SetFeedManOver-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SetFeedManOver-R")>
        Public SetFeedManOverR As SetFeedManOverR
    End Class

    ''' <summary>
    ''' SetFeedRateOver has no members, so this request's element carries no override value.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SetFeedRateOverRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SetFeedRateOver As SetFeedRateOver
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SetFeedRateOverResponse
        ''' <summary>
        ''' SetFeedRateOverR is memberless, so nothing from the reply element is kept.
        ''' </summary>
        <MessageBodyMember(Name:="SetFeedRateOver-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SetFeedRateOver-R")>
        Public SetFeedRateOverR As SetFeedRateOverR
    End Class

    ''' <summary>
    ''' The rapid override request is also an empty element, since its body type has no members.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SetFeedRapidOverRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SetFeedRapidOver As SetFeedRapidOver
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SetFeedRapidOverResponse
        ''' <summary>
        ''' The reply maps to a memberless SetFeedRapidOverR.
        ''' </summary>
        <MessageBodyMember(Name:="SetFeedRapidOver-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SetFeedRapidOver-R")>
        Public SetFeedRapidOverR As SetFeedRapidOverR
    End Class

    ''' <summary>
    ''' The speed override request body is a childless SetSpeedRateOver element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SetSpeedRateOverRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SetSpeedRateOver As SetSpeedRateOver
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SetSpeedRateOverResponse
        ''' <summary>
        ''' SetSpeedRateOver-R deserializes into an empty object.
        ''' </summary>
        <MessageBodyMember(Name:="SetSpeedRateOver-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SetSpeedRateOver-R")>
        Public SetSpeedRateOverR As SetSpeedRateOverR
    End Class

    ''' <summary>
    ''' SetManMovDirection is memberless, so no direction is sent in this body.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SetManMovDirectionRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SetManMovDirection As SetManMovDirection
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SetManMovDirectionResponse
        ''' <summary>
        ''' The reply element is SetManMovDirection-R.
        ''' </summary>
        <MessageBodyMember(Name:="SetManMovDirection-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SetManMovDirection-R")>
        Public SetManMovDirectionR As SetManMovDirectionR
    End Class

    ''' <summary>
    ''' The jog variable read request is one GetVarJOG element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetVarJOGRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetVarJOG As GetVarJOG
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetVarJOGResponse
        ''' <summary>
        ''' The reply element is GetVarJOG-R; the JOG casing is part of the name.
        ''' </summary>
        <MessageBodyMember(Name:="GetVarJOG-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetVarJOG-R")>
        Public GetVarJOGR As GetVarJOGR
    End Class

    ''' <summary>
    ''' The jog variable write request is one SetVarJOG element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SetVarJOGRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SetVarJOG As SetVarJOG
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SetVarJOGResponse
        ''' <summary>
        ''' The reply element is SetVarJOG-R.
        ''' </summary>
        <MessageBodyMember(Name:="SetVarJOG-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SetVarJOG-R")>
        Public SetVarJOGR As SetVarJOGR
    End Class

    ''' <summary>
    ''' The request element is SetVarUAS.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SetVarUASRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SetVarUAS As SetVarUAS
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SetVarUASResponse
        ''' <summary>
        ''' The reply element is SetVarUAS-R.
        ''' </summary>
        <MessageBodyMember(Name:="SetVarUAS-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SetVarUAS-R")>
        Public SetVarUASR As SetVarUASR
    End Class

    ''' <summary>
    ''' The request element is GetVarRCM.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetVarRCMRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetVarRCM As GetVarRCM
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetVarRCMResponse
        ''' <summary>
        ''' GetVarRCMR has no members, so the GetVarRCM-R contents are dropped on read.
        ''' </summary>
        <MessageBodyMember(Name:="GetVarRCM-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetVarRCM-R")>
        Public GetVarRCMR As GetVarRCMR
    End Class

    ''' <summary>
    ''' SetVarRCM is memberless, so the request is an empty element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SetVarRCMRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SetVarRCM As SetVarRCM
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SetVarRCMResponse
        ''' <summary>
        ''' The reply maps to the memberless SetVarRCMR.
        ''' </summary>
        <MessageBodyMember(Name:="SetVarRCM-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SetVarRCM-R")>
        Public SetVarRCMR As SetVarRCMR
    End Class

    ''' <summary>
    ''' GetProcVarWord is memberless, so no code, index or count is sent, unlike ReadVarWord.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetProcVarWordRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetProcVarWord As GetProcVarWord
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetProcVarWordResponse
        ''' <summary>
        ''' The reply type is memberless, so no word values are read from GetProcVarWord-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetProcVarWord-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetProcVarWord-R")>
        Public GetProcVarWordR As GetProcVarWordR
    End Class

    ''' <summary>
    ''' SetProcVarWord has no members, so no values reach the body.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SetProcVarWordRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SetProcVarWord As SetProcVarWord
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SetProcVarWordResponse
        ''' <summary>
        ''' The reply element is SetProcVarWord-R, read into an empty object.
        ''' </summary>
        <MessageBodyMember(Name:="SetProcVarWord-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SetProcVarWord-R")>
        Public SetProcVarWordR As SetProcVarWordR
    End Class

    ''' <summary>
    ''' The request is an empty GetProcVarDouble element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetProcVarDoubleRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetProcVarDouble As GetProcVarDouble
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetProcVarDoubleResponse
        ''' <summary>
        ''' The reply is memberless, so no doubles are returned through this type.
        ''' </summary>
        <MessageBodyMember(Name:="GetProcVarDouble-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetProcVarDouble-R")>
        Public GetProcVarDoubleR As GetProcVarDoubleR
    End Class

    ''' <summary>
    ''' The request is an empty SetProcVarDouble element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SetProcVarDoubleRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SetProcVarDouble As SetProcVarDouble
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SetProcVarDoubleResponse
        ''' <summary>
        ''' The reply element is SetProcVarDouble-R.
        ''' </summary>
        <MessageBodyMember(Name:="SetProcVarDouble-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SetProcVarDouble-R")>
        Public SetProcVarDoubleR As SetProcVarDoubleR
    End Class

    ''' <summary>
    ''' SetMdiString is memberless, so the MDI text is not part of this body.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SetMdiStringRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SetMdiString As SetMdiString
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SetMdiStringResponse
        ''' <summary>
        ''' The reply element is SetMdiString-R.
        ''' </summary>
        <MessageBodyMember(Name:="SetMdiString-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SetMdiString-R")>
        Public SetMdiStringR As SetMdiStringR
    End Class

    ''' <summary>
    ''' The request is an empty SetProcessMode element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SetProcessModeRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SetProcessMode As SetProcessMode
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SetProcessModeResponse
        ''' <summary>
        ''' The reply element is SetProcessMode-R.
        ''' </summary>
        <MessageBodyMember(Name:="SetProcessMode-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SetProcessMode-R")>
        Public SetProcessModeR As SetProcessModeR
    End Class

    ''' <summary>
    ''' The request is an empty SelectProcess element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SelectProcessRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SelectProcess As SelectProcess
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SelectProcessResponse
        ''' <summary>
        ''' The reply element is SelectProcess-R.
        ''' </summary>
        <MessageBodyMember(Name:="SelectProcess-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SelectProcess-R")>
        Public SelectProcessR As SelectProcessR
    End Class

    ''' <summary>
    ''' The request element is GetSelectedProcess.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetSelectedProcessRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetSelectedProcess As GetSelectedProcess
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetSelectedProcessResponse
        ''' <summary>
        ''' The reply element is GetSelectedProcess-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetSelectedProcess-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetSelectedProcess-R")>
        Public GetSelectedProcessR As GetSelectedProcessR
    End Class

    ''' <summary>
    ''' The request element is SelectProcAxis.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SelectProcAxisRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SelectProcAxis As SelectProcAxis
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SelectProcAxisResponse
        ''' <summary>
        ''' The reply element is SelectProcAxis-R.
        ''' </summary>
        <MessageBodyMember(Name:="SelectProcAxis-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SelectProcAxis-R")>
        Public SelectProcAxisR As SelectProcAxisR
    End Class

    ''' <summary>
    ''' The request element is SelectPartProgram.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SelectPartProgramRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SelectPartProgram As SelectPartProgram
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SelectPartProgramResponse
        ''' <summary>
        ''' The reply element is SelectPartProgram-R.
        ''' </summary>
        <MessageBodyMember(Name:="SelectPartProgram-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SelectPartProgram-R")>
        Public SelectPartProgramR As SelectPartProgramR
    End Class

    ''' <summary>
    ''' The request element is SelectPartProgramFromDrive.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SelectPartProgramFromDriveRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SelectPartProgramFromDrive As SelectPartProgramFromDrive
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SelectPartProgramFromDriveResponse
        ''' <summary>
        ''' Its reply type is memberless, so the reply element is read into an empty object.
        ''' </summary>
        <MessageBodyMember(Name:="SelectPartProgramFromDrive-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SelectPartProgramFromDrive-R")>
        Public SelectPartProgramFromDriveR As SelectPartProgramFromDriveR
    End Class

    ''' <summary>
    ''' The request is an empty GetActivePartProgram element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetActivePartProgramRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetActivePartProgram As GetActivePartProgram
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetActivePartProgramResponse
        ''' <summary>
        ''' The reply is memberless, so no program name is returned through it.
        ''' </summary>
        <MessageBodyMember(Name:="GetActivePartProgram-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetActivePartProgram-R")>
        Public GetActivePartProgramR As GetActivePartProgramR
    End Class

    ''' <summary>
    ''' The body is &lt;GetPartProgramLines&gt; with a single ProcNum child. For example, ProcNum 1
    ''' writes &lt;ProcNum&gt;1&lt;/ProcNum&gt;.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetPartProgramLinesRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetPartProgramLines As GetPartProgramLines
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetPartProgramLinesResponse
        ''' <summary>
        ''' GetPartProgramLines-R yields retval, the PPLine2 text (Nothing if absent), ErrClass and
        ''' ErrNum.
        ''' </summary>
        <MessageBodyMember(Name:="GetPartProgramLines-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetPartProgramLines-R")>
        Public GetPartProgramLinesR As GetPartProgramLinesR
    End Class

    ''' <summary>
    ''' The request is an empty GetAxOriginNum element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetAxOriginNumRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetAxOriginNum As GetAxOriginNum
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetAxOriginNumResponse
        ''' <summary>
        ''' The reply maps to a memberless type.
        ''' </summary>
        <MessageBodyMember(Name:="GetAxOriginNum-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetAxOriginNum-R")>
        Public GetAxOriginNumR As GetAxOriginNumR
    End Class

    ''' <summary>
    ''' The request element is GetAxesPosition.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetAxesPositionRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetAxesPosition As GetAxesPosition
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetAxesPositionResponse
        ''' <summary>
        ''' The reply element is GetAxesPosition-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetAxesPosition-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetAxesPosition-R")>
        Public GetAxesPositionR As GetAxesPositionR
    End Class

    ''' <summary>
    ''' The request element is GetNcInfo1.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetNcInfo1Request
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetNcInfo1 As GetNcInfo1
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetNcInfo1Response
        ''' <summary>
        ''' The reply element is GetNcInfo1-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetNcInfo1-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetNcInfo1-R")>
        Public GetNcInfo1R As GetNcInfo1R
    End Class

    ''' <summary>
    ''' The request element is GetNcInfo2.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetNcInfo2Request
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetNcInfo2 As GetNcInfo2
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetNcInfo2Response
        ''' <summary>
        ''' The reply element is GetNcInfo2-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetNcInfo2-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetNcInfo2-R")>
        Public GetNcInfo2R As GetNcInfo2R
    End Class

    ''' <summary>
    ''' The request element is GetToolNames.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetToolNamesRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetToolNames As GetToolNames
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetToolNamesResponse
        ''' <summary>
        ''' The reply element is GetToolNames-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetToolNames-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetToolNames-R")>
        Public GetToolNamesR As GetToolNamesR
    End Class

    ''' <summary>
    ''' The request is an empty GetProcessStatus element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetProcessStatusRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetProcessStatus As GetProcessStatus
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetProcessStatusResponse
        ''' <summary>
        ''' The reply type is memberless, so no status is read.
        ''' </summary>
        <MessageBodyMember(Name:="GetProcessStatus-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetProcessStatus-R")>
        Public GetProcessStatusR As GetProcessStatusR
    End Class

    ''' <summary>
    ''' The request is an empty GetBlkNum element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetBlkNumRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetBlkNum As GetBlkNum
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetBlkNumResponse
        ''' <summary>
        ''' The reply maps to a memberless GetBlkNumR.
        ''' </summary>
        <MessageBodyMember(Name:="GetBlkNum-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetBlkNum-R")>
        Public GetBlkNumR As GetBlkNumR
    End Class

    ''' <summary>
    ''' The request is an empty ReadErrMsg element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class ReadErrMsgRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public ReadErrMsg As ReadErrMsg
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ReadErrMsgResponse
        ''' <summary>
        ''' The reply type has no members, so the message text is not kept.
        ''' </summary>
        <MessageBodyMember(Name:="ReadErrMsg-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("ReadErrMsg-R")>
        Public ReadErrMsgR As ReadErrMsgR
    End Class

    ''' <summary>
    ''' The request is an empty ReadPartProgramMsg element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class ReadPartProgramMsgRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public ReadPartProgramMsg As ReadPartProgramMsg
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ReadPartProgramMsgResponse
        ''' <summary>
        ''' The reply maps to a memberless type.
        ''' </summary>
        <MessageBodyMember(Name:="ReadPartProgramMsg-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("ReadPartProgramMsg-R")>
        Public ReadPartProgramMsgR As ReadPartProgramMsgR
    End Class

    ''' <summary>
    ''' The request element is GetGCode.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetGCodeRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetGCode As GetGCode
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetGCodeResponse
        ''' <summary>
        ''' The reply element is GetGCode-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetGCode-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetGCode-R")>
        Public GetGCodeR As GetGCodeR
    End Class

    ''' <summary>
    ''' The request element is GetMCode.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetMCodeRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetMCode As GetMCode
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetMCodeResponse
        ''' <summary>
        ''' The reply element is GetMCode-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetMCode-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetMCode-R")>
        Public GetMCodeR As GetMCodeR
    End Class

    ''' <summary>
    ''' The request element is SkipPProgBlock.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SkipPProgBlockRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SkipPProgBlock As SkipPProgBlock
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SkipPProgBlockResponse
        ''' <summary>
        ''' The reply element is SkipPProgBlock-R.
        ''' </summary>
        <MessageBodyMember(Name:="SkipPProgBlock-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SkipPProgBlock-R")>
        Public SkipPProgBlockR As SkipPProgBlockR
    End Class

    ''' <summary>
    ''' The request element is Ese.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class EseRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public Ese As Ese
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class EseResponse
        ''' <summary>
        ''' The reply element is Ese-R.
        ''' </summary>
        <MessageBodyMember(Name:="Ese-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("Ese-R")>
        Public EseR As EseR
    End Class

    ''' <summary>
    ''' The request element is EseEx.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class EseExRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public EseEx As EseEx
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class EseExResponse
        ''' <summary>
        ''' The reply element is EseEx-R.
        ''' </summary>
        <MessageBodyMember(Name:="EseEx-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("EseEx-R")>
        Public EseExR As EseExR
    End Class

    ''' <summary>
    ''' The request element is Exe.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class ExeRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public Exe As Exe
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ExeResponse
        ''' <summary>
        ''' The reply element is Exe-R.
        ''' </summary>
        <MessageBodyMember(Name:="Exe-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("Exe-R")>
        Public ExeR As ExeR
    End Class

    ''' <summary>
    ''' The request element is AxesRef.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class AxesRefRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public AxesRef As AxesRef
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class AxesRefResponse
        ''' <summary>
        ''' The reply element is AxesRef-R.
        ''' </summary>
        <MessageBodyMember(Name:="AxesRef-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("AxesRef-R")>
        Public AxesRefR As AxesRefR
    End Class

    ''' <summary>
    ''' The Dnc requests from here (DncInit, DncData, DncEof, DncStop) each carry one element named
    ''' after the field.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class DncInitRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public DncInit As DncInit
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class DncInitResponse
        ''' <summary>
        ''' The reply element is DncInit-R.
        ''' </summary>
        <MessageBodyMember(Name:="DncInit-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("DncInit-R")>
        Public DncInitR As DncInitR
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class DncDataRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public DncData As DncData
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class DncDataResponse
        ''' <summary>
        ''' The reply element is DncData-R.
        ''' </summary>
        <MessageBodyMember(Name:="DncData-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("DncData-R")>
        Public DncDataR As DncDataR
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class DncEofRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public DncEof As DncEof
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class DncEofResponse
        ''' <summary>
        ''' The reply element is DncEof-R.
        ''' </summary>
        <MessageBodyMember(Name:="DncEof-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("DncEof-R")>
        Public DncEofR As DncEofR
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class DncStopRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public DncStop As DncStop
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class DncStopResponse
        ''' <summary>
        ''' The reply element is DncStop-R.
        ''' </summary>
        <MessageBodyMember(Name:="DncStop-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("DncStop-R")>
        Public DncStopR As DncStopR
    End Class

    ''' <summary>
    ''' The request element is GetAxesInfo3.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetAxesInfo3Request
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetAxesInfo3 As GetAxesInfo3
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetAxesInfo3Response
        ''' <summary>
        ''' The reply element is GetAxesInfo3-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetAxesInfo3-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetAxesInfo3-R")>
        Public GetAxesInfo3R As GetAxesInfo3R
    End Class

    ''' <summary>
    ''' The request element is GetCodeNumber.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetCodeNumberRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetCodeNumber As GetCodeNumber
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetCodeNumberResponse
        ''' <summary>
        ''' The reply element is GetCodeNumber-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetCodeNumber-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetCodeNumber-R")>
        Public GetCodeNumberR As GetCodeNumberR
    End Class

    ''' <summary>
    ''' The request element is GetOptions.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetOptionsRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetOptions As GetOptions
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetOptionsResponse
        ''' <summary>
        ''' The reply element is GetOptions-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetOptions-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetOptions-R")>
        Public GetOptionsR As GetOptionsR
    End Class

    ''' <summary>
    ''' The request element is GetDateTime.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetDateTimeRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetDateTime As GetDateTime
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetDateTimeResponse
        ''' <summary>
        ''' The reply element is GetDateTime-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetDateTime-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetDateTime-R")>
        Public GetDateTimeR As GetDateTimeR
    End Class

    ''' <summary>
    ''' The request element is SetDateTime.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SetDateTimeRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SetDateTime As SetDateTime
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SetDateTimeResponse
        ''' <summary>
        ''' The reply element is SetDateTime-R.
        ''' </summary>
        <MessageBodyMember(Name:="SetDateTime-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SetDateTime-R")>
        Public SetDateTimeR As SetDateTimeR
    End Class

    ''' <summary>
    ''' The request element is GetSerialNumber.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetSerialNumberRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetSerialNumber As GetSerialNumber
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetSerialNumberResponse
        ''' <summary>
        ''' The reply element is GetSerialNumber-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetSerialNumber-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetSerialNumber-R")>
        Public GetSerialNumberR As GetSerialNumberR
    End Class

    ''' <summary>
    ''' The text and binary file transfer contracts follow: PutFile, GetFile, PutBinaryFile and
    ''' GetBinaryFile, each with a one-element body.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class PutFileRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public PutFile As PutFile
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class PutFileResponse
        ''' <summary>
        ''' The reply element is PutFile-R.
        ''' </summary>
        <MessageBodyMember(Name:="PutFile-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("PutFile-R")>
        Public PutFileR As PutFileR
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetFileRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetFile As GetFile
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetFileResponse
        ''' <summary>
        ''' The reply element is GetFile-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetFile-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetFile-R")>
        Public GetFileR As GetFileR
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class PutBinaryFileRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public PutBinaryFile As PutBinaryFile
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class PutBinaryFileResponse
        ''' <summary>
        ''' The reply element is PutBinaryFile-R.
        ''' </summary>
        <MessageBodyMember(Name:="PutBinaryFile-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("PutBinaryFile-R")>
        Public PutBinaryFileR As PutBinaryFileR
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetBinaryFileRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetBinaryFile As GetBinaryFile
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetBinaryFileResponse
        ''' <summary>
        ''' The reply element is GetBinaryFile-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetBinaryFile-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetBinaryFile-R")>
        Public GetBinaryFileR As GetBinaryFileR
    End Class

    ''' <summary>
    ''' The request element is LogFSSetSecurityLevel.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LogFSSetSecurityLevelRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSSetSecurityLevel As LogFSSetSecurityLevel
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSSetSecurityLevelResponse
        ''' <summary>
        ''' The reply element is LogFSSetSecurityLevel-R.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSSetSecurityLevel-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSSetSecurityLevel-R")>
        Public LogFSSetSecurityLevelR As LogFSSetSecurityLevelR
    End Class

    ''' <summary>
    ''' The request element is LogFSGetSecurityLevel.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LogFSGetSecurityLevelRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSGetSecurityLevel As LogFSGetSecurityLevel
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSGetSecurityLevelResponse
        ''' <summary>
        ''' The reply element is LogFSGetSecurityLevel-R.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSGetSecurityLevel-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSGetSecurityLevel-R")>
        Public LogFSGetSecurityLevelR As LogFSGetSecurityLevelR
    End Class

    ''' <summary>
    ''' The request element is LogFSLongFileNames.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LogFSLongFileNamesRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSLongFileNames As LogFSLongFileNames
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSLongFileNamesResponse
        ''' <summary>
        ''' The reply element is LogFSLongFileNames-R.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSLongFileNames-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSLongFileNames-R")>
        Public LogFSLongFileNamesR As LogFSLongFileNamesR
    End Class

    ''' <summary>
    ''' The drive-list contracts from here wrap memberless body types, so their request elements are
    ''' empty.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LogFSGetNumDriveRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSGetNumDrive As LogFSGetNumDrive
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSGetNumDriveResponse
        ''' <summary>
        ''' LogFSGetNumDriveR has no members, so no drive count is read.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSGetNumDrive-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSGetNumDrive-R")>
        Public LogFSGetNumDriveR As LogFSGetNumDriveR
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSGetDriveListRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSGetDriveList As LogFSGetDriveList
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSGetDriveListResponse
        ''' <summary>
        ''' The reply maps to a memberless type, so no drive names are returned.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSGetDriveList-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSGetDriveList-R")>
        Public LogFSGetDriveListR As LogFSGetDriveListR
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSGetHiddenDriveListRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSGetHiddenDriveList As LogFSGetHiddenDriveList
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSGetHiddenDriveListResponse
        ''' <summary>
        ''' The hidden-drive reply is memberless as well.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSGetHiddenDriveList-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSGetHiddenDriveList-R")>
        Public LogFSGetHiddenDriveListR As LogFSGetHiddenDriveListR
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSGetDrivePathRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSGetDrivePath As LogFSGetDrivePath
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSGetDrivePathResponse
        ''' <summary>
        ''' The reply is memberless, so no path text is kept.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSGetDrivePath-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSGetDrivePath-R")>
        Public LogFSGetDrivePathR As LogFSGetDrivePathR
    End Class

    ''' <summary>
    ''' The request is an empty LogFSAddDrive element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LogFSAddDriveRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSAddDrive As LogFSAddDrive
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSAddDriveResponse
        ''' <summary>
        ''' The reply element is LogFSAddDrive-R.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSAddDrive-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSAddDrive-R")>
        Public LogFSAddDriveR As LogFSAddDriveR
    End Class

    ''' <summary>
    ''' The request is an empty LogFSRemoveDrive element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LogFSRemoveDriveRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSRemoveDrive As LogFSRemoveDrive
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSRemoveDriveResponse
        ''' <summary>
        ''' The reply element is LogFSRemoveDrive-R.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSRemoveDrive-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSRemoveDrive-R")>
        Public LogFSRemoveDriveR As LogFSRemoveDriveR
    End Class

    ''' <summary>
    ''' The request is an empty LogFSReloadDriveList element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LogFSReloadDriveListRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSReloadDriveList As LogFSReloadDriveList
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSReloadDriveListResponse
        ''' <summary>
        ''' The reply element is LogFSReloadDriveList-R.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSReloadDriveList-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSReloadDriveList-R")>
        Public LogFSReloadDriveListR As LogFSReloadDriveListR
    End Class

    ''' <summary>
    ''' LogFSCreateDir is memberless, so no directory name is sent.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LogFSCreateDirRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSCreateDir As LogFSCreateDir
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSCreateDirResponse
        ''' <summary>
        ''' The reply element is LogFSCreateDir-R.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSCreateDir-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSCreateDir-R")>
        Public LogFSCreateDirR As LogFSCreateDirR
    End Class

    ''' <summary>
    ''' LogFSCreateFile is memberless, so no file name is sent.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LogFSCreateFileRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSCreateFile As LogFSCreateFile
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSCreateFileResponse
        ''' <summary>
        ''' The reply element is LogFSCreateFile-R.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSCreateFile-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSCreateFile-R")>
        Public LogFSCreateFileR As LogFSCreateFileR
    End Class

    ''' <summary>
    ''' The request is an empty LogFSGetFileSize element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LogFSGetFileSizeRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSGetFileSize As LogFSGetFileSize
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSGetFileSizeResponse
        ''' <summary>
        ''' The reply is memberless, so no size value is read.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSGetFileSize-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSGetFileSize-R")>
        Public LogFSGetFileSizeR As LogFSGetFileSizeR
    End Class

    ''' <summary>
    ''' The request is an empty LogFSGetFileAttrib element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LogFSGetFileAttribRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSGetFileAttrib As LogFSGetFileAttrib
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSGetFileAttribResponse
        ''' <summary>
        ''' The reply is memberless, so no attributes are read.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSGetFileAttrib-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSGetFileAttrib-R")>
        Public LogFSGetFileAttribR As LogFSGetFileAttribR
    End Class

    ''' <summary>
    ''' The request is an empty LogFSSetFileAttrib element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LogFSSetFileAttribRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSSetFileAttrib As LogFSSetFileAttrib
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSSetFileAttribResponse
        ''' <summary>
        ''' The reply element is LogFSSetFileAttrib-R.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSSetFileAttrib-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSSetFileAttrib-R")>
        Public LogFSSetFileAttribR As LogFSSetFileAttribR
    End Class

    ''' <summary>
    ''' The request element is LogFSChangeFileAttrib.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LogFSChangeFileAttribRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSChangeFileAttrib As LogFSChangeFileAttrib
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSChangeFileAttribResponse
        ''' <summary>
        ''' The reply element is LogFSChangeFileAttrib-R.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSChangeFileAttrib-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSChangeFileAttrib-R")>
        Public LogFSChangeFileAttribR As LogFSChangeFileAttribR
    End Class

    ''' <summary>
    ''' The file search contracts LogFSFindFirst, LogFSFindNext and LogFSFindClose each carry one
    ''' element named after the field.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LogFSFindFirstRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSFindFirst As LogFSFindFirst
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSFindFirstResponse
        ''' <summary>
        ''' The reply element is LogFSFindFirst-R.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSFindFirst-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSFindFirst-R")>
        Public LogFSFindFirstR As LogFSFindFirstR
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSFindNextRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSFindNext As LogFSFindNext
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSFindNextResponse
        ''' <summary>
        ''' The reply element is LogFSFindNext-R.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSFindNext-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSFindNext-R")>
        Public LogFSFindNextR As LogFSFindNextR
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSFindCloseRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSFindClose As LogFSFindClose
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSFindCloseResponse
        ''' <summary>
        ''' The reply element is LogFSFindClose-R.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSFindClose-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSFindClose-R")>
        Public LogFSFindCloseR As LogFSFindCloseR
    End Class

    ''' <summary>
    ''' The request is an empty LogFSRemoveFile element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LogFSRemoveFileRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSRemoveFile As LogFSRemoveFile
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSRemoveFileResponse
        ''' <summary>
        ''' The reply element is LogFSRemoveFile-R.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSRemoveFile-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSRemoveFile-R")>
        Public LogFSRemoveFileR As LogFSRemoveFileR
    End Class

    ''' <summary>
    ''' The request is an empty LogFSRemoveDir element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LogFSRemoveDirRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSRemoveDir As LogFSRemoveDir
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSRemoveDirResponse
        ''' <summary>
        ''' The reply element is LogFSRemoveDir-R.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSRemoveDir-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSRemoveDir-R")>
        Public LogFSRemoveDirR As LogFSRemoveDirR
    End Class

    ''' <summary>
    ''' LogFSRename is memberless, so neither name is in the body.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LogFSRenameRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSRename As LogFSRename
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSRenameResponse
        ''' <summary>
        ''' The reply element is LogFSRename-R.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSRename-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSRename-R")>
        Public LogFSRenameR As LogFSRenameR
    End Class

    ''' <summary>
    ''' The request is an empty LogFSCopyFile element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LogFSCopyFileRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSCopyFile As LogFSCopyFile
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSCopyFileResponse
        ''' <summary>
        ''' The reply element is LogFSCopyFile-R.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSCopyFile-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSCopyFile-R")>
        Public LogFSCopyFileR As LogFSCopyFileR
    End Class

    ''' <summary>
    ''' The request element is LogFSGetInfo.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LogFSGetInfoRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSGetInfo As LogFSGetInfo
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSGetInfoResponse
        ''' <summary>
        ''' The reply element is LogFSGetInfo-R.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSGetInfo-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSGetInfo-R")>
        Public LogFSGetInfoR As LogFSGetInfoR
    End Class

    ''' <summary>
    ''' The request element is GetAvailableCustomEvents.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetAvailableCustomEventsRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetAvailableCustomEvents As GetAvailableCustomEvents
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetAvailableCustomEventsResponse
        ''' <summary>
        ''' The reply element is GetAvailableCustomEvents-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetAvailableCustomEvents-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetAvailableCustomEvents-R")>
        Public GetAvailableCustomEventsR As GetAvailableCustomEventsR
    End Class

    ''' <summary>
    ''' The request element is GetSysTick.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetSysTickRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetSysTick As GetSysTick
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetSysTickResponse
        ''' <summary>
        ''' The reply element is GetSysTick-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetSysTick-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetSysTick-R")>
        Public GetSysTickR As GetSysTickR
    End Class

    ''' <summary>
    ''' The request element is GetProcessConfNum.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetProcessConfNumRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetProcessConfNum As GetProcessConfNum
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetProcessConfNumResponse
        ''' <summary>
        ''' The reply element is GetProcessConfNum-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetProcessConfNum-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetProcessConfNum-R")>
        Public GetProcessConfNumR As GetProcessConfNumR
    End Class

    ''' <summary>
    ''' The monitoring channel contracts start here; MonOpenChannel and MonCloseChannel each carry
    ''' one element named after the field.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class MonOpenChannelRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public MonOpenChannel As MonOpenChannel
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class MonOpenChannelResponse
        ''' <summary>
        ''' The reply element is MonOpenChannel-R.
        ''' </summary>
        <MessageBodyMember(Name:="MonOpenChannel-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("MonOpenChannel-R")>
        Public MonOpenChannelR As MonOpenChannelR
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class MonCloseChannelRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public MonCloseChannel As MonCloseChannel
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class MonCloseChannelResponse
        ''' <summary>
        ''' The reply element is MonCloseChannel-R.
        ''' </summary>
        <MessageBodyMember(Name:="MonCloseChannel-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("MonCloseChannel-R")>
        Public MonCloseChannelR As MonCloseChannelR
    End Class

    ''' <summary>
    ''' The request element is MonAddVariable.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class MonAddVariableRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public MonAddVariable As MonAddVariable
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class MonAddVariableResponse
        ''' <summary>
        ''' The reply element is MonAddVariable-R.
        ''' </summary>
        <MessageBodyMember(Name:="MonAddVariable-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("MonAddVariable-R")>
        Public MonAddVariableR As MonAddVariableR
    End Class

    ''' <summary>
    ''' The request element is MonDeleteVariable.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class MonDeleteVariableRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public MonDeleteVariable As MonDeleteVariable
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class MonDeleteVariableResponse
        ''' <summary>
        ''' The reply element is MonDeleteVariable-R.
        ''' </summary>
        <MessageBodyMember(Name:="MonDeleteVariable-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("MonDeleteVariable-R")>
        Public MonDeleteVariableR As MonDeleteVariableR
    End Class

    ''' <summary>
    ''' MonStartSampling is memberless, so the request is an empty element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class MonStartSamplingRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public MonStartSampling As MonStartSampling
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class MonStartSamplingResponse
        ''' <summary>
        ''' The reply maps to a memberless type.
        ''' </summary>
        <MessageBodyMember(Name:="MonStartSampling-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("MonStartSampling-R")>
        Public MonStartSamplingR As MonStartSamplingR
    End Class

    ''' <summary>
    ''' MonStopSampling is memberless, so the request is an empty element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class MonStopSamplingRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public MonStopSampling As MonStopSampling
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class MonStopSamplingResponse
        ''' <summary>
        ''' The reply maps to a memberless type.
        ''' </summary>
        <MessageBodyMember(Name:="MonStopSampling-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("MonStopSampling-R")>
        Public MonStopSamplingR As MonStopSamplingR
    End Class

    ''' <summary>
    ''' MonGetVariable is memberless, so no variable is named in the request.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class MonGetVariableRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public MonGetVariable As MonGetVariable
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class MonGetVariableResponse
        ''' <summary>
        ''' The reply type has no members, so no sampled values are read.
        ''' </summary>
        <MessageBodyMember(Name:="MonGetVariable-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("MonGetVariable-R")>
        Public MonGetVariableR As MonGetVariableR
    End Class

    ''' <summary>
    ''' The request is an empty CheckHistory element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class CheckHistoryRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public CheckHistory As CheckHistory
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class CheckHistoryResponse
        ''' <summary>
        ''' The reply maps to the memberless CheckHistoryR.
        ''' </summary>
        <MessageBodyMember(Name:="CheckHistory-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("CheckHistory-R")>
        Public CheckHistoryR As CheckHistoryR
    End Class

    ''' <summary>
    ''' The history reads for emergency, error, log and anomaly messages each use one element named
    ''' after the field.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class ReadHistoryEmergMsgRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public ReadHistoryEmergMsg As ReadHistoryEmergMsg
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ReadHistoryEmergMsgResponse
        ''' <summary>
        ''' The reply element is ReadHistoryEmergMsg-R.
        ''' </summary>
        <MessageBodyMember(Name:="ReadHistoryEmergMsg-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("ReadHistoryEmergMsg-R")>
        Public ReadHistoryEmergMsgR As ReadHistoryEmergMsgR
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ReadHistoryErrorMsgRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public ReadHistoryErrorMsg As ReadHistoryErrorMsg
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ReadHistoryErrorMsgResponse
        ''' <summary>
        ''' The reply element is ReadHistoryErrorMsg-R.
        ''' </summary>
        <MessageBodyMember(Name:="ReadHistoryErrorMsg-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("ReadHistoryErrorMsg-R")>
        Public ReadHistoryErrorMsgR As ReadHistoryErrorMsgR
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ReadHistoryLogMsgRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public ReadHistoryLogMsg As ReadHistoryLogMsg
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ReadHistoryLogMsgResponse
        ''' <summary>
        ''' The reply element is ReadHistoryLogMsg-R.
        ''' </summary>
        <MessageBodyMember(Name:="ReadHistoryLogMsg-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("ReadHistoryLogMsg-R")>
        Public ReadHistoryLogMsgR As ReadHistoryLogMsgR
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ReadHistoryAnomalyMsgRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public ReadHistoryAnomalyMsg As ReadHistoryAnomalyMsg
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ReadHistoryAnomalyMsgResponse
        ''' <summary>
        ''' The reply element is ReadHistoryAnomalyMsg-R.
        ''' </summary>
        <MessageBodyMember(Name:="ReadHistoryAnomalyMsg-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("ReadHistoryAnomalyMsg-R")>
        Public ReadHistoryAnomalyMsgR As ReadHistoryAnomalyMsgR
    End Class

    ''' <summary>
    ''' The current-message reads for error, emergency and anomaly use the same request shape.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class ReadCurrentErrorMsgRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public ReadCurrentErrorMsg As ReadCurrentErrorMsg
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ReadCurrentErrorMsgResponse
        ''' <summary>
        ''' The reply element is ReadCurrentErrorMsg-R.
        ''' </summary>
        <MessageBodyMember(Name:="ReadCurrentErrorMsg-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("ReadCurrentErrorMsg-R")>
        Public ReadCurrentErrorMsgR As ReadCurrentErrorMsgR
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ReadCurrentEmergMsgRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public ReadCurrentEmergMsg As ReadCurrentEmergMsg
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ReadCurrentEmergMsgResponse
        ''' <summary>
        ''' The reply element is ReadCurrentEmergMsg-R.
        ''' </summary>
        <MessageBodyMember(Name:="ReadCurrentEmergMsg-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("ReadCurrentEmergMsg-R")>
        Public ReadCurrentEmergMsgR As ReadCurrentEmergMsgR
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ReadCurrentAnomalyMsgRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public ReadCurrentAnomalyMsg As ReadCurrentAnomalyMsg
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ReadCurrentAnomalyMsgResponse
        ''' <summary>
        ''' The reply element is ReadCurrentAnomalyMsg-R.
        ''' </summary>
        <MessageBodyMember(Name:="ReadCurrentAnomalyMsg-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("ReadCurrentAnomalyMsg-R")>
        Public ReadCurrentAnomalyMsgR As ReadCurrentAnomalyMsgR
    End Class

    ''' <summary>
    ''' The request element is GetPTechSizes.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetPTechSizesRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetPTechSizes As GetPTechSizes
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetPTechSizesResponse
        ''' <summary>
        ''' The reply element is GetPTechSizes-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetPTechSizes-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetPTechSizes-R")>
        Public GetPTechSizesR As GetPTechSizesR
    End Class

    ''' <summary>
    ''' The request element is LoadPTech.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LoadPTechRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LoadPTech As LoadPTech
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LoadPTechResponse
        ''' <summary>
        ''' The reply element is LoadPTech-R.
        ''' </summary>
        <MessageBodyMember(Name:="LoadPTech-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LoadPTech-R")>
        Public LoadPTechR As LoadPTechR
    End Class

    ''' <summary>
    ''' The request element is GetMarkerInfo.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetMarkerInfoRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetMarkerInfo As GetMarkerInfo
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetMarkerInfoResponse
        ''' <summary>
        ''' The reply element is GetMarkerInfo-R.
        ''' </summary>
        <MessageBodyMember(Name:="GetMarkerInfo-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetMarkerInfo-R")>
        Public GetMarkerInfoR As GetMarkerInfoR
    End Class

    ''' <summary>
    ''' The request element is ManagePartProgram.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class ManagePartProgramRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public ManagePartProgram As ManagePartProgram
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ManagePartProgramResponse
        ''' <summary>
        ''' The reply element is ManagePartProgram-R.
        ''' </summary>
        <MessageBodyMember(Name:="ManagePartProgram-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("ManagePartProgram-R")>
        Public ManagePartProgramR As ManagePartProgramR
    End Class

    ''' <summary>
    ''' The LogFS file-handle contracts that follow wrap memberless body types, so no handle or
    ''' record data is carried.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class LogFSOpenFileRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSOpenFile As LogFSOpenFile
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSOpenFileResponse
        ''' <summary>
        ''' The reply element is LogFSOpenFile-R, read into an empty object.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSOpenFile-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSOpenFile-R")>
        Public LogFSOpenFileR As LogFSOpenFileR
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSCloseFileRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSCloseFile As LogFSCloseFile
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSCloseFileResponse
        ''' <summary>
        ''' The reply element is LogFSCloseFile-R.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSCloseFile-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSCloseFile-R")>
        Public LogFSCloseFileR As LogFSCloseFileR
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSWriteRecordRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSWriteRecord As LogFSWriteRecord
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSWriteRecordResponse
        ''' <summary>
        ''' The reply element is LogFSWriteRecord-R.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSWriteRecord-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSWriteRecord-R")>
        Public LogFSWriteRecordR As LogFSWriteRecordR
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSReadRecordRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public LogFSReadRecord As LogFSReadRecord
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class LogFSReadRecordResponse
        ''' <summary>
        ''' The reply is memberless, so no record content is read from LogFSReadRecord-R.
        ''' </summary>
        <MessageBodyMember(Name:="LogFSReadRecord-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("LogFSReadRecord-R")>
        Public LogFSReadRecordR As LogFSReadRecordR
    End Class

    ''' <summary>
    ''' The request is an empty ReadRemapDefinitions element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class ReadRemapDefinitionsRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public ReadRemapDefinitions As ReadRemapDefinitions
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class ReadRemapDefinitionsResponse
        ''' <summary>
        ''' The reply is memberless, so no definitions are read.
        ''' </summary>
        <MessageBodyMember(Name:="ReadRemapDefinitions-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("ReadRemapDefinitions-R")>
        Public ReadRemapDefinitionsR As ReadRemapDefinitionsR
    End Class

    ''' <summary>
    ''' The request is an empty WriteRemapDefinitions element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class WriteRemapDefinitionsRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public WriteRemapDefinitions As WriteRemapDefinitions
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class WriteRemapDefinitionsResponse
        ''' <summary>
        ''' The reply element is WriteRemapDefinitions-R.
        ''' </summary>
        <MessageBodyMember(Name:="WriteRemapDefinitions-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("WriteRemapDefinitions-R")>
        Public WriteRemapDefinitionsR As WriteRemapDefinitionsR
    End Class

    ''' <summary>
    ''' The request is an empty GetServoPar element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetServoParRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetServoPar As GetServoPar
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetServoParResponse
        ''' <summary>
        ''' The reply is memberless, so no parameter values are read.
        ''' </summary>
        <MessageBodyMember(Name:="GetServoPar-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetServoPar-R")>
        Public GetServoParR As GetServoParR
    End Class

    ''' <summary>
    ''' The request is an empty SetServoPar element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SetServoParRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SetServoPar As SetServoPar
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SetServoParResponse
        ''' <summary>
        ''' The reply element is SetServoPar-R.
        ''' </summary>
        <MessageBodyMember(Name:="SetServoPar-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SetServoPar-R")>
        Public SetServoParR As SetServoParR
    End Class

    ''' <summary>
    ''' The request is an empty GetCNCRegKey element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetCNCRegKeyRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetCNCRegKey As GetCNCRegKey
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetCNCRegKeyResponse
        ''' <summary>
        ''' The reply is memberless, so no key value is read.
        ''' </summary>
        <MessageBodyMember(Name:="GetCNCRegKey-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetCNCRegKey-R")>
        Public GetCNCRegKeyR As GetCNCRegKeyR
    End Class

    ''' <summary>
    ''' The request is an empty SetIpAddress element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SetIpAddressRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SetIpAddress As SetIpAddress
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SetIpAddressResponse
        ''' <summary>
        ''' The reply element is SetIpAddress-R.
        ''' </summary>
        <MessageBodyMember(Name:="SetIpAddress-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SetIpAddress-R")>
        Public SetIpAddressR As SetIpAddressR
    End Class

    ''' <summary>
    ''' The request is an empty GetProcInInput element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class GetProcInInputRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public GetProcInInput As GetProcInInput
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class GetProcInInputResponse
        ''' <summary>
        ''' The reply maps to a memberless type.
        ''' </summary>
        <MessageBodyMember(Name:="GetProcInInput-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("GetProcInInput-R")>
        Public GetProcInInputR As GetProcInInputR
    End Class

    ''' <summary>
    ''' The request is an empty SndProcInpData element.
    ''' </summary>
    <MessageContract(IsWrapped:=False)>
    Public Class SndProcInpDataRequest
        <MessageBodyMember([Namespace]:="urn:OPENcontrol", Order:=0)>
        Public SndProcInpData As SndProcInpData
    End Class

    <MessageContract(IsWrapped:=False)>
    Public Class SndProcInpDataResponse
        ''' <summary>
        ''' The reply element is SndProcInpData-R, read into a memberless SndProcInpDataR.
        ''' </summary>
        <MessageBodyMember(Name:="SndProcInpData-R", [Namespace]:="urn:OPENcontrol", Order:=0), XmlElement("SndProcInpData-R")>
        Public SndProcInpDataR As SndProcInpDataR
    End Class
End Namespace

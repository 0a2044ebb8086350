' Drives an OSAI controller through its OPENcontrol web service: one OPENcontrolPortTypeClient,
' built from the IP address in the constructor, carries every exchange the class makes. Connect
' must run first: it checks the boot phase and waits for the PLC to fill MW_CODE word 3403.
' GetStaticData reads that same word once, together with other configuration words, and caches
' them. The typed O_RW_* methods map bits, bytes, shorts, 32-bit values, doubles and text onto the
' service's word, double and text calls, splitting or joining 16-bit words as needed. Apart from
' Connect, each method that calls OPENws directly wraps the call in a loop of MAXRET attempts that
' retries on CommunicationException, and most turn controller error codes into NcException.
Imports CncLib.OPENcontrol
Imports CncLib.Config
Imports System.ServiceModel

Namespace CNC
Public Class OSAI_OPEN
    Inherits OSAI

    ''' <summary>
    ''' Address passed to the constructor. It forms both the service URL and the second line of
    ''' _Descrizione.
    ''' </summary>
    Protected _szIpAddress As String
    ''' <summary>
    ''' Service client created once in the constructor. Every controller exchange in this class goes
    ''' through it, and Disconnect leaves it in place.
    ''' </summary>
    Friend OPENws As OPENcontrolPortTypeClient

    ''' <summary>
    ''' Receives the Boolean result of some read calls in Connect and GetStaticData, converted to
    ''' Short. The O_RW methods either return True or throw, so errors arrive as exceptions rather
    ''' than through this field.
    ''' </summary>
    Private nReturn As Short
    ''' <summary>
    ''' Number of attempts a service call gets when the transport raises CommunicationException. The
    ''' third consecutive failure is rethrown as NcException.
    ''' </summary>
    Protected Const MAXRET As Integer = 3


    Overrides Property Licenza As Integer
        Get
            Dim Value(0) As UInt32
            ' Reads one 32-bit value, so it covers words 303 and 304 of the GW_CODE area, since
            ' O_RW_DWord moves two words per element. UnsignedToInteger converts the UInt32 from
            ' the wire to the Integer property.
            O_RW_DWord(False, MemTypeWord.GW_CODE, 303, Value)
            Licenza = UnsignedToInteger(Value(0))
        End Get
        Set(value As Integer)
            Dim Valori(0) As UInt32
            Valori(0) = IntegerToUnsigned(value)
            ' The same two words are written back. IntegerToUnsigned turns the Integer into the
            ' UInt32 that O_RW_DWord splits into two words.
            O_RW_DWord(True, MemTypeWord.GW_CODE, 303, Valori)
        End Set
    End Property

    Overrides Property LicenzaScaduta As Boolean
        Get
            Dim Scaduta As Boolean
            ' Bit 0 of GW_CODE word 302. Reading fetches the whole word and masks the bit. Writing
            ' sends only this bit index and a 1 or 0 through WriteVarWordBit rather than a whole
            ' word.
            O_RW_Boolean(False, MemTypeWord.GW_CODE, 302, 0, Scaduta)
            LicenzaScaduta = Scaduta
        End Get
        Set(value As Boolean)
            O_RW_Boolean(True, MemTypeWord.GW_CODE, 302, 0, value)
        End Set
    End Property


    ' Nuova connessione al CNC
    Sub New(ByRef szIpAddress As String)
        _Type = NcType.OSAI_OPEN
        _szIpAddress = szIpAddress
        ' The WCF client constructor takes an endpoint configuration name and a remote address.
        ' Here the address is replaced by the host given to the constructor plus port 8080, so
        ' only the binding comes from the configuration entry.
        Dim endpointName As String = "OPENcontrol"
        Dim remoteEndPoint As String = "http://" & szIpAddress & ":8080"
        ' If the client cannot be created, the error is shown in a message box and passed on as
        ' an NcException, so no object is left without its client.
        Try
            OPENws = New OPENcontrolPortTypeClient(endpointName, remoteEndPoint)
        Catch ex As Exception
            MsgBox(ex.Message)
            Throw New NcException(ex.Message, ex)
        End Try
        ' _Descrizione holds two lines: the controller kind, then the IP address.
        _Descrizione = "NC OSAI OPENcontrol" & vbNewLine
        _Descrizione = _Descrizione & "IpAddress: " & _szIpAddress
    End Sub

    Overrides Sub Connect(Optional ByRef szStatus As String = "")
        ' Connection succeeds only when BootPhaseEnquiry answers without a controller error and
        ' reports phase 4. Every failure clears _bConnected and throws NcException, so a caller
        ' sees either a connected object or an exception.
        Dim BootPhaseEnquiryRet As New BootPhaseEnquiryR
        Dim BootPhaseEnquiryArg As BootPhaseEnquiry
        Dim szMsg As String = ""
        Dim Value(0) As UShort

        BootPhaseEnquiryArg = New BootPhaseEnquiry
        Try
            ' Transport failures become NcException with _bConnected cleared.
            ' EndpointNotFoundException derives from CommunicationException, which is why it is
            ' caught first.
            BootPhaseEnquiryRet = OPENws.BootPhaseEnquiry(BootPhaseEnquiryArg)
        Catch ex As System.ServiceModel.EndpointNotFoundException
            _bConnected = False
            Throw New NcException(ex.Message)
        Catch ex As System.ServiceModel.CommunicationException
            _bConnected = False
            Throw New NcException(ex.Message)
        End Try

        ' O_CheckRetError judges retval, ErrClass and ErrNum. A True result is treated as a
        ' controller refusal, and the szMsg it fills in becomes the exception text.
        If O_CheckRetError(BootPhaseEnquiryRet.retval, BootPhaseEnquiryRet.ErrClass, BootPhaseEnquiryRet.ErrNum, $"BootPhaseEnquiry({BootPhaseEnquiryArg}) Connect CNC.OSAI_OPEN", szMsg) Then
            _bConnected = False
            Throw New NcException(szMsg)
        End If

        ' Any phase other than 4 is rejected at once. No wait or retry is made for a controller
        ' that is still booting.
        If BootPhaseEnquiryRet.Phase = 4 Then
            Dim nStart As DateTime = Now
            ' Polls MW_CODE word 3403 every 500 ms until it reads non-zero. This is the word
            ' GetStaticData later stores as _Matricola. After the first non-zero read, one more
            ' 500 ms pause is taken before the loop is left.
            Do
                nReturn = O_RW_Word(False, MemTypeWord.MW_CODE, 3403, Value)
                If Value(0) > 0 Then
                    Threading.Thread.Sleep(500)
                    Exit Do
                End If
                ' Once the seconds part of the elapsed time exceeds 30, the operator is asked what
                ' to do. Retry restarts the window from now, and Cancel leaves the loop. Apart
                ' from these, only an exception from O_RW_Word ends the wait.
                If (Now - nStart).Seconds > 30 Then
                    Dim Retry As MsgBoxResult = MsgBox("Matricola non inizializzata in 30 secondi: Verificare inizializzazione PLC", MsgBoxStyle.Exclamation Or MsgBoxStyle.RetryCancel)
                    If Retry = MsgBoxResult.Cancel Then Exit Do
                    If Retry = MsgBoxResult.Retry Then nStart = Now
                End If
                Threading.Thread.Sleep(500)
            Loop

            ' Reached both when the word became non-zero and when the operator chose Cancel. A
            ' connected state therefore does not guarantee that word 3403 is set.
            _bConnected = True
        Else
            _bConnected = False
            Throw New NcException("ERR BootPhase NOT OK CNC.OSAI_OPEN")
        End If
    End Sub

    Overrides Sub Disconnect(Optional ByRef szStatus As String = "")
        ' Only clears the flag. OPENws stays alive, so a later Connect reuses the same client.
        _bConnected = False
    End Sub

    ''' <summary>
    ''' Reads configuration words once per object. bStaticDataReaded is set only after every read
    ''' has succeeded, so an NcException leaves it False and the next call repeats the whole read.
    ''' </summary>
    Public Overrides Sub GetStaticData()
        Dim Value(0) As Integer
        Dim ValueShorts(0) As Short
        Dim ValueBytes(0) As Byte

        ' Nothing in this method clears the flag again, so after one success later calls return
        ' without any service traffic.
        If bStaticDataReaded Then Exit Sub

        Try
            ' The Default, ToolManager and ToolTable mappings read the counts from short words
            ' 3403, 3405 and 3407. Any other mapping leaves these fields as they were.
            Select Case Settings.h.MemoryMapping
                Case Config.Settings.MemoryMapping.Default, Config.Settings.MemoryMapping.ToolManager, Config.Settings.MemoryMapping.ToolTable
                    nReturn = O_RW_Short(False, MemTypeWord.MW_CODE, 3403, ValueShorts)
                    _Matricola = ValueShorts(0)
                    nReturn = O_RW_Short(False, MemTypeWord.MW_CODE, 3405, ValueShorts)
                    _Teste = ValueShorts(0)
                    nReturn = O_RW_Short(False, MemTypeWord.MW_CODE, 3407, ValueShorts)
                    _Magazzini = ValueShorts(0)
                    ' _ManineMagazzino gets one entry per _Magazzini. With _Magazzini = 0 it
                    ' becomes an empty array, and the copy below moves nothing.
                    ReDim _ManineMagazzino(_Magazzini - 1)
                    ' 20 bytes from byte 0 of word 2900 means 10 whole words, so O_RW_Byte needs
                    ' no partial-word handling here. Only the first _Magazzini bytes are kept, so
                    ' the copy needs _Magazzini to be at most 20.
                    ReDim ValueBytes(19)
                    nReturn = O_RW_Byte(False, MemTypeWord.MW_CODE, 2900, 0, ValueBytes)
                    Array.Copy(ValueBytes, _ManineMagazzino, _ManineMagazzino.Length)
                    ReDim ValueBytes(0)
                    ' Integer reads take two words, so this covers words 4060 and 4061.
                    O_RW_Integer(False, MemTypeWord.MW_CODE, 4060, Value)
                    _MagazziniConAttrezzaggioAutomatico = Value(0)
            End Select
            ' Fixed limits, set under every mapping.
            _MaxUtensiliGestibili = 300
            _MaxIdUtensile = 300

            ' Only Default and ToolTable read the zoom word. Values outside 1 to 100 fall back to
            ' 1: for example, 0 or 150 give 1, and 25 stays 25. Under other mappings _ZoomSpeed is
            ' not assigned here.
            Select Case Config.Settings.h.MemoryMapping
                Case Config.Settings.MemoryMapping.Default, Config.Settings.MemoryMapping.ToolTable
                    nReturn = O_RW_Short(False, MemTypeWord.MW_CODE, 3425, ValueShorts)
                    If ValueShorts(0) > 0 And ValueShorts(0) <= 100 Then
                        _ZoomSpeed = ValueShorts(0)
                    Else
                        _ZoomSpeed = 1
                    End If
            End Select

            bStaticDataReaded = True

        Catch ex As NcException
            ' The exception text goes to CncException, and bStaticDataReaded stays False.
            CncException(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Table numbers sent as TableNum to LockTableII and UnLockTableII.
    ''' </summary>
    Enum O_Table
        TOOL_TABLE_ID = 1
        OFFSET_TABLE_ID = 2
        ORIGIN_TABLE_ID = 3
        USER_TABLE_ID = 4
    End Enum

    ''' <summary>
    ''' Reads or writes bit MemBit of word MemIndex. Returns True on success. Controller errors and
    ''' a third CommunicationException throw NcException, and a TimeoutException throws at once
    ''' without another attempt.
    ''' </summary>
    Public Overrides Function O_RW_Boolean(ByVal bWrite As Boolean, ByVal MemType As MemTypeWord, ByVal MemIndex As Integer, ByVal MemBit As Integer, ByRef Value As Boolean) As Boolean
        Dim szMsg As String = ""

        For nCount As Integer = 1 To MAXRET
            Try
                If bWrite Then
                    ' *** Scrittura Bit
                    Dim WriteVarWordBitR As WriteVarWordBitR
                    Dim WriteVarWordBitArg As New WriteVarWordBit
                    WriteVarWordBitArg.Code = CType(MemType, UShort)
                    WriteVarWordBitArg.Index = CType(MemIndex, UInt16)
                    WriteVarWordBitArg.BitIndex = CType(MemBit, UInt16)
                    ' The Boolean is sent as 1 for True and 0 for False.
                    WriteVarWordBitArg.BitValue = CType(IIf(Value = True, 1, 0), UInt16)
                    WriteVarWordBitR = OPENws.WriteVarWordBit(WriteVarWordBitArg)
                    If O_CheckRetError(WriteVarWordBitR.retval, WriteVarWordBitR.ErrClass, WriteVarWordBitR.ErrNum, $"WriteVarWordBit({System.Enum.GetName(MemType.GetType, MemType)},{MemIndex}) O_RW_Boolean CNC.OSAI_OPEN", szMsg) Then
                        Throw New NcException(szMsg)
                    End If
                Else
                    ' *** Lettura Bit
                    Dim VarReadWordR As ReadVarWordR
                    Dim VarReadArg As New ReadVarWord
                    VarReadArg.Code = CType(MemType, UInt16)
                    VarReadArg.Index = CType(MemIndex, UInt16)
                    ' Only the one word holding the bit is requested.
                    VarReadArg.NumVar = 1
                    VarReadWordR = OPENws.ReadVarWord(VarReadArg)
                    If O_CheckRetError(VarReadWordR.retval, VarReadWordR.ErrClass, VarReadWordR.ErrNum, $"ReadVarWord({System.Enum.GetName(MemType.GetType, MemType)},{MemIndex}) O_RW_Boolean CNC.OSAI_OPEN", szMsg) Then
                        Throw New NcException(szMsg)
                    End If
                    ' The mask is 2^MemBit. For MemBit = 3 the mask is 8: a word of 12 gives 12
                    ' And 8 = 8, so Value becomes True, while a word of 4 gives 0 and False.
                    If (VarReadWordR.Value(0) And (2 ^ MemBit)) = (2 ^ MemBit) Then
                        Value = True
                    Else
                        Value = False
                    End If
                End If
                Return True

            Catch ex As ServiceModel.CommunicationException
                'ignoro e reitero per i 3 tentativi
                If nCount < MAXRET Then Continue For
                ' Reached on the third consecutive CommunicationException. The first two go on to
                ' the next pass of the For loop with the same request.
                Throw New NcException(ex.Message)
            Catch ex As TimeoutException
                ' A timeout is not retried; it ends the call on its first occurrence.
                Throw New NcException(ex.Message)
            End Try
        Next
    End Function

    ''' <summary>
    ''' Moves Value.Length bytes starting at byte position MemOrderStart (0 or 1) of word MemIndex,
    ''' because the service transfers only whole 16-bit words. Reading fetches the covering words
    ''' and picks the bytes out. Writing rebuilds the covering words, and where the range starts or
    ''' ends in the middle of a word, it first reads that word to keep its other byte.
    ''' </summary>
    Public Overrides Function O_RW_Byte(ByVal bWrite As Boolean, ByVal MemType As MemTypeWord, ByVal MemIndex As Integer, ByVal MemOrderStart As Integer, ByRef Value() As Byte) As Boolean
        Dim szMsg As String = ""
        Dim isFirstByteUnevenOrder As Boolean = (MemOrderStart <> 0)
        Dim isLastByteUnevenOrder As Boolean = ((Value.Length + MemOrderStart) Mod 2) <> 0
        Dim FirstByte As Byte
        Dim LastByte As Byte
        ' Upper bound for the covering word array, which is the word count minus one. For example,
        ' 3 bytes from position 1 fill 4 byte slots, so (3+1)\2 + 0 - 1 = 1 and there are two
        ' words. 2 bytes from position 1 fill 3 slots, so 1 + 1 - 1 = 1 and there are also two
        ' words.
        Dim ValueWordLen As Integer = (Value.Length + MemOrderStart) \ 2 + ((Value.Length + MemOrderStart) Mod 2) - 1
        Dim ValueWord(ValueWordLen) As UInt16

        For nCount As Integer = 1 To MAXRET
            Try
                If bWrite Then
                    ' *** Scrittura Byte
                    ' Leggo primo byte e/o ultimo byte se scrittura non parte da byte 0 o se termina su metà della word
                    If isFirstByteUnevenOrder Then
                        Dim ValueWord_Precedente(0) As UInt16
                        O_RW_Word(False, MemType, MemIndex, ValueWord_Precedente)
                        FirstByte = WordToByte(ValueWord_Precedente(0), 0)
                    End If
                    ' When start plus length is odd, byte position 1 of the last covering word, at
                    ' MemIndex + ValueWord.Length - 1, lies past the range and is kept the same
                    ' way.
                    If isLastByteUnevenOrder Then
                        Dim ValueWord_Successivo(0) As UInt16
                        O_RW_Word(False, MemType, MemIndex + ValueWord.Length - 1, ValueWord_Successivo)
                        LastByte = WordToByte(ValueWord_Successivo(0), 1)
                    End If
                    ' Trace for 2 bytes from position 1: word 0 = (FirstByte, Value(0)) and word 1
                    ' = (Value(1), LastByte). For 4 bytes from position 0: word 0 = (Value(0),
                    ' Value(1)) and word 1 = (Value(2), Value(3)).
                    For cntWord As Integer = 0 To ValueWord.Length - 1
                        Dim op1 As Byte
                        Dim op2 As Byte
                        If cntWord = 0 AndAlso isFirstByteUnevenOrder Then
                            op1 = FirstByte
                        Else
                            op1 = Value(cntWord * 2 - MemOrderStart)
                        End If
                        If cntWord = ValueWord.Length - 1 AndAlso isLastByteUnevenOrder Then
                            op2 = LastByte
                        Else
                            op2 = Value(cntWord * 2 + 1 - MemOrderStart)
                        End If
                        ValueWord(cntWord) = ByteToWord(op1, op2)
                    Next
                    ' All covering words go out in one O_RW_Word call, which runs its own retry
                    ' loop inside this one.
                    O_RW_Word(True, MemType, MemIndex, ValueWord)
                Else
                    ' *** Lettura Byte
                    Dim VarReadWordR As ReadVarWordR
                    Dim VarReadArg As New ReadVarWord
                    VarReadArg.Code = CType(MemType, UInt16)
                    VarReadArg.Index = CType(MemIndex, UInt16)
                    ' Every covering word is requested in a single call.
                    VarReadArg.NumVar = CType(ValueWord.Length, UInt16)
                    VarReadWordR = OPENws.ReadVarWord(VarReadArg)
                    If O_CheckRetError(VarReadWordR.retval, VarReadWordR.ErrClass, VarReadWordR.ErrNum, $"ReadVarWord({System.Enum.GetName(MemType.GetType, MemType)},{MemIndex}) O_RW_Byte CNC.OSAI_OPEN", szMsg) Then
                        Throw New NcException(szMsg)
                    End If
                    For cntByte As Integer = 0 To Value.Length - 1
                        ' Byte cntByte lives in word (cntByte + MemOrderStart) \ 2, at position
                        ' (cntByte + MemOrderStart) Mod 2. With MemOrderStart 1, byte 0 comes from
                        ' word 0 position 1, byte 1 from word 1 position 0, and byte 2 from word 1
                        ' position 1.
                        Value(cntByte) = WordToByte(VarReadWordR.Value((cntByte + MemOrderStart) \ 2), (cntByte + MemOrderStart) Mod 2)
                    Next
                End If
                Return True


            Catch ex As ServiceModel.CommunicationException
                'ignoro e reitero per i 3 tentativi
                If nCount < MAXRET Then Continue For
                Throw New NcException(ex.Message)
            Catch ex As TimeoutException
                Throw New NcException(ex.Message)
            End Try
        Next
    End Function

    ''' <summary>
    ''' Raw transfer of Value.Length consecutive words starting at MemIndex. The array length sets
    ''' NumVar in both directions, so the caller must size Value before a read.
    ''' </summary>
    Public Overrides Function O_RW_Word(ByVal bWrite As Boolean, ByVal MemType As MemTypeWord, ByVal MemIndex As Integer, ByRef Value() As UInt16) As Boolean
        Dim szMsg As String = ""

        For nCount As Integer = 1 To MAXRET
            Try
                If bWrite Then
                    ' *** Scrittura Word
                    Dim WriteVarWordR As WriteVarWordR
                    Dim WriteVarWordArg As New WriteVarWord
                    WriteVarWordArg.Code = CType(MemType, UShort)
                    WriteVarWordArg.Index = CType(MemIndex, UShort)
                    WriteVarWordArg.NumVar = CType(Value.Length, UShort)
                    ' The request gets its own array sized to Value, so NumVar and the number of
                    ' words sent always match.
                    ReDim WriteVarWordArg.Value(Value.Length - 1)
                    Array.Copy(Value, WriteVarWordArg.Value, Value.Length)
                    WriteVarWordR = OPENws.WriteVarWord(WriteVarWordArg)
                    If O_CheckRetError(WriteVarWordR.retval, WriteVarWordR.ErrClass, WriteVarWordR.ErrNum, $"WriteVarWord({System.Enum.GetName(MemType.GetType, MemType)},{MemIndex}) O_RW_Word CNC.OSAI_OPEN", szMsg) Then
                        Throw New NcException(szMsg)
                    End If
                Else
                    ' *** Lettura Word
                    Dim VarReadWordR As ReadVarWordR
                    Dim VarReadArg As New ReadVarWord
                    VarReadArg.Code = CType(MemType, UInt16)
                    VarReadArg.Index = CType(MemIndex, UInt16)
                    VarReadArg.NumVar = CType(Value.Length, UInt16)
                    VarReadWordR = OPENws.ReadVarWord(VarReadArg)
                    If O_CheckRetError(VarReadWordR.retval, VarReadWordR.ErrClass, VarReadWordR.ErrNum, $"ReadVarWord({System.Enum.GetName(MemType.GetType, MemType)},{MemIndex}) O_RW_Word CNC.OSAI_OPEN", szMsg) Then
                        Throw New NcException(szMsg)
                    End If
                    ' Only Value.Length words are copied back, which is the count requested.
                    Array.Copy(VarReadWordR.Value, Value, Value.Length)
                End If
                Return True


            Catch ex As ServiceModel.CommunicationException
                'ignoro e reitero per i 3 tentativi
                If nCount < MAXRET Then Continue For
                Throw New NcException(ex.Message)
            Catch ex As TimeoutException
                Throw New NcException(ex.Message)
            End Try
        Next
    End Function

    ''' <summary>
    ''' Same word transfer as O_RW_Word. Each element goes through ShortToUnsigned on write and
    ''' UnsignedToShort on read, to move between Short and the service's unsigned words.
    ''' </summary>
    Public Overrides Function O_RW_Short(ByVal bWrite As Boolean, ByVal MemType As MemTypeWord, ByVal MemIndex As Integer, ByRef Value() As Short) As Boolean
        Dim szMsg As String = ""

        For nCount As Integer = 1 To MAXRET
            Try
                If bWrite Then
                    ' *** Scrittura Word
                    Dim WriteVarWordR As WriteVarWordR
                    Dim WriteVarWordArg As New WriteVarWord
                    WriteVarWordArg.Code = CType(MemType, UShort)
                    WriteVarWordArg.Index = CType(MemIndex, UShort)
                    WriteVarWordArg.NumVar = CType(Value.Length, UShort)
                    ReDim WriteVarWordArg.Value(Value.Length - 1)
                    For cnt As Integer = 0 To Value.Length - 1
                        WriteVarWordArg.Value(cnt) = ShortToUnsigned(Value(cnt))
                    Next
                    WriteVarWordR = OPENws.WriteVarWord(WriteVarWordArg)
                    If O_CheckRetError(WriteVarWordR.retval, WriteVarWordR.ErrClass, WriteVarWordR.ErrNum, $"WriteVarWord({System.Enum.GetName(MemType.GetType, MemType)},{MemIndex}) O_RW_Short CNC.OSAI_OPEN", szMsg) Then
                        Throw New NcException(szMsg)
                    End If
                Else
                    ' *** Lettura Word
                    Dim VarReadWordR As ReadVarWordR
                    Dim VarReadArg As New ReadVarWord
                    VarReadArg.Code = CType(MemType, UInt16)
                    VarReadArg.Index = CType(MemIndex, UInt16)
                    VarReadArg.NumVar = CType(Value.Length, UInt16)
                    VarReadWordR = OPENws.ReadVarWord(VarReadArg)
                    If O_CheckRetError(VarReadWordR.retval, VarReadWordR.ErrClass, VarReadWordR.ErrNum, $"ReadVarWord({System.Enum.GetName(MemType.GetType, MemType)},{MemIndex}) O_RW_Short CNC.OSAI_OPEN", szMsg) Then
                        Throw New NcException(szMsg)
                    End If
                    For cnt As Integer = 0 To Value.Length - 1
                        Value(cnt) = UnsignedToShort(VarReadWordR.Value(cnt))
                    Next
                End If
                Return True

            Catch ex As ServiceModel.CommunicationException
                'ignoro e reitero per i 3 tentativi
                If nCount < MAXRET Then Continue For
                Throw New NcException(ex.Message)
            Catch ex As TimeoutException
                Throw New NcException(ex.Message)
            End Try
        Next
    End Function

    ''' <summary>
    ''' Each UInt32 occupies two consecutive words, so NumVar is twice Value.Length. For example,
    ''' reading one value at MemIndex 303 requests words 303 and 304.
    ''' </summary>
    Public Overrides Function O_RW_DWord(ByVal bWrite As Boolean, ByVal MemType As MemTypeWord, ByVal MemIndex As Integer, ByRef Value() As UInt32) As Boolean
        Dim szMsg As String = ""
        ' Sized once before the loop; each write attempt fills it again from Value.
        Dim Values(Value.Length * 2 - 1) As UInt16

        For nCount As Integer = 1 To MAXRET
            Try
                If bWrite Then
                    ' *** Scrittura DWord
                    Dim WriteVarWordR As WriteVarWordR
                    Dim WriteVarWordArg As New WriteVarWord
                    WriteVarWordArg.Code = CType(MemType, UInt16)
                    WriteVarWordArg.Index = CType(MemIndex, UInt16)
                    WriteVarWordArg.NumVar = CType(Values.Length, UInt16)
                    For cnt As Integer = 0 To Value.Length - 1
                        ' Word 2*cnt holds DWordToWord part 0 and word 2*cnt+1 holds part 1. On
                        ' read, WordsToDWord takes the two words in the same order.
                        Values(cnt * 2) = DWordToWord(Value(cnt), 0)
                        Values(cnt * 2 + 1) = DWordToWord(Value(cnt), 1)
                    Next
                    ReDim WriteVarWordArg.Value(Values.Length - 1)
                    Array.Copy(Values, WriteVarWordArg.Value, Values.Length)
                    WriteVarWordR = OPENws.WriteVarWord(WriteVarWordArg)
                    If O_CheckRetError(WriteVarWordR.retval, WriteVarWordR.ErrClass, WriteVarWordR.ErrNum, $"WriteVarWord({System.Enum.GetName(MemType.GetType, MemType)},{MemIndex}) O_RW_DWord CNC.OSAI_OPEN", szMsg) Then
                        Throw New NcException(szMsg)
                    End If
                Else
                    ' *** Lettura DWord
                    Dim VarReadWordR As ReadVarWordR
                    Dim VarReadArg As New ReadVarWord
                    VarReadArg.Code = CType(MemType, UInt16)
                    VarReadArg.Index = CType(MemIndex, UInt16)
                    VarReadArg.NumVar = CType(Values.Length, UInt16)
                    VarReadWordR = OPENws.ReadVarWord(VarReadArg)
                    If O_CheckRetError(VarReadWordR.retval, VarReadWordR.ErrClass, VarReadWordR.ErrNum, $"ReadVarWord({System.Enum.GetName(MemType.GetType, MemType)},{MemIndex}) O_RW_DWord CNC.OSAI_OPEN", szMsg) Then
                        Throw New NcException(szMsg)
                    End If
                    For cnt As Integer = 0 To Value.Length - 1
                        Value(cnt) = WordsToDWord(VarReadWordR.Value(cnt * 2), VarReadWordR.Value(cnt * 2 + 1))
                    Next
                End If
                Return True

            Catch ex As ServiceModel.CommunicationException
                'ignoro e reitero per i 3 tentativi
                If nCount < MAXRET Then Continue For
                Throw New NcException(ex.Message)
            Catch ex As TimeoutException
                Throw New NcException(ex.Message)
            End Try
        Next
    End Function

    ''' <summary>
    ''' Signed counterpart of O_RW_DWord: two words per Integer, split with IntegerToWord and joined
    ''' with WordsToInteger, with the parts in the same order.
    ''' </summary>
    Public Overrides Function O_RW_Integer(ByVal bWrite As Boolean, ByVal MemType As MemTypeWord, ByVal MemIndex As Integer, ByRef Value() As Integer) As Boolean
        Dim szMsg As String = ""
        Dim Values(Value.Length * 2 - 1) As UInt16

        For nCount As Integer = 1 To MAXRET
            Try
                If bWrite Then
                    ' *** Scrittura DWord
                    Dim WriteVarWordR As WriteVarWordR
                    Dim WriteVarWordArg As New WriteVarWord
                    WriteVarWordArg.Code = CType(MemType, UInt16)
                    WriteVarWordArg.Index = CType(MemIndex, UInt16)
                    WriteVarWordArg.NumVar = CType(Values.Length, UInt16)
                    For cnt As Integer = 0 To Value.Length - 1
                        Values(cnt * 2) = IntegerToWord(Value(cnt), 0)
                        Values(cnt * 2 + 1) = IntegerToWord(Value(cnt), 1)
                    Next
                    ReDim WriteVarWordArg.Value(Values.Length - 1)
                    Array.Copy(Values, WriteVarWordArg.Value, Values.Length)
                    WriteVarWordR = OPENws.WriteVarWord(WriteVarWordArg)
                    If O_CheckRetError(WriteVarWordR.retval, WriteVarWordR.ErrClass, WriteVarWordR.ErrNum, $"WriteVarDWord({System.Enum.GetName(MemType.GetType, MemType)},{MemIndex}) O_RW_DWord CNC.OSAI_OPEN", szMsg) Then
                        Throw New NcException(szMsg)
                    End If
                Else
                    ' *** Lettura DWord
                    Dim VarReadWordR As ReadVarWordR
                    Dim VarReadArg As New ReadVarWord
                    VarReadArg.Code = CType(MemType, UInt16)
                    VarReadArg.Index = CType(MemIndex, UInt16)
                    VarReadArg.NumVar = CType(Values.Length, UInt16)
                    VarReadWordR = OPENws.ReadVarWord(VarReadArg)
                    If O_CheckRetError(VarReadWordR.retval, VarReadWordR.ErrClass, VarReadWordR.ErrNum, $"ReadVarDWord({System.Enum.GetName(MemType.GetType, MemType)},{MemIndex}) O_RW_DWord CNC.OSAI_OPEN", szMsg) Then
                        Throw New NcException(szMsg)
                    End If
                    For cnt As Integer = 0 To Value.Length - 1
                        Value(cnt) = WordsToInteger(VarReadWordR.Value(cnt * 2), VarReadWordR.Value(cnt * 2 + 1))
                    Next
                End If
                Return True

            Catch ex As ServiceModel.CommunicationException
                'ignoro e reitero per i 3 tentativi
                If nCount < MAXRET Then Continue For
                Throw New NcException(ex.Message)
            Catch ex As TimeoutException
                Throw New NcException(ex.Message)
            End Try
        Next
    End Function

    ''' <summary>
    ''' Doubles use the service's own double calls, so no word splitting is needed. Value.Length
    ''' sets NumVar, and MemType selects from the MemTypeDouble areas.
    ''' </summary>
    Public Overrides Function O_RW_Double(ByVal bWrite As Boolean, ByVal MemType As MemTypeDouble, ByVal MemIndex As Integer, ByRef Value() As Double) As Boolean
        Dim szMsg As String = ""

        For nCount As Integer = 1 To MAXRET
            Try
                If bWrite Then
                    ' *** Scrittura double
                    Dim WriteVarDoubleR As WriteVarDoubleR
                    Dim WriteVarDoubleArg As New WriteVarDouble
                    WriteVarDoubleArg.Code = CType(MemType, UShort)
                    WriteVarDoubleArg.Index = CType(MemIndex, UShort)
                    WriteVarDoubleArg.NumVar = CType(Value.Length, UShort)
                    ReDim WriteVarDoubleArg.Value(Value.Length - 1)
                    Array.Copy(Value, WriteVarDoubleArg.Value, Value.Length)
                    WriteVarDoubleR = OPENws.WriteVarDouble(WriteVarDoubleArg)
                    If O_CheckRetError(WriteVarDoubleR.retval, WriteVarDoubleR.ErrClass, WriteVarDoubleR.ErrNum, $"WriteVarDouble({System.Enum.GetName(MemType.GetType, MemType)},{MemIndex}) O_RW_Double CNC.OSAI_OPEN", szMsg) Then
                        Throw New NcException(szMsg)
                    End If
                Else
                    ' *** Lettura Double
                    Dim VarReadDoubleR As ReadVarDoubleR
                    Dim VarReadArg As New ReadVarDouble
                    VarReadArg.Code = CType(MemType, UInt16)
                    VarReadArg.Index = CType(MemIndex, UInt16)
                    VarReadArg.NumVar = CType(Value.Length, UInt16)
                    VarReadDoubleR = OPENws.ReadVarDouble(VarReadArg)
                    If O_CheckRetError(VarReadDoubleR.retval, VarReadDoubleR.ErrClass, VarReadDoubleR.ErrNum, $"ReadVarDouble({System.Enum.GetName(MemType.GetType, MemType)},{MemIndex}) O_RW_Double CNC.OSAI_OPEN", szMsg) Then
                        Throw New NcException(szMsg)
                    End If
                    Array.Copy(VarReadDoubleR.Value, Value, Value.Length)
                End If
                Return True

            Catch ex As ServiceModel.CommunicationException
                'ignoro e reitero per i 3 tentativi
                If nCount < MAXRET Then Continue For
                Throw New NcException(ex.Message)
            Catch ex As TimeoutException
                Throw New NcException(ex.Message)
            End Try
        Next
    End Function

    ''' <summary>
    ''' Text calls always address process 1, whatever process is selected. MemLength is sent as Len
    ''' on write and as Size on read.
    ''' </summary>
    Public Overrides Function O_RW_Text(ByVal bWrite As Boolean, ByVal MemType As MemTypeText, ByVal MemIndex As Integer, ByVal MemLength As Integer, ByRef Value As String) As Boolean
        Dim szMsg As String = ""

        For nCount As Integer = 1 To MAXRET
            Try
                If bWrite Then
                    ' *** Scrittura Testo
                    Dim WriteVarTextR As WriteVarTextR
                    Dim WriteVarTextArg As New WriteVarText
                    WriteVarTextArg.Code = CType(MemType, UShort)
                    WriteVarTextArg.Index = CType(MemIndex, UShort)
                    WriteVarTextArg.Len = CType(MemLength, UShort)
                    WriteVarTextArg.Text = Value
                    ' Process number fixed at 1 for writes, matching the read branch.
                    WriteVarTextArg.Process = 1
                    WriteVarTextR = OPENws.WriteVarText(WriteVarTextArg)
                    If O_CheckRetError(WriteVarTextR.retval, WriteVarTextR.ErrClass, WriteVarTextR.ErrNum, $"WriteVarText({System.Enum.GetName(MemType.GetType, MemType)},{MemIndex}) O_RW_Text CNC.OSAI_OPEN", szMsg) Then
                        Throw New NcException(szMsg)
                    End If
                Else
                    ' *** Lettura testo
                    Dim VarReadTextR As ReadVarTextR
                    Dim VarReadArg As New ReadVarText
                    VarReadArg.Code = CType(MemType, UInt16)
                    VarReadArg.Index = CType(MemIndex, UInt16)
                    VarReadArg.Size = CType(MemLength, UInt16)
                    VarReadArg.Process = 1
                    VarReadTextR = OPENws.ReadVarText(VarReadArg)
                    If O_CheckRetError(VarReadTextR.retval, VarReadTextR.ErrClass, VarReadTextR.ErrNum, $"ReadVarText({System.Enum.GetName(MemType.GetType, MemType)},{MemIndex}) O_RW_Text CNC.OSAI_OPEN", szMsg) Then
                        Throw New NcException(szMsg)
                    End If
                    Value = VarReadTextR.Text
                End If
            Catch ex As ServiceModel.CommunicationException
                'ignoro e reitero per i 3 tentativi
                If nCount < MAXRET Then Continue For
                Throw New NcException(ex.Message)
            Catch ex As TimeoutException
                Throw New NcException(ex.Message)
            End Try
            ' Reached only after an attempt has completed. A retry jumps past it through Continue
            ' For, and after leaving the loop the function returns True.
            Exit For
        Next
        Return True
    End Function

    ''' <summary>
    ''' Reads or writes the wear and geometry values of offset record ToolOffsetNumber, using only
    ''' entry 0 of the DiaVal and LenVal lists.
    ''' </summary>
    Public Overrides Function O_RW_ToolOffset(ByVal bWrite As Boolean, ByVal ToolOffsetNumber As Integer, ByRef CutterRadius_Wear As Double, ByRef CutterRadius_Geometry As Double, ByRef ToolLenght_Wear As Double, ByRef ToolLenght_Geometry As Double) As Boolean
        Dim szMsg As String = ""

        For nCount As Integer = 1 To MAXRET
            Try
                If bWrite Then
                    ' Writing is read-modify-write. The whole record is fetched first, so every
                    ' field not changed below is sent back with the value the controller returned.
                    Dim GetOffsetTabRecordIIR As GetOffsetTabRecordIIR
                    Dim GetOffsetTabRecordIIArg As New GetOffsetTabRecordII
                    GetOffsetTabRecordIIArg.RecordNum = CType(ToolOffsetNumber, UInt32)
                    GetOffsetTabRecordIIR = OPENws.GetOffsetTabRecordII(GetOffsetTabRecordIIArg)
                    If O_CheckRetError(GetOffsetTabRecordIIR.retval, GetOffsetTabRecordIIR.ErrClass, GetOffsetTabRecordIIR.ErrNum, $"GetOffsetTabRecordII({ToolOffsetNumber}) O_RW_ToolOffset CNC.OSAI_OPEN", szMsg) Then
                        Throw New NcException(szMsg)
                    End If
                    ' *** Scrittura Butturo Utensile
                    Dim WriteOffsetTabRecordIIR As SetOffsetTabRecordIIR
                    Dim WriteOffsetTabRecordIIArg As New SetOffsetTabRecordII
                    WriteOffsetTabRecordIIArg.RecordNum = CType(ToolOffsetNumber, UInt32)
                    WriteOffsetTabRecordIIArg.RecordBuff = GetOffsetTabRecordIIR.RecordBuff

                    ' ActChangeVal carries the wear value and ValOrig the geometry value, for both
                    ' the cutter radius (DiaVal) and the tool length (LenVal).
                    WriteOffsetTabRecordIIArg.RecordBuff.DiaVal(0).ActChangeVal = CutterRadius_Wear
                    WriteOffsetTabRecordIIArg.RecordBuff.DiaVal(0).ValOrig = CutterRadius_Geometry

                    WriteOffsetTabRecordIIArg.RecordBuff.LenVal(0).ActChangeVal = ToolLenght_Wear
                    WriteOffsetTabRecordIIArg.RecordBuff.LenVal(0).ValOrig = ToolLenght_Geometry

                    ' The modified record is written back under the same RecordNum it was read
                    ' from.
                    WriteOffsetTabRecordIIR = OPENws.SetOffsetTabRecordII(WriteOffsetTabRecordIIArg)
                    If O_CheckRetError(WriteOffsetTabRecordIIR.retval, WriteOffsetTabRecordIIR.ErrClass, WriteOffsetTabRecordIIR.ErrNum, $"SetOffsetTabRecordII({ToolOffsetNumber}) O_RW_ToolOffset CNC.OSAI_OPEN", szMsg) Then
                        Throw New NcException(szMsg)
                    End If

                Else
                    ' *** Lettura Utensile
                    Dim GetOffsetTabRecordIIR As GetOffsetTabRecordIIR
                    Dim GetOffsetTabRecordIIArg As New GetOffsetTabRecordII
                    GetOffsetTabRecordIIArg.RecordNum = CType(ToolOffsetNumber, UInt32)
                    GetOffsetTabRecordIIR = OPENws.GetOffsetTabRecordII(GetOffsetTabRecordIIArg)
                    If O_CheckRetError(GetOffsetTabRecordIIR.retval, GetOffsetTabRecordIIR.ErrClass, GetOffsetTabRecordIIR.ErrNum, $"GetOffsetTabRecordII({ToolOffsetNumber}) O_RW_ToolOffset CNC.OSAI_OPEN", szMsg) Then
                        Throw New NcException(szMsg)
                    End If

                    ' Reading fills the four ByRef arguments from entry 0 of each list, using the
                    ' same field pairing as the write branch.
                    CutterRadius_Wear = GetOffsetTabRecordIIR.RecordBuff.DiaVal(0).ActChangeVal
                    CutterRadius_Geometry = GetOffsetTabRecordIIR.RecordBuff.DiaVal(0).ValOrig
                    ToolLenght_Wear = GetOffsetTabRecordIIR.RecordBuff.LenVal(0).ActChangeVal
                    ToolLenght_Geometry = GetOffsetTabRecordIIR.RecordBuff.LenVal(0).ValOrig

                End If
            Catch ex As ServiceModel.CommunicationException
                'ignoro e reitero per i 3 tentativi
                If nCount < MAXRET Then Continue For
                Throw New NcException(ex.Message)
            End Try
            Exit For
        Next
        Return True
    End Function

    ''' <summary>
    ''' Locks or unlocks the offset table. Locked is a Static local, kept between calls on this
    ''' object, so a Lock while already locked makes no service call, whereas Unlock always calls
    ''' the service. A controller error returns False and leaves Locked unchanged; a transport
    ''' failure that persists through three attempts throws.
    ''' </summary>
    Public Overrides Function O_LockOffsetTable(ByVal Lock As Boolean) As Boolean
        Dim szMsg As String = ""
        Static Locked As Boolean

        For nCount As Integer = 1 To MAXRET
            Try
                If Lock Then
                    If Not Locked Then
                        Dim LockTableIIR As LockTableIIR
                        Dim LockTableIIArg As New LockTableII
                        ' OFFSET_TABLE_ID, which is 2, is sent as the table number.
                        LockTableIIArg.TableNum = CType(O_Table.OFFSET_TABLE_ID, UInt16)
                        LockTableIIR = OPENws.LockTableII(LockTableIIArg)
                        If O_CheckRetError(LockTableIIR.retval, LockTableIIR.ErrClass, LockTableIIR.ErrNum, $"LockTableII({LockTableIIArg.TableNum}) O_LockOffsetTable CNC.OSAI_OPEN", szMsg) Then
                            Return False
                        End If
                        Locked = True
                    End If
                Else
                    Dim UnLockTableIIR As UnLockTableIIR
                    Dim UnLockTableIIArg As New UnLockTableII
                    UnLockTableIIArg.TableNum = CType(O_Table.OFFSET_TABLE_ID, UInt16)
                    UnLockTableIIR = OPENws.UnLockTableII(UnLockTableIIArg)
                    If O_CheckRetError(UnLockTableIIR.retval, UnLockTableIIR.ErrClass, UnLockTableIIR.ErrNum, $"UnLockTableII({UnLockTableIIArg.TableNum}) O_LockOffsetTable CNC.OSAI_OPEN", szMsg) Then
                        Return False
                    End If
                    Locked = False
                End If
            Catch ex As ServiceModel.CommunicationException
                'ignoro e reitero per i 3 tentativi
                If nCount < MAXRET Then Continue For
                Throw New NcException(ex.Message)
            End Try
            Exit For
        Next


        Return True
    End Function

    ''' <summary>
    ''' Asks the controller which process is selected. Several methods below call it first to get
    ''' the process number for their own request.
    ''' </summary>
    Public Overrides Function O_GetSelectedProcess(ByRef ProcessId As Short) As Boolean
        Dim szMsg As String = ""
        Dim GetSelectedProcessR As GetSelectedProcessR
        Dim GetSelectedProcessArg As New GetSelectedProcess
        For nCount As Integer = 1 To MAXRET
            Try
                GetSelectedProcessR = OPENws.GetSelectedProcess(GetSelectedProcessArg)
                If O_CheckRetError(GetSelectedProcessR.retval, GetSelectedProcessR.ErrClass, GetSelectedProcessR.ErrNum, $"GetSelectedProcess() O_GetSelectedProcess CNC.OSAI_OPEN", szMsg) Then
                    Throw New NcException(szMsg)
                End If
                ' ProcNum arrives unsigned and is converted with UnsignedToShort.
                ProcessId = UnsignedToShort(GetSelectedProcessR.ProcNum)
                Return True

            Catch ex As ServiceModel.CommunicationException
                'ignoro e reitero per i 3 tentativi
                If nCount < MAXRET Then Continue For
                Throw New NcException(ex.Message)
            End Try
        Next

    End Function

    ''' <summary>
    ''' Reads the part-program lines of the selected process and returns only PPLine2 through Line.
    ''' </summary>
    Public Overrides Function O_GetActiveLineProgram(ByRef Line As String) As Boolean
        Dim szMsg As String = ""
        Dim GetPartProgramLinesR As GetPartProgramLinesR
        Dim GetPartProgramLinesArg As New GetPartProgramLines
        Dim ProcessID As Short
        For nCount As Integer = 1 To MAXRET
            Try
                ' The selected process is asked again on each attempt, and that call runs its own
                ' retry loop.
                O_GetSelectedProcess(ProcessID)
                GetPartProgramLinesArg.ProcNum = ProcessID
                GetPartProgramLinesR = OPENws.GetPartProgramLines(GetPartProgramLinesArg)
                If O_CheckRetError(GetPartProgramLinesR.retval, GetPartProgramLinesR.ErrClass, GetPartProgramLinesR.ErrNum, $"GetPartProgramLines() O_GetActiveLineProgram CNC.OSAI_OPEN", szMsg) Then
                    Throw New NcException(szMsg)
                End If

                Line = GetPartProgramLinesR.PPLine2
                Return True

            Catch ex As ServiceModel.CommunicationException
                'ignoro e reitero per i 3 tentativi
                If nCount < MAXRET Then Continue For
                Throw New NcException(ex.Message)
            End Try
        Next

    End Function

    ''' <summary>
    ''' Fills AxisTable and AxisIdTable, in slot order, with the axes owned by ProcessId from a
    ''' 64-slot axis list. Both arrays are filled from index 0 and must be large enough for every
    ''' matching axis, up to 64. Entries past the last match keep their previous content.
    ''' </summary>
    Public Overrides Function O_GetAxisTab(ByVal ProcessId As Short, ByRef AxisTable() As Char, ByRef AxisIdTable() As Short) As Boolean
        Dim szMsg As String = ""
        Dim Slot As Integer
        Dim Index As Integer
        Dim GetAxesInfo3R As GetAxesInfo3R
        Dim GetAxesInfo3Arg As New GetAxesInfo3
        For nCount As Integer = 1 To MAXRET
            Try

                ' Requests all 64 axis slots, which the loop below reads as slots 0 to 63.
                GetAxesInfo3Arg.AxesNum = 64
                GetAxesInfo3R = OPENws.GetAxesInfo3(GetAxesInfo3Arg)
                If O_CheckRetError(GetAxesInfo3R.retval, GetAxesInfo3R.ErrClass, GetAxesInfo3R.ErrNum, $"GetAxesInfo3() O_RW_Word CNC.OSAI_OPEN", szMsg) Then
                    Throw New NcException(szMsg)
                End If

                For Slot = 0 To 63

                    ' Names are character codes. Codes 97 to 122 are the lowercase letters a to z,
                    ' and 83 is 'S'; all of these are skipped. For example, slot 0 named 88 ('X')
                    ' and owned by ProcessId gives AxisTable(0) = 'X' and AxisIdTable(0) = 1.
                    If GetAxesInfo3R.AxOwnerList(Slot) = ProcessId AndAlso ((GetAxesInfo3R.AxNameList(Slot) < 97 Or GetAxesInfo3R.AxNameList(Slot) > 122) And Not GetAxesInfo3R.AxNameList(Slot) = 83) Then
                        AxisTable(Index) = Chr(GetAxesInfo3R.AxNameList(Slot))
                        ' Axis ids are slot numbers counted from 1.
                        AxisIdTable(Index) = (Slot + 1)
                        Index += 1
                    End If
                Next

                Return True

            Catch ex As ServiceModel.CommunicationException
                'ignoro e reitero per i 3 tentativi
                If nCount < MAXRET Then Continue For
                Throw New NcException(ex.Message)
            End Try
        Next

    End Function

    ''' <summary>
    ''' Returns the GetInfo block that GetNcInfo1 reports for the selected process.
    ''' </summary>
    Public Overloads Overrides Function O_GetNcInfo1(ByRef NcInfo As GETINFO1DATA) As Boolean
        Dim szMsg As String = ""
        Dim GetNcInfo1R As GetNcInfo1R
        Dim GetNcInfo1Arg As New GetNcInfo1
        Dim ProcessID As Short
        For nCount As Integer = 1 To MAXRET
            Try
                O_GetSelectedProcess(ProcessID)
                GetNcInfo1Arg.ProcNum = ProcessID
                GetNcInfo1R = OPENws.GetNcInfo1(GetNcInfo1Arg)
                If O_CheckRetError(GetNcInfo1R.retval, GetNcInfo1R.ErrClass, GetNcInfo1R.ErrNum, $"GetNcInfo1() O_GetNcInfo1 CNC.OSAI_OPEN", szMsg) Then
                    Throw New NcException(szMsg)
                End If
                NcInfo = GetNcInfo1R.GetInfo
                Return True

            Catch ex As ServiceModel.CommunicationException
                'ignoro e reitero per i 3 tentativi
                If nCount < MAXRET Then Continue For
                Throw New NcException(ex.Message)
            End Try
        Next

    End Function

    ''' <summary>
    ''' Returns the current error message of the selected process. The emergency and anomaly readers
    ''' below follow the same steps.
    ''' </summary>
    Public Overloads Overrides Function O_ReadCurrentErrorMsg(ByRef CurrMsgError As MSGERROR) As Boolean
        Dim szMsg As String = ""
        Dim ReadCurrentErrorMsgR As ReadCurrentErrorMsgR
        Dim ReadCurrentErrorMsgArg As New ReadCurrentErrorMsg
        Dim ProcessID As Short
        For nCount As Integer = 1 To MAXRET
            Try
                O_GetSelectedProcess(ProcessID)
                ReadCurrentErrorMsgArg.Process = ProcessID
                ReadCurrentErrorMsgR = OPENws.ReadCurrentErrorMsg(ReadCurrentErrorMsgArg)
                If O_CheckRetError(ReadCurrentErrorMsgR.retval, ReadCurrentErrorMsgR.ErrClass, ReadCurrentErrorMsgR.ErrNum, $"ReadCurrentErrorMsg() O_ReadCurrentErrorMsg CNC.OSAI_OPEN", szMsg) Then
                    Throw New NcException(szMsg)
                End If
                CurrMsgError = ReadCurrentErrorMsgR.Data
                Return True

            Catch ex As ServiceModel.CommunicationException
                'ignoro e reitero per i 3 tentativi
                If nCount < MAXRET Then Continue For
                Throw New NcException(ex.Message)
            End Try
        Next

    End Function

    ''' <summary>
    ''' Returns the current emergency message of the selected process as the MSGEMERGENCY block.
    ''' </summary>
    Public Overloads Overrides Function O_ReadCurrentEmergMsg(ByRef CurrMsgEmerg As MSGEMERGENCY) As Boolean
        Dim szMsg As String = ""
        Dim ReadCurrentEmergMsgR As ReadCurrentEmergMsgR
        Dim ReadCurrentEmergMsgArg As New ReadCurrentEmergMsg
        Dim ProcessID As Short
        For nCount As Integer = 1 To MAXRET
            Try
                O_GetSelectedProcess(ProcessID)
                ReadCurrentEmergMsgArg.Process = ProcessID
                ReadCurrentEmergMsgR = OPENws.ReadCurrentEmergMsg(ReadCurrentEmergMsgArg)
                If O_CheckRetError(ReadCurrentEmergMsgR.retval, ReadCurrentEmergMsgR.ErrClass, ReadCurrentEmergMsgR.ErrNum, $"ReadCurrentEmergMsg() O_ReadCurrentEmergMsg CNC.OSAI_OPEN", szMsg) Then
                    Throw New NcException(szMsg)
                End If
                CurrMsgEmerg = ReadCurrentEmergMsgR.Data
                Return True

            Catch ex As ServiceModel.CommunicationException
                'ignoro e reitero per i 3 tentativi
                If nCount < MAXRET Then Continue For
                Throw New NcException(ex.Message)
            End Try
        Next

    End Function

    ''' <summary>
    ''' Returns the Data block of ReadCurrentAnomalyMsg as the MSGANOMALY value.
    ''' </summary>
    Public Overloads Overrides Function O_ReadCurrentAnomalyMsg(ByRef CurrMsgAnomaly As MSGANOMALY) As Boolean
        Dim szMsg As String = ""
        Dim ReadCurrentAnomalyMsgR As ReadCurrentAnomalyMsgR
        Dim ReadCurrentAnomalyMsgArg As New ReadCurrentAnomalyMsg
        Dim ProcessID As Short
        For nCount As Integer = 1 To MAXRET
            Try
                O_GetSelectedProcess(ProcessID)
                ReadCurrentAnomalyMsgR = OPENws.ReadCurrentAnomalyMsg(ReadCurrentAnomalyMsgArg)
                If O_CheckRetError(ReadCurrentAnomalyMsgR.retval, ReadCurrentAnomalyMsgR.ErrClass, ReadCurrentAnomalyMsgR.ErrNum, $"ReadCurrentAnomalyMsg() O_ReadCurrentAnomalyMsg CNC.OSAI_OPEN", szMsg) Then
                    Throw New NcException(szMsg)
                End If
                CurrMsgAnomaly = ReadCurrentAnomalyMsgR.Data
                Return True

            Catch ex As ServiceModel.CommunicationException
                'ignoro e reitero per i 3 tentativi
                If nCount < MAXRET Then Continue For
                Throw New NcException(ex.Message)
            End Try
        Next

    End Function

    ''' <summary>
    ''' Reads positions for the selected process, with tipoPos sent as Select and AxisName set to
    ''' "0".
    ''' </summary>
    Public Overloads Overrides Function getAllAxisPos(ByVal tipoPos As Short, ByRef AxisPos() As GETINTDATA) As Boolean
        Dim szMsg As String = ""
        Dim getAxesPositionR As GetAxesPositionR
        Dim getAxesPositionArg As New GetAxesPosition
        Dim ProcessID As Short
        For nCount As Integer = 1 To MAXRET
            Try
                O_GetSelectedProcess(ProcessID)
                getAxesPositionArg.ProcNum = ProcessID

                'Nome asse
                getAxesPositionArg.AxisName = "0"
                ' NumAxis comes from the length of the caller's array. That array only sets the
                ' count, because AxisPos is then replaced by the returned IntPos array.
                getAxesPositionArg.NumAxis = AxisPos.Length
                getAxesPositionArg.Select = tipoPos

                getAxesPositionR = OPENws.GetAxesPosition(getAxesPositionArg)
                If O_CheckRetError(getAxesPositionR.retval, getAxesPositionR.ErrClass, getAxesPositionR.ErrNum, $"GetAxesPosition() getAllAxisPos CNC.OSAI_OPEN", szMsg) Then
                    Throw New NcException(szMsg)
                End If

                AxisPos = getAxesPositionR.IntPos

                Return True

            Catch ex As ServiceModel.CommunicationException
                'ignoro e reitero per i 3 tentativi
                If nCount < MAXRET Then Continue For
                Throw New NcException(ex.Message)
            End Try
        Next

    End Function

    ''' <summary>
    ''' Returns the GetGCode array for the process passed as Processo. GCodeCurr is replaced by the
    ''' array the service returns, so its earlier size does not matter.
    ''' </summary>
    Overloads Overrides Function getPathGCodeMod(ByVal Processo As Integer, ByRef GCodeCurr() As UShort) As Boolean
        Dim szMsg As String = ""
        Dim getGCodeR As GetGCodeR
        Dim getGCodeArg As New GetGCode
        Dim ProcessID As UShort
        For nCount As Integer = 1 To MAXRET
            Try
                O_GetSelectedProcess(ProcessID)
                ' The request uses the Processo argument converted to UShort.
                getGCodeArg.ProcNum = CType(Processo, UShort)

                getGCodeR = OPENws.GetGCode(getGCodeArg)
                If O_CheckRetError(getGCodeR.retval, getGCodeR.ErrClass, getGCodeR.ErrNum, $"ReadCurrentGCodes() O_ReadCurrentGCodes CNC.OSAI_OPEN", szMsg) Then
                    Throw New NcException(szMsg)
                End If

                GCodeCurr = getGCodeR.GCode

                Return True

            Catch ex As ServiceModel.CommunicationException
                'ignoro e reitero per i 3 tentativi
                If nCount < MAXRET Then Continue For
                Throw New NcException(ex.Message)
            End Try
        Next

    End Function

End Class
End Namespace

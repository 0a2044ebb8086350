' Connects the program's CNC abstraction to a Sinumerik Operate controller through the Operate
' services DataSvc, DrivesSvc and AlarmSvc. Each access builds a text address and hands Item
' objects to the single DataSvc instance, retrying at once whenever it reports busy. Addresses are
' PLC areas (MB/MW/MD, EB/EW/ED, AB/AW/AD), data blocks (DBn.DBB/DBW/DBD/DBX) or NC paths such as
' /Channel/.... The S_RW_ helpers turn any other failure into a False result, while the bulk
' readers (static data, axes, tools, G-codes) raise NcException instead. The constructor must run
' first, since it creates the services and subscribes AlarmList, which keeps the latest alarm
' array for getCncAlarm.
Imports System.IO
Imports Siemens.Sinumerik.Operate.Services

Namespace CNC

    Public Class SIEMENS
        Inherits CNC

        ''' <summary>
        ''' The one DataSvc instance behind every read and write in this class; it is created in the
        ''' constructor, so no S_RW_ call or bulk read works before that.
        ''' </summary>
        Private m_DataSvcRW As DataSvc
        Private m_DriveSVC As DrivesSvc
        Private m_AlarmService As AlarmSvc
        ''' <summary>
        ''' Handle returned by Subscribe; AlarmList compares each incoming guid against it and
        ''' ignores callbacks that carry any other value.
        ''' </summary>
        Private m_AlarmGuid As Guid
        ''' <summary>
        ''' Latest alarm array handed over by AlarmList; it stays Nothing until the first matching
        ''' callback, and getCncAlarm returns this same reference.
        ''' </summary>
        Private currAlarms As Alarm()
        ''' <summary>
        ''' Item array reused by GetStaticData, getAllAxisPos, getAllUtData and getPathGCodeMod;
        ''' each replaces it with a new array before reading, so its contents belong to whichever of
        ''' them ran last.
        ''' </summary>
        Private itemRead As Item()
        Private itemWrite As Item

        ''' <summary>
        ''' One axis entry as filled by getAllAxisPos: the two positions come from 32-bit values,
        ''' Speed and Load from per-axis PLC tables.
        ''' </summary>
        Structure AxData
            Public Load As Single
            Public PosAct As Single
            Public PosTgt As Single
            Public Speed As Single
        End Structure

        ''' <summary>
        ''' Tool tables copied out by getAllUtData; elencoUtMem has numUt entries, every other array
        ''' has numVal entries.
        ''' </summary>
        Structure UtData
            Public elencoUtMem As UInt16()
            Public tabUt_UT As UInt16()
            Public tabIdFamUt As UInt16()
            Public tabFamUt As UInt16()
            Public tabTipoVitaRes As Byte()
            Public tabVitaRes As UInt32()
        End Structure

        Public Overrides Property Licenza As Integer
            Get
                Dim Value As Int32() = {0}
                ' MemType 255 is not one of the MEM_S_ codes, so S_RW_Integer builds DB255.DBD120,
                ' and the one-element array adds no :[n] suffix. The result flag is not checked,
                ' so a failed read returns the initial 0.
                S_RW_Integer(False, 255, 120, Value)
                Return Value(0)
            End Get
            Set(ByVal value As Integer)
                Dim valReg As Int32() = {value}
                ' Writes one double word to the same DB255.DBD120 address the getter reads; the
                ' returned flag is discarded, so the setter gives no sign of failure.
                S_RW_Integer(True, 255, 120, valReg)
            End Set
        End Property
        Public Overrides Property LicenzaScaduta As Boolean
            Get
                Dim Value As Boolean
                ' Goes through the DB branch of S_RW_Boolean, which reads bit DB255.DBX92.5
                ' directly; if the read fails, Value keeps its default False.
                S_RW_Boolean(False, 255, 92, 5, Value)
                Return Value
            End Get
            Set(ByVal value As Boolean)
                ' Writes the single bit DB255.DBX92.5 directly, without the read-modify-write used
                ' for merker, input and output bytes.
                S_RW_Boolean(True, 255, 92, 5, value)
            End Set
        End Property

        ' Create the DataSvc instance properly
        Public Sub New()
            _Type = CNC.NcType.SIEMENS
            ' Only FileNotFoundException is turned into NcException here; any other exception from
            ' the service constructors or from Subscribe reaches the caller unchanged.
            Try
                m_DataSvcRW = New DataSvc()
                m_DriveSVC = New DrivesSvc
                m_AlarmService = New AlarmSvc("eng")
                ' Subscribe needs the AlarmSvc created just above. From here on AlarmList may be
                ' called with alarm updates, and the returned guid lets it recognise its own
                ' subscription.
                m_AlarmGuid = m_AlarmService.Subscribe(AddressOf AlarmList)
            Catch exFile As FileNotFoundException
                Throw New NcException("ERR SINUMERIK HMI Control must be run over Sinumerik Operate CNC.SIEMENS")
            End Try

        End Sub

        Public Overrides Sub Connect(Optional ByRef szStatus As String = "")
            Try
                ' Only the flag changes; no call goes to DataSvc, which is already usable once the
                ' constructor has run.
                _bConnected = True
            Catch ex As Exception
                Throw New NcException("ERR Connect CNC.SIEMENS", ex)
            End Try
        End Sub

        Public Overrides Sub Disconnect(Optional ByRef szStatus As String = "")
            Try
                ' Clears the flag only; the services and the alarm subscription created in the
                ' constructor are left untouched.
                _bConnected = False
            Catch ex As Exception
                Throw New NcException("ERR Disconnect CNC.SIEMENS", ex)
            End Try
        End Sub

        ' This method is in the background thread.
        ' Be sure to wrap all DataSvc calls in try/catch for DataSvcException
        Public Overrides Sub GetStaticData()
            ' The reads run once: bStaticDataReaded is set only at the end of the Try, so any
            ' exception leaves it False and the next call repeats every read.
            If bStaticDataReaded Then Exit Sub
            Try


                'INI READ PLC DATA
                ' First read some data from the PLC.
                itemRead = New Item(2) {}
                ' DB255.DBW0, DBW8 and DBW12 become _Matricola, _Teste and _Magazzini in that
                ' order, so the order of itemRead decides which value lands where.
                itemRead(0) = New Item("DB255.DBW0")
                itemRead(1) = New Item("DB255.DBW8")
                itemRead(2) = New Item("DB255.DBW12")
                ' The three words arrive in one request. Unlike the S_RW_ helpers, this call has
                ' no busy retry loop, so the exceptions caught at the end become NcException.
                m_DataSvcRW.Read(itemRead)

                'Marix string
                _Matricola = CType(itemRead(0).Value, Int32)
                'Teste
                _Teste = CType(itemRead(1).Value, Int32)

                'Read Magazzini.
                _Magazzini = CType(itemRead(2).Value, Int32)

                itemRead = New Item(0) {}
                ' Reads 20 bytes as one item; the loop below copies only the first _Magazzini of
                ' them, so _Magazzini 3 keeps bytes 40, 41 and 42. _Magazzini 0 gives an empty
                ' array and no copies.
                itemRead(0) = New Item("DB254.DBB40:[20]")

                m_DataSvcRW.Read(itemRead)

                ReDim _ManineMagazzino(_Magazzini - 1)
                For Cont As Int32 = 0 To _Magazzini - 1
                    _ManineMagazzino(Cont) = CType(itemRead(0).Value(Cont), Int32)
                Next


                'Max Cariche'
                itemRead = New Item(0) {}
                ' Three consecutive bytes, DB253.DBB19 to DBB21, are read as one array.
                itemRead(0) = New Item("DB253.DBB19:[3]")

                m_DataSvcRW.Read(itemRead)

                ' Bytes 0 and 1 are paired by ByteToWord, byte 2 is paired with 0, and
                ' WordsToInteger joins the two words into the stored count.
                _MagazziniConAttrezzaggioAutomatico = WordsToInteger(ByteToWord(CType(itemRead(0).Value(0), Byte), CType(itemRead(0).Value(1), Byte)), ByteToWord(CType(itemRead(0).Value(2), Byte), 0))

                'READ DB_NC DATA
                '
                'Max utensili gestibili
                itemRead = New Item(0) {}
                ' NC machine data rather than a PLC address; its value becomes the tool capacity.
                itemRead(0) = New Item("/NC/_N_NC_TEA_ACX/$MN_MM_NUM_TOOL")

                m_DataSvcRW.Read(itemRead)

                _MaxUtensiliGestibili = CType(itemRead(0).Value, Int32)
                ' Not read from the controller: every call stores the same 32000.
                _MaxIdUtensile = 32000

                itemRead = New Item(0) {}
                itemRead(0) = New Item("DB254.DBB390")

                m_DataSvcRW.Read(itemRead)


                ' Keeps only values from 1 to 100 and falls back to 1 otherwise: 50 gives 50,
                ' while 0 or 150 both give 1. And evaluates both comparisons, which makes no
                ' difference here.
                If itemRead(0).Value > 0 And itemRead(0).Value <= 100 Then
                    _ZoomSpeed = CType(itemRead(0).Value, Int32)
                Else
                    _ZoomSpeed = 1
                End If

                ' Reached only after every read above has succeeded.
                bStaticDataReaded = True
            Catch ex As InfrastructureException
                Throw New NcException("ERR GetStaticData CNC.SIEMENS InfrastructureException", ex)

            Catch ex As DataSvcException
                Throw New NcException("ERR GetStaticData CNC.SIEMENS DataSvcException", ex)
            End Try
        End Sub

        ''' <summary>
        ''' Reads the current block text of one channel. Path 0 and Path 1 both address u1, and Path
        ''' 2 becomes actBlock[u2,1]. Busy reports are retried with no delay or limit, and any other
        ''' exception propagates, so the function returns True whenever it returns.
        ''' </summary>
        Public Overridable Function S_GetActiveLineProgram(ByVal Path As System.Int32, ByRef Line As String) As Boolean

            While True
                Try
                    Dim lineItems(0) As Item

                    If Path = 0 Then
                        lineItems(0) = New Item("/Channel/ProgramInfo/actBlock[u1,1]")
                    Else
                        lineItems(0) = New Item("/Channel/ProgramInfo/actBlock[u" & Path & ",1]")
                    End If

                    m_DataSvcRW.Read(lineItems)

                    Line = CType(lineItems(0).Value, String)

                Catch ex As DataSvcBusyException
                    Continue While
                End Try

                Exit While
            End While
            Return True

        End Function

        ''' <summary>
        ''' Reads or writes one address given as text, retrying busy reports. Any other exception,
        ''' including a failed cast of the read value, gives False, and after a failed read Value is
        ''' left as passed in.
        ''' </summary>
        Public Overloads Function S_RW_Boolean(ByVal bWrite As Boolean, ByVal ItemPath As String, ByRef Value As Boolean) As Boolean
            Try
                If bWrite Then
                    Dim itemW As New Item(ItemPath)
                    itemW.Value = Value
                    While True
                        Try
                            m_DataSvcRW.Write(itemW)
                        Catch exDSBE As DataSvcBusyException
                            Continue While
                        End Try
                        Exit While
                    End While

                Else
                    Dim itemR As New Item(ItemPath)
                    While True
                        Try
                            m_DataSvcRW.Read(itemR)
                        Catch exDSBE As DataSvcBusyException
                            Continue While
                        End Try
                        Exit While
                    End While

                    Value = CType(itemR.Value, Boolean)
                End If
            Catch ex As Exception
                Return False
            End Try

            Return True
        End Function


        ''' <summary>
        ''' Bit access by area code: merker, input and output bits go through S_RW_Byte on the whole
        ''' byte, and any other MemType uses the DBX path built below.
        ''' </summary>
        Public Overloads Function S_RW_Boolean(ByVal bWrite As Boolean, ByVal MemType As System.Int32, ByVal MemoryIndex As System.Int32, ByVal BitIndex As Int32, ByRef Value As Boolean) As Boolean
            Dim itemPath As String

            Dim dataItem As Item

            Dim byteBuffer() As Byte = {0}

            ' The DB bit address is built for every MemType, but it is used only when MemType is
            ' not MEM_S_M, MEM_S_E or MEM_S_A.
            itemPath = "DB" & MemType.ToString & ".DBX" & MemoryIndex.ToString & "." & BitIndex.ToString

            If bWrite Then
                Try
                    If MemType = MEM_S_M Then    'MERKER
                        If Not S_RW_Byte(False, MEM_S_M, MemoryIndex, byteBuffer) Then Return False
                        ' The whole byte is read, one bit is changed, and the byte is written
                        ' back. The other seven bits are rewritten with the values read a moment
                        ' earlier; a failed read writes nothing. BitIndex is expected in 0 to 7.
                        ' For BitIndex 3 the mask is 2^3 = 8, which Or sets and And Not clears.
                        If Value Then byteBuffer(0) = byteBuffer(0) Or Math.Pow(2, BitIndex) Else byteBuffer(0) = byteBuffer(0) And Not CLng(Math.Pow(2, BitIndex))
                        If Not S_RW_Byte(True, MEM_S_M, MemoryIndex, byteBuffer) Then Return False
                    ElseIf MemType = MEM_S_E Then     'INPUT
                        ' Input and output bytes follow the same read, change one bit, write back
                        ' sequence as merkers; only the area code passed to S_RW_Byte differs.
                        If Not S_RW_Byte(False, MEM_S_E, MemoryIndex, byteBuffer) Then Return False
                        If Value Then byteBuffer(0) = byteBuffer(0) Or Math.Pow(2, BitIndex) Else byteBuffer(0) = byteBuffer(0) And Not CLng(Math.Pow(2, BitIndex))
                        If Not S_RW_Byte(True, MEM_S_E, MemoryIndex, byteBuffer) Then Return False
                    ElseIf MemType = MEM_S_A Then     'OUTPUT
                        If Not S_RW_Byte(False, MEM_S_A, MemoryIndex, byteBuffer) Then Return False
                        If Value Then byteBuffer(0) = byteBuffer(0) Or Math.Pow(2, BitIndex) Else byteBuffer(0) = byteBuffer(0) And Not CLng(Math.Pow(2, BitIndex))
                        If Not S_RW_Byte(True, MEM_S_A, MemoryIndex, byteBuffer) Then Return False

                    Else
                        ' A DB bit is written directly as a Boolean item, so no neighbouring bits
                        ' are read or rewritten.
                        dataItem = New Item(itemPath)

                        dataItem.Value = Value

                        While True
                            Try
                                m_DataSvcRW.Write(dataItem)
                            Catch exDSBE As DataSvcBusyException
                                Continue While
                            End Try

                            Exit While
                        End While
                    End If

                Catch exDS1 As DataSvcException
                    Return False
                Catch ex As Exception
                    Return False
                End Try
            Else
                Try
                    dataItem = New Item(itemPath)

                    If MemType = MEM_S_M Then    'MERKER
                        If Not S_RW_Byte(False, MEM_S_M, MemoryIndex, byteBuffer) Then Return False
                        ' The bit counts as set when masking keeps the mask itself: byte 12 with
                        ' BitIndex 3 gives 12 And 8 = 8, which equals the mask, so True; with
                        ' BitIndex 0 it gives 0, so False.
                        Value = (byteBuffer(0) And (Math.Pow(2, BitIndex))) = Math.Pow(2, BitIndex)

                    ElseIf MemType = MEM_S_E Then     'INPUT
                        If Not S_RW_Byte(False, MEM_S_E, MemoryIndex, byteBuffer) Then Return False
                        Value = (byteBuffer(0) And (Math.Pow(2, BitIndex))) = Math.Pow(2, BitIndex)

                    ElseIf MemType = MEM_S_A Then     'OUTPUT
                        If Not S_RW_Byte(False, MEM_S_A, MemoryIndex, byteBuffer) Then Return False
                        Value = (byteBuffer(0) And (Math.Pow(2, BitIndex))) = Math.Pow(2, BitIndex)

                    Else
                        While True
                            Try
                                m_DataSvcRW.Read(dataItem)
                            Catch exDSBE As DataSvcBusyException
                                Continue While
                            End Try

                            Exit While
                        End While

                        ' An address outside the merker, input and output areas comes back as a
                        ' Boolean read straight from DBn.DBXm.b.
                        Value = CType(dataItem.Value, Boolean)
                    End If
                Catch exDS1 As DataSvcException
                    Return False
                Catch ex As Exception
                    Return False
                End Try
            End If
            Return True

        End Function
        ''' <summary>
        ''' MemType MEM_S_M (-1) addresses merker bytes (MB), MEM_S_E (-3) inputs (EB) and MEM_S_A
        ''' (-4) outputs (AB). Any other value is taken as a data block number. The Word, Short, DWord,
        ''' Integer and Real variants use the same mapping with W or D widths.
        ''' </summary>
        Public Overloads Function S_RW_Byte(ByVal bWrite As Boolean, ByVal MemType As System.Int32, ByVal MemoryIndex As System.Int32, ByRef Value() As Byte) As Boolean
            ' Value is passed ByRef as an array; its length alone decides how many bytes are read
            ' or written.
            Dim itemPath As String
            Dim dataItem As Item
            If MemType = MEM_S_M Then    'MERKER
                itemPath = "MB" & MemoryIndex.ToString
            ElseIf MemType = MEM_S_E Then     'INPUT
                itemPath = "EB" & MemoryIndex.ToString
            ElseIf MemType = MEM_S_A Then     'OUTPUT
                itemPath = "AB" & MemoryIndex.ToString
            Else
                itemPath = "DB" & MemType.ToString & ".DBB" & MemoryIndex.ToString
            End If

            ' Length decides the request form: one element gives a plain address, and longer
            ' arrays append :[n], so a 4-byte array at DB10, index 2 becomes DB10.DBB2:[4]. A
            ' zero-length array keeps the plain address yet takes the array branches below with no
            ' elements.
            If Value.Length > 1 Then
                itemPath = itemPath & ":[" & Value.Length.ToString & "]"
            End If
            If bWrite Then

                Try

                    dataItem = New Item(itemPath)

                    If Value.Length = 1 Then
                        ' A single byte is written as the bare value; several go as an Object
                        ' array whose order matches Value.
                        dataItem.Value = Value(0)
                    Else
                        Dim i As Int32
                        ' New Object(Length - 1) {} gives exactly Length slots, because VB array
                        ' bounds are upper indexes.
                        dataItem.Value = New Object(Value.Length - 1) {}
                        For i = 0 To Value.Length - 1
                            dataItem.Value(i) = Value(i)
                        Next
                    End If

                    ' DataSvcBusyException repeats the write at once, with no wait and no retry
                    ' limit, so the call returns only after an outcome other than busy.
                    While True
                        Try
                            m_DataSvcRW.Write(dataItem)
                        Catch exDSBE As DataSvcBusyException
                            Continue While
                        End Try

                        Exit While
                    End While


                Catch exDS1 As DataSvcException
                    Return False
                Catch ex As Exception
                    ' A DataSvcException, like any other, gives False. Every S_RW_ method in this
                    ' class follows this same pattern.
                    Return False
                End Try
            Else

                Try
                    dataItem = New Item(itemPath)

                    While True
                        Try
                            m_DataSvcRW.Read(dataItem)
                        Catch exDSBE As DataSvcBusyException
                            Continue While
                        End Try

                        Exit While
                    End While


                    ' Value is filled in place, so the caller's array length fixes how many
                    ' elements come back; a cast that fails partway through leaves the earlier
                    ' elements already overwritten and returns False.
                    If Value.Length = 1 Then
                        Value(0) = CType(dataItem.Value, Byte)
                    Else
                        Dim i As Int32
                        For i = 0 To Value.Length - 1
                            Value(i) = CType(dataItem.Value(i), Byte)
                        Next
                    End If

                Catch exDS1 As DataSvcException
                    Return False
                Catch ex As Exception
                    Return False
                End Try
            End If
            Return True
        End Function

        ''' <summary>
        ''' Same flow as S_RW_Byte with word addresses (MW, EW, AW, DBW); read values are cast to
        ''' UInt16.
        ''' </summary>
        Public Overloads Function S_RW_Word(ByVal bWrite As Boolean, ByVal MemType As System.Int32, ByVal MemoryIndex As System.Int32, ByRef Value() As UInt16) As Boolean
            Dim itemPath As String
            Dim dataItem As Item
            If MemType = MEM_S_M Then    'MERKER
                itemPath = "MW" & MemoryIndex.ToString
            ElseIf MemType = MEM_S_E Then     'INPUT
                itemPath = "EW" & MemoryIndex.ToString
            ElseIf MemType = MEM_S_A Then     'OUTPUT
                itemPath = "AW" & MemoryIndex.ToString
            Else
                itemPath = "DB" & MemType.ToString & ".DBW" & MemoryIndex.ToString
            End If

            ' For a 3-word array at DB20, index 10 the address becomes DB20.DBW10:[3]; MemoryIndex
            ' is inserted as given, not scaled by the word size.
            If Value.Length > 1 Then
                itemPath = itemPath & ":[" & Value.Length.ToString & "]"
            End If
            If bWrite Then

                Try

                    dataItem = New Item(itemPath)

                    If Value.Length = 1 Then
                        dataItem.Value = Value(0)
                    Else
                        Dim i As Int32
                        dataItem.Value = New Object(Value.Length - 1) {}
                        For i = 0 To Value.Length - 1
                            dataItem.Value(i) = Value(i)
                        Next
                    End If


                    While True
                        Try
                            m_DataSvcRW.Write(dataItem)
                        Catch exDSBE As DataSvcBusyException
                            Continue While
                        End Try

                        Exit While
                    End While


                Catch exDS1 As DataSvcException
                    Return False
                Catch ex As Exception
                    Return False
                End Try
            Else

                Try
                    dataItem = New Item(itemPath)

                    While True
                        Try
                            m_DataSvcRW.Read(dataItem)
                        Catch exDSBE As DataSvcBusyException
                            Continue While
                        End Try

                        Exit While
                    End While

                    If Value.Length = 1 Then
                        Value(0) = CType(dataItem.Value, UInt16)
                    Else
                        Dim i As Int32
                        For i = 0 To Value.Length - 1
                            Value(i) = CType(dataItem.Value(i), UInt16)
                        Next
                    End If

                Catch exDS1 As DataSvcException
                    Return False
                Catch ex As Exception
                    Return False
                End Try
            End If
            Return True
        End Function

        ''' <summary>
        ''' Uses the same word addresses as S_RW_Word, so Word and Short calls on one index reach
        ''' the same data. Signed values pass through ShortToUnsigned on write, and the read value
        ''' is cast to UInt16 before UnsignedToShort.
        ''' </summary>
        Public Overloads Function S_RW_Short(ByVal bWrite As Boolean, ByVal MemType As System.Int32, ByVal MemoryIndex As System.Int32, ByRef Value() As Int16) As Boolean
            Dim itemPath As String
            Dim dataItem As Item
            If MemType = MEM_S_M Then    'MERKER
                itemPath = "MW" & MemoryIndex.ToString
            ElseIf MemType = MEM_S_E Then     'INPUT
                itemPath = "EW" & MemoryIndex.ToString
            ElseIf MemType = MEM_S_A Then     'OUTPUT
                itemPath = "AW" & MemoryIndex.ToString
            Else
                itemPath = "DB" & MemType.ToString & ".DBW" & MemoryIndex.ToString
            End If

            If Value.Length > 1 Then
                itemPath = itemPath & ":[" & Value.Length.ToString & "]"
            End If
            If bWrite Then

                Try

                    dataItem = New Item(itemPath)

                    If Value.Length = 1 Then
                        dataItem.Value = ShortToUnsigned(Value(0))
                    Else
                        Dim i As Int32
                        dataItem.Value = New Object(Value.Length - 1) {}
                        For i = 0 To Value.Length - 1
                            dataItem.Value(i) = ShortToUnsigned(Value(i))
                        Next
                    End If


                    While True
                        Try
                            m_DataSvcRW.Write(dataItem)
                        Catch exDSBE As DataSvcBusyException
                            Continue While
                        End Try

                        Exit While
                    End While


                Catch exDS1 As DataSvcException
                    Return False
                Catch ex As Exception
                    Return False
                End Try
            Else

                Try
                    dataItem = New Item(itemPath)

                    While True
                        Try
                            m_DataSvcRW.Read(dataItem)
                        Catch exDSBE As DataSvcBusyException
                            Continue While
                        End Try

                        Exit While
                    End While

                    If Value.Length = 1 Then
                        Value(0) = UnsignedToShort(CType(dataItem.Value, UInt16))
                    Else
                        Dim i As Int32
                        For i = 0 To Value.Length - 1
                            Value(i) = UnsignedToShort(CType(dataItem.Value(i), UInt16))
                        Next
                    End If

                Catch exDS1 As DataSvcException
                    Return False
                Catch ex As Exception
                    Return False
                End Try
            End If
            Return True
        End Function

        ''' <summary>
        ''' Double-word variant: MD, ED, AD or DBD addresses, with values written as given and cast
        ''' to UInt32 on read.
        ''' </summary>
        Public Overloads Function S_RW_DWord(ByVal bWrite As Boolean, ByVal MemType As System.Int32, ByVal MemoryIndex As System.Int32, ByRef Value() As System.UInt32) As Boolean
            Dim itemPath As String
            Dim dataItem As Item
            If MemType = MEM_S_M Then    'MERKER
                itemPath = "MD" & MemoryIndex.ToString
            ElseIf MemType = MEM_S_E Then     'INPUT
                itemPath = "ED" & MemoryIndex.ToString
            ElseIf MemType = MEM_S_A Then     'OUTPUT
                itemPath = "AD" & MemoryIndex.ToString
            Else
                itemPath = "DB" & MemType.ToString & ".DBD" & MemoryIndex.ToString
            End If

            If Value.Length > 1 Then
                itemPath = itemPath & ":[" & Value.Length.ToString & "]"
            End If
            If bWrite Then

                Try

                    dataItem = New Item(itemPath)

                    If Value.Length = 1 Then
                        dataItem.Value = Value(0)
                    Else
                        Dim i As Int32
                        dataItem.Value = New Object(Value.Length - 1) {}
                        For i = 0 To Value.Length - 1
                            dataItem.Value(i) = Value(i)
                        Next
                    End If


                    While True
                        Try
                            m_DataSvcRW.Write(dataItem)
                        Catch exDSBE As DataSvcBusyException
                            Continue While
                        End Try

                        Exit While
                    End While


                Catch exDS1 As DataSvcException
                    Return False
                Catch ex As Exception
                    Return False
                End Try
            Else

                Try
                    dataItem = New Item(itemPath)

                    While True
                        Try
                            m_DataSvcRW.Read(dataItem)
                        Catch exDSBE As DataSvcBusyException
                            Continue While
                        End Try

                        Exit While
                    End While

                    If Value.Length = 1 Then
                        Value(0) = CType(dataItem.Value, UInt32)
                    Else
                        Dim i As Int32
                        For i = 0 To Value.Length - 1
                            Value(i) = CType(dataItem.Value(i), UInt32)
                        Next
                    End If

                Catch exDS1 As DataSvcException
                    Return False
                Catch ex As Exception
                    Return False
                End Try
            End If
            Return True
        End Function
        ''' <summary>
        ''' Shares the double-word addresses of S_RW_DWord and S_RW_Real. Signed values go through
        ''' IntegerToUnsigned on write, and reads cast to UInt32 before UnsignedToInteger; the
        ''' Licenza property uses this method.
        ''' </summary>
        Public Overloads Function S_RW_Integer(ByVal bWrite As Boolean, ByVal MemType As System.Int32, ByVal MemoryIndex As System.Int32, ByRef Value() As Int32) As Boolean
            Dim itemPath As String
            Dim dataItem As Item
            If MemType = MEM_S_M Then    'MERKER
                itemPath = "MD" & MemoryIndex.ToString
            ElseIf MemType = MEM_S_E Then     'INPUT
                itemPath = "ED" & MemoryIndex.ToString
            ElseIf MemType = MEM_S_A Then     'OUTPUT
                itemPath = "AD" & MemoryIndex.ToString
            Else
                itemPath = "DB" & MemType.ToString & ".DBD" & MemoryIndex.ToString
            End If

            If Value.Length > 1 Then
                itemPath = itemPath & ":[" & Value.Length.ToString & "]"
            End If
            If bWrite Then

                Try

                    dataItem = New Item(itemPath)

                    If Value.Length = 1 Then
                        dataItem.Value = IntegerToUnsigned(Value(0))
                    Else
                        Dim i As Int32
                        dataItem.Value = New Object(Value.Length - 1) {}
                        For i = 0 To Value.Length - 1
                            dataItem.Value(i) = IntegerToUnsigned(Value(i))
                        Next
                    End If


                    While True
                        Try
                            m_DataSvcRW.Write(dataItem)
                        Catch exDSBE As DataSvcBusyException
                            Continue While
                        End Try

                        Exit While
                    End While


                Catch exDS1 As DataSvcException
                    Return False
                Catch ex As Exception
                    Return False
                End Try
            Else

                Try
                    dataItem = New Item(itemPath)

                    While True
                        Try
                            m_DataSvcRW.Read(dataItem)
                        Catch exDSBE As DataSvcBusyException
                            Continue While
                        End Try

                        Exit While
                    End While

                    If Value.Length = 1 Then
                        Value(0) = UnsignedToInteger(CType(dataItem.Value, UInt32))
                    Else
                        Dim i As Int32
                        For i = 0 To Value.Length - 1
                            Value(i) = UnsignedToInteger(CType(dataItem.Value(i), UInt32))
                        Next
                    End If

                Catch exDS1 As DataSvcException
                    Return False
                Catch ex As Exception
                    Return False
                End Try
            End If
            Return True

        End Function
        ''' <summary>
        ''' Moves a Single through the same 32-bit addresses: SingleToUInteger produces the value
        ''' written, and on read the raw item is cast to UInt32 and handed to UIntegerToSingle, the
        ''' same conversion getAllAxisPos applies to positions.
        ''' </summary>
        Public Overloads Function S_RW_Real(ByVal bWrite As Boolean, ByVal MemType As System.Int32, ByVal MemoryIndex As System.Int32, ByRef Value() As Single) As Boolean
            Dim itemPath As String
            Dim dataItem As Item
            If MemType = MEM_S_M Then    'MERKER
                itemPath = "MD" & MemoryIndex.ToString
            ElseIf MemType = MEM_S_E Then     'INPUT
                itemPath = "ED" & MemoryIndex.ToString
            ElseIf MemType = MEM_S_A Then     'OUTPUT
                itemPath = "AD" & MemoryIndex.ToString
            Else
                itemPath = "DB" & MemType.ToString & ".DBD" & MemoryIndex.ToString
            End If

            If Value.Length > 1 Then
                itemPath = itemPath & ":[" & Value.Length.ToString & "]"
            End If
            If bWrite Then

                Try

                    dataItem = New Item(itemPath)

                    If Value.Length = 1 Then

                        dataItem.Value = SingleToUInteger(Value(0))
                    Else
                        Dim i As Int32
                        dataItem.Value = New Object(Value.Length - 1) {}
                        For i = 0 To Value.Length - 1
                            dataItem.Value(i) = SingleToUInteger(Value(i))
                        Next
                    End If


                    While True
                        Try
                            m_DataSvcRW.Write(dataItem)
                        Catch exDSBE As DataSvcBusyException
                            Continue While
                        End Try

                        Exit While
                    End While


                Catch exDS1 As DataSvcException
                    Return False
                Catch ex As Exception
                    Return False
                End Try
            Else

                Try
                    dataItem = New Item(itemPath)

                    While True
                        Try
                            m_DataSvcRW.Read(dataItem)
                        Catch exDSBE As DataSvcBusyException
                            Continue While
                        End Try

                        Exit While
                    End While

                    If Value.Length = 1 Then
                        Value(0) = UIntegerToSingle(CType(dataItem.Value, UInt32))
                    Else
                        Dim i As Int32
                        For i = 0 To Value.Length - 1
                            Value(i) = UIntegerToSingle(CType(dataItem.Value(i), UInt32))
                        Next
                    End If

                Catch exDS1 As DataSvcException
                    Return False
                Catch ex As Exception
                    Return False
                End Try
            End If
            Return True

        End Function

        ''' <summary>
        ''' Reads or writes one NC R parameter of a channel. With the default nPath 1 and
        ''' MemoryIndex 5 the address is /channel/parameter/r[u1,5]; the Double goes through
        ''' unchanged, busy reports are retried and any other exception gives False.
        ''' </summary>
        Public Overloads Function S_RW_R_LReal(ByVal bWrite As Boolean, ByVal MemoryIndex As System.Int32, ByRef Value As Double, Optional ByVal nPath As System.Int32 = 1) As Boolean
            Dim itemPath As String = "/channel/parameter/r[u" & nPath.ToString & "," & MemoryIndex.ToString & "]"
            Dim dataItem As Item
            If bWrite Then

                Try
                    dataItem = New Item(itemPath)

                    dataItem.Value = Value

                    While True
                        Try
                            m_DataSvcRW.Write(dataItem)
                        Catch exDSBE As DataSvcBusyException
                            Continue While
                        End Try

                        Exit While
                    End While
                Catch exDS1 As DataSvcException
                    Return False
                Catch ex As Exception
                    Return False
                End Try
            Else

                Try
                    dataItem = New Item(itemPath)
                    While True
                        Try
                            m_DataSvcRW.Read(dataItem)
                        Catch exDSBE As DataSvcBusyException
                            Continue While
                        End Try

                        Exit While
                    End While

                    Value = CType(dataItem.Value, Double)

                Catch exDS1 As DataSvcException
                    Return False
                Catch ex As Exception
                    Return False
                End Try
            End If

            Return True
        End Function


        ''' <summary>
        ''' Fetches all four tables in one Read call, so positions, speeds and loads come from the
        ''' same request. Busy reports repeat the read, and other DataSvc errors become NcException.
        ''' </summary>
        Public Function getAllAxisPos() As AxData()
            'DB254.DBW140 AXSPEED
            'DB254.DBB180 LOAD

            itemRead = New Item(3) {}
            itemRead(0) = New Item("DB241.DBD0:[16]") 'ACTPOS[1,i]
            itemRead(1) = New Item("DB254.DBW140:[20]") 'SPEED
            itemRead(2) = New Item("DB254.DBB180:[20]") 'LOAD
            itemRead(3) = New Item("/Channel/MachineAxis/toolBaseDistToGo[u1,1, 16]") 'toolBaseDistToGo

            While True
                Try
                    m_DataSvcRW.Read(itemRead)
                Catch exDSBE As DataSvcBusyException
                    Continue While
                Catch ex As DataSvcException
                    Throw New NcException("ERR GetStaticData CNC.SIEMENS DataSvcException", ex)
                End Try
                Exit While
            End While

            ' Twenty entries are returned: indexes 0 to 15 get both positions, while 16 to 19 keep
            ' PosAct and PosTgt at 0 and receive only Speed and Load from the 20-element tables.
            Dim Data(19) As AxData

            For i As Int32 = 0 To 15
                ' Each double word is cast to UInt32 and converted by UIntegerToSingle, matching
                ' S_RW_Real; toolBaseDistToGo values go through Convert.ToSingle as delivered.
                Data(i).PosAct = UIntegerToSingle(CType(itemRead(0).Value(i), UInt32))
                Data(i).PosTgt = Convert.ToSingle(itemRead(3).Value(i))
            Next
            For Cont As Int32 = 0 To 19
                Data(Cont).Speed = CSng(itemRead(1).Value(Cont))
                Data(Cont).Load = CSng(itemRead(2).Value(Cont))
            Next

            Return Data
        End Function

        ''' <summary>
        ''' numVal sets the element count of the five DB253 items and numUt that of the DB254 item,
        ''' so numVal 10 turns the second address into DB253.DBW2500:[10]. Busy reports are retried,
        ''' and other DataSvc errors become NcException.
        ''' </summary>
        Public Function getAllUtData(ByVal numVal As Int16, ByVal numUt As Int16) As UtData
            itemRead = New Item(5) {}

            itemRead(0) = New Item("DB254.DBW280:[" & numUt & "]") 'tabUt_UT
            itemRead(1) = New Item("DB253.DBW2500:[" & numVal & "]") 'tabIdUt_UT
            itemRead(2) = New Item("DB253.DBW2900:[" & numVal & "]") 'tabIdFamUt
            itemRead(3) = New Item("DB253.DBW100:[" & numVal & "]") 'tabFamUt
            itemRead(4) = New Item("DB253.DBB1900:[" & numVal & "]") 'tabTipoVitaRes
            itemRead(5) = New Item("DB253.DBD4300:[" & numVal & "]") 'tabVitaRes
            While True
                Try
                    m_DataSvcRW.Read(itemRead)
                Catch exDSBE As DataSvcBusyException
                    Continue While
                Catch ex As DataSvcException
                    Throw New NcException("ERR GetStaticData CNC.SIEMENS DataSvcException", ex)
                End Try
                Exit While
            End While

            Dim Data As UtData
            ' Dim x(n - 1) gives n elements, so each array matches the count used in its address;
            ' a count of 0 yields an empty array, and the matching loop does not run.
            Dim elencoUtMem(numUt - 1) As UInt16
            Dim tabUt_UT(numVal - 1) As UInt16
            Dim tabIdFamUt(numVal - 1) As UInt16
            Dim tabFamUt(numVal - 1) As UInt16
            Dim tabTipoVitaRes(numVal - 1) As Byte
            Dim tabVitaRes(numVal - 1) As UInt32

            For Cont As Int32 = 0 To numUt - 1
                ' Going by the assignments: the first item, DB254.DBW280, fills elencoUtMem, and
                ' the second, DB253.DBW2500, fills tabUt_UT.
                elencoUtMem(Cont) = CType(itemRead(0).Value(Cont), UInt16)
            Next

            For Cont As Int32 = 0 To numVal - 1
                tabUt_UT(Cont) = CType(itemRead(1).Value(Cont), UInt16)
                tabIdFamUt(Cont) = CType(itemRead(2).Value(Cont), UInt16)
                tabFamUt(Cont) = CType(itemRead(3).Value(Cont), UInt16)
                tabTipoVitaRes(Cont) = CType(itemRead(4).Value(Cont), Byte)
                tabVitaRes(Cont) = CType(itemRead(5).Value(Cont), UInt32)
            Next

            Data.elencoUtMem = elencoUtMem
            Data.tabUt_UT = tabUt_UT
            Data.tabFamUt = tabFamUt
            Data.tabIdFamUt = tabIdFamUt
            Data.tabTipoVitaRes = tabTipoVitaRes
            Data.tabVitaRes = tabVitaRes

            ' Data is a Structure returned by value, but its fields are array references, so the
            ' caller receives the arrays built here.
            Return Data
        End Function

        ''' <summary>
        ''' Reads 64 modal G-code entries per channel, for channels 1 to maxProc, in one request and
        ''' stores them as strings in GCodeCurr(channel - 1, entry). The caller must supply an array
        ''' already sized at least (maxProc - 1, 63), because it is not redimensioned here. Returns
        ''' True or throws NcException.
        ''' </summary>
        Public Function getPathGCodeMod(ByVal maxProc As Integer, ByRef GCodeCurr(,) As String) As Boolean

            Dim NUM_GCODE_MODALI As Int16 = 64

            itemRead = New Item(maxProc - 1) {}

            For Cont As Integer = 0 To maxProc - 1
                ' For maxProc 2 this builds ncFktAct[u1,1,#64] and ncFktAct[u2,1,#64]; Cont + 1
                ' turns the zero-based index into the channel number.
                itemRead(Cont) = New Item("/Channel/SelectedFunctions/ncFktAct[u" & (Cont + 1) & ",1,#" & NUM_GCODE_MODALI & "]") 'Gcode Modali
            Next

            While True
                Try
                    m_DataSvcRW.Read(itemRead)
                Catch exDSBE As DataSvcBusyException
                    Continue While
                Catch ex As DataSvcException
                    Throw New NcException("ERR GetStaticData CNC.SIEMENS DataSvcException", ex)

                End Try
                Exit While
            End While

            For i As Int32 = 0 To NUM_GCODE_MODALI - 1
                For VocePath As Integer = 0 To maxProc - 1
                    GCodeCurr(VocePath, i) = CType(itemRead(VocePath).Value(i), String)
                Next
            Next
            Return True
        End Function

        ''' <summary>
        ''' Callback registered through Subscribe in the constructor. Only updates whose guid
        ''' matches m_AlarmGuid are kept, and each one replaces the whole array reference rather
        ''' than merging into it.
        ''' </summary>
        Public Sub AlarmList(ByVal guid As Guid, ByVal alarms As Alarm())
            If m_AlarmGuid.Equals(guid) Then
                ' This code may be executed on a thread pool thread.
                currAlarms = alarms
            End If
        End Sub
        ''' <summary>
        ''' Returns the array stored by the last matching callback, or Nothing before any has
        ''' arrived; the same instance is handed out, not a copy.
        ''' </summary>
        Public Function getCncAlarm() As Alarm()
            Return currAlarms
        End Function

    End Class

End Namespace

Imports CndexLinkDotNet.Cndex
Imports CncLib.OPENcontrol

Namespace CNC

    ''' <summary>
    ''' Classe NC OSAI
    ''' </summary>
    Public Class OSAI
        Inherits CNC

#Region "VARIABILI"
        ''' <summary>
        ''' _UserSession is filled by OpenSession_C and passed to every later call. _ErrClass and
        ''' _ErrNum are overwritten by each call, so they only describe the most recent one.
        ''' </summary>
        Protected _szRemoteName As String
        Protected _UserSession As Short
        Protected _ErrClass As Integer
        Protected _ErrNum As Integer

        Friend Cndex As CndexLinkDotNet.Cndex

        Private nReturn As Short

        Protected Const ERRORE As Integer = 0

        Private nLicenzaTmp As Integer
        Private bLicenzaScadutaTmp As Boolean
#End Region 'VARIABILI

#Region "PROPRIETA'"
        Public Overrides Property Licenza As Integer
            Get
                Return nLicenzaTmp
            End Get
            Set(value As Integer)
                nLicenzaTmp = value
            End Set
        End Property

        Public Overrides Property LicenzaScaduta As Boolean
            Get
                Return bLicenzaScadutaTmp
            End Get
            Set(value As Boolean)
                bLicenzaScadutaTmp = value
            End Set
        End Property
#End Region 'PROPRIETA'

#Region "ENUM"
        ' ***************** Memorie OSAI
        Public Enum MemTypeWord As Integer
            I_CODE = 0 ' WORD  BYTE   Input from electrical cabinet
            O_CODE = 1  ' WORD  BYTE   Output to electrical cabinet
            MW_CODE = 20 ' WORD  Unsigned  BYTE  User general purpose memory
            GW_CODE = 21 ' WORD  Unsigned  BYTE  User memory for global variables within
            ' a program
            SW_CODE = 22 ' WORD  Unsigned  BYTE  Memory for modals
            PW_CODE = 62 ' WORD  UNSIGNED  BYTE  User persistent variable memory
            UW_CODE = 63 ' WORD  UNSIGNED  BYTE  User memory for variables within a
            ' program
        End Enum

        Public Enum MemTypeDouble As Integer
            MD_CODE = 40  ' Double "long integer" (32 ), thousandths
            GD_CODE = 41 ' Double "long integer" (32 ), thousandths  User
            ' memory for global variables within a program
            SD_CODE = 42 ' Double "long integer" (32 ), thousandths  Memory
            ' for modals
            PD_CODE = 43 ' Double "long integer" (32 ), thousandths  User
            ' persistent variable memory
            UD_CODE = 44 ' Double "long integer" (32 ), thousandths  User
            ' memory for variables within a program
            L_CODE = 145
        End Enum

        Public Enum MemTypeText As Integer
            LS_CODE = 18   '  Msg and Soft Key Text
            AA_CODE = 28   '  Synchro area text  Synchro area text (plc
            A_CODE = 45   '  Text  General purpose text
            SC_CODE = 50   '  Alphanumeric memory
            SYMO_A_CODE = 102  '  User Alphanumeric Memory
        End Enum
#End Region 'ENUM

#Region "COSTRUTTORE"
        ''' <summary>
        ''' Costruttore connessione attraverso CndexRemoteName (Es \\127.0.0.1\CNC)
        ''' (nel caso si utilizzi un software di connessione tipo Connectivity Pack)
        ''' </summary>
        ''' <param name="szRemoteName"></param>
        ''' <remarks></remarks>
        Public Sub New(ByRef szRemoteName As String)
            ' Me.New() runs first, so the remote name is added to _Descrizione once it is stored.
            Me.New()

            Try
                Cndex = New CndexLinkDotNet.Cndex
            Catch ex As Exception
                ' If creation fails, the error is shown in a message box and passed on as an
                ' NcException, so no object is left without its library.
                MsgBox(ex.Message)
                Throw New NcException(ex.Message, ex)
            End Try

            _szRemoteName = szRemoteName
            _Descrizione &= _szRemoteName
        End Sub

        ''' <summary>
        ''' Costruttore connessione attraverso Ethernet
        ''' (nel caso si utilizzi la connessione ethernet diretta 
        ''' o su rete alla CNC OSAI tramite il Dll interno CndexLinkDotNet.dll)
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' This overload creates no Cndex instance; Connect creates it when none is there.
            _Type = NcType.OSAI_CNDEX
            _Descrizione = "NC OSAI" & ControlChars.NewLine
            _Descrizione &= "RemoteName: " & _szRemoteName
        End Sub

#End Region 'COSTRUTTORE

#Region "METODI PRIVATI"
#End Region 'METODI PRIVATI

#Region "METODI PUBBLICI"

#Region "CONNESSIONE DISCONNESSIONE"
        ''' <summary>
        ''' Connessione
        ''' </summary>
        ''' <param name="szStatus"> </param>
        ''' <remarks></remarks>
        Public Overrides Sub Connect(Optional ByRef szStatus As String = "")
            Dim nReturn As Short
            Dim nBootPhase As Short
            Dim szError As String = ""
            Dim nData(0) As Short

            '----------------------
            ' Connessione
            '---------------------
            If Cndex Is Nothing Then Cndex = New CndexLinkDotNet.Cndex
            nReturn = _
                Cndex.OpenSession_C(_szRemoteName, _UserSession, _ErrClass, _ErrNum)
            ' When the session cannot be opened, this throws before any boot check, and
            ' _bConnected is left as it was.
            If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("OpenSession_C({0},{1}) Connect CNC.OSAI", _szRemoteName, _UserSession), szError) Then
                Throw New NcException(szError)
            End If

            '--------------------
            ' VERIFICA AVVIO
            '--------------------
            ' NEL MANUALE E' RIPORTATO NULLA_0: The control is booting
            ' INIZIALIZED_1 
            ' CNC_READY_2
            ' CNC_FAULT_3
            ' CNC_SIMUL_4

            nReturn = _
                Cndex.BootPhaseEnquiry_C(_UserSession, nBootPhase, _ErrClass, _ErrNum)
            If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("BootPhaseEnquiry_C({0},{1}) Connect CNC.OSAI", _UserSession, nBootPhase), szError) Then
                _bConnected = False
                Cndex.CloseSession_C(_UserSession, _ErrClass, _ErrNum)
                Throw New NcException(szError)
            Else
                ' Only boot phase 4 leads to a connection. Every other phase throws with
                ' _bConnected set to False.
                If nBootPhase = 4 Then
                    Dim nNumSer As Integer

                    Dim dTimeStart As Date
                    dTimeStart = Now

                    ' This polls every 500 ms until the serial-number word becomes nonzero. The
                    ' loop ends only through Exit Do, and a read error closes the session and
                    ' throws out of Connect from inside it.
                    Do
                        ' The word polled here is the same one GetStaticData later reads as
                        ' _Matricola: 3187 for ElsManager/ToolManager, 3403 for ToolTable.
                        Try
                            Select Case Config.Settings.h.MemoryMapping
                                Case Config.Settings.MemoryMapping.ElsManager, Config.Settings.MemoryMapping.ToolManager
                                    'PER IL RECORD 1 - dalla OB510 - associato per la LOCA aggiornata 25/01/2010
                                    nReturn = CShort(O_RW_Short(False, MemTypeWord.MW_CODE, 3187, nData))
                                Case Config.Settings.MemoryMapping.ToolTable
                                    '3403 Record contenente il numero matricola della LOCA
                                    nReturn = CShort(O_RW_Short(False, MemTypeWord.MW_CODE, 3403, nData))
                            End Select
                        Catch ex As NcException
                            Cndex.CloseSession_C(_UserSession, _ErrClass, _ErrNum)
                            Throw
                        End Try

                        ' nData starts at zero and is reused on every pass, so a mapping with no
                        ' matching Case keeps reading 0.
                        nNumSer = nData(0)

                        If nNumSer > 0 Then
                            ' There is a further 500 ms wait after the serial number appears,
                            ' before the session is marked connected.
                            System.Threading.Thread.Sleep(500)

                            Exit Do
                        End If

                        ' After the timeout, Retry restarts the 30-second window. Cancel leaves
                        ' the loop without a serial number.
                        If (Now - dTimeStart).Seconds > 30 Then
                            Dim nMSGBOX As MsgBoxResult = MsgBox("Matricola non inizializzata in 30 secondi: Verificare CYVELIA o PLC", MsgBoxStyle.RetryCancel Or MsgBoxStyle.Exclamation)

                            If nMSGBOX = MsgBoxResult.Cancel Then 'Annulla
                                Exit Do
                            ElseIf nMSGBOX = MsgBoxResult.Retry Then 'Riprova
                                dTimeStart = Now
                            End If
                        End If

                        System.Threading.Thread.Sleep(500)
                    Loop Until False

                    ' Both a found serial number and a Cancel reach this point, so the session
                    ' counts as connected either way.
                    _bConnected = True
                Else
                    _bConnected = False
                    Cndex.CloseSession_C(_UserSession, _ErrClass, _ErrNum)
                    Throw New NcException("ERR BootPhase NOT OK CNC.OSAI")
                End If
            End If
        End Sub

        ''' <summary>
        ''' Disconnessione
        ''' </summary>
        ''' <param name="szStatus"> </param>
        ''' <remarks></remarks>
        Public Overrides Sub Disconnect(Optional ByRef szStatus As String = "")
            Dim nReturn As Short
            Dim szError As String = ""

            '----------------------
            ' Disconnessione
            '---------------------
            nReturn = Cndex.CloseSession_C(_UserSession, _ErrClass, _ErrNum)
            If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("CloseSession_C({0}) Disconnect CNC.OSAI", _UserSession), szError) Then
                _bConnected = False
                Throw New NcException(szError)
            End If

            ' The flag goes to False on both success and failure, and a failure also throws.
            _bConnected = False
            Return
        End Sub

#End Region 'CONNESSIONE DISCONNESSIONE

#Region "METODI"
        ''' <summary>
        ''' Caricamentio dati statici
        ''' </summary>
        ''' <remarks></remarks>
        Public Overrides Sub GetStaticData()
            Dim nData(0) As Short

            ' The reads below run once. After bStaticDataReaded is set, later calls return without
            ' touching the controller unless something clears the flag.
            If Not bStaticDataReaded Then
                Select Case Config.Settings.h.MemoryMapping
                    Case Config.Settings.MemoryMapping.ElsManager, Config.Settings.MemoryMapping.ToolManager
                        'Leggo il numero matricola che è fisso e non utile ad identificare una LOCA inserita nel tool manager
                        nReturn = Cndex.ReadVarWord_C(_UserSession, MemTypeWord.MW_CODE, 0, 3187, 1, nData, _ErrClass, _ErrNum)
                        ' These reads do not throw. Each field is taken only when the call returns
                        ' nonzero, so a failed read leaves the previous value in place.
                        If nReturn <> 0 Then _
                          _Matricola = nData(0)

                        'Numero di teste
                        nReturn = Cndex.ReadVarWord_C(_UserSession, MemTypeWord.MW_CODE, 0, 3161, 1, nData, _ErrClass, _ErrNum)
                        If nReturn <> 0 Then _
                          _Teste = nData(0)

                        'Numero di magazzini
                        nReturn = Cndex.ReadVarWord_C(_UserSession, MemTypeWord.MW_CODE, 0, 3163, 1, nData, _ErrClass, _ErrNum)
                        ' _Magazzini sizes _ManineMagazzino just below. A value of 0 gives an
                        ' empty array and no loop passes.
                        If nReturn <> 0 Then _
                          _Magazzini = nData(0)

                        'Dimensiono l'array di magazzini con gli heads assegnati
                        ReDim _ManineMagazzino(_Magazzini - 1)

                        'Per ogni magazzino leggo i numeri delle teste assegnate
                        'Visto che i valori letti finora, a seconda del software/OB510 standard o customizzato, non sono più corretti
                        'ho modificato questi valori con quelli corretti in base all'analisi di diversi clienti e diverse configurazioni.

                        '(IMPORTANTE!!! QUI IL GLOBALE ARRAY DEI MAGAZZINI E' UNO E NON IN FUNZIONE DEI CANALI: MATRICE DI APPOGGIO IN --> co8ncTool.SetToolMagArrays)
                        For i As Integer = 1 To _Magazzini
                            'Limito a 8 i records dei pot escludendo da qua gli altri record non collegati ai pot: al momento non ho verificato
                            If i <= 8 Then
                                ' Magazines 1 to 8 read words 3164 to 3171. From magazine 9 on,
                                ' the words start at 3188, so magazine 9 reads word 3188 and
                                ' magazine 10 reads 3189.
                                nReturn = Cndex.ReadVarWord_C(_UserSession, MemTypeWord.MW_CODE, 0, 3164 + (i - 1), 1, nData, _ErrClass, _ErrNum)
                                If nReturn <> 0 Then _
                                   _ManineMagazzino(i - 1) = nData(0)
                            Else
                                '3188 ... : aggiungiamo al read i pots degli altri gruppi
                                nReturn = Cndex.ReadVarWord_C(_UserSession, MemTypeWord.MW_CODE, 0, 3188 + (i - 9), 1, nData, _ErrClass, _ErrNum)
                                If nReturn <> 0 Then _
                                 _ManineMagazzino(i - 1) = nData(0)
                            End If
                        Next

                    ' In this layout two magazines share one word from 5520 on. Byte 0 goes to the
                    ' even array index and byte 1 to the odd one.
                    Case Config.Settings.MemoryMapping.ToolTable

                        'Definisce se il numero di magazzini è pari
                        Dim bMagazziniPari As Boolean

                        'Leggo il numero matricola che è fisso e non utile ad identificare una LOCA inserita nel tool manager
                        nReturn = Cndex.ReadVarWord_C(_UserSession, MemTypeWord.MW_CODE, 0, 3403, 1, nData, _ErrClass, _ErrNum)
                        If nReturn <> 0 Then _
                          _Matricola = nData(0)

                        'Numero di teste
                        nReturn = Cndex.ReadVarWord_C(_UserSession, MemTypeWord.MW_CODE, 0, 3405, 1, nData, _ErrClass, _ErrNum)
                        If nReturn <> 0 Then _
                          _Teste = nData(0)

                        'Numero di magazzini
                        nReturn = Cndex.ReadVarWord_C(_UserSession, MemTypeWord.MW_CODE, 0, 3407, 1, nData, _ErrClass, _ErrNum)
                        If nReturn <> 0 Then _
                          _Magazzini = nData(0)

                        'Dimensiono l'array di magazzini con gli heads assegnati
                        ReDim _ManineMagazzino(_Magazzini - 1)

                        'Per ogni magazzino leggo i numeri delle teste assegnate
                        'Visto che i valori letti finora, a seconda del software/OB510 standard o customizzato, non sono più corretti
                        'ho modificato questi valori con quelli corretti in base all'analisi di diversi clienti e diverse configurazioni.

                        '(IMPORTANTE!!! QUI IL GLOBALE ARRAY DEI MAGAZZINI E' UNO E NON IN FUNZIONE DEI CANALI: MATRICE DI APPOGGIO IN --> co8ncTool.SetToolMagArrays)
                        Dim nLastGroupTemp As Integer
                        ' The word count is _Magazzini / 2 rounded up. 4 magazines read 5520 to
                        ' 5521 into indices 0 to 3. 5 magazines read 5520 to 5522, and the third
                        ' word fills only index 4.
                        If _Magazzini Mod 2 = 0 Then
                            bMagazziniPari = True
                            nLastGroupTemp = _Magazzini / 2
                        Else 'EsP E' DISPARI
                            nLastGroupTemp = Int(_Magazzini / 2) + 1
                        End If

                        For i As Integer = 1 To nLastGroupTemp
                            nReturn = Cndex.ReadVarWord_C(_UserSession, MemTypeWord.MW_CODE, 0, 5520 + (i - 1), 1, nData, _ErrClass, _ErrNum)
                            ' As above, a failed read leaves the two slots as they were.
                            If nReturn = 0 Then Continue For

                            'EsP5520 1 e 2 e così via..
                            _ManineMagazzino(i * 2 - 2) = ShortToByte(nData(0), 0)
                            ' With an odd count, byte 1 of the last word has no array slot and is
                            ' ignored. Writing it would go past the end of _ManineMagazzino.
                            If Not bMagazziniPari And i = nLastGroupTemp Then
                                'Solo se è l'ultimo e se non escluso con l'impostazione Main
                            Else
                                _ManineMagazzino(i * 2 - 1) = ShortToByte(nData(0), 1)
                            End If
                        Next

                End Select

                ' These limits are fixed here and not read from the controller.
                _MaxUtensiliGestibili = 300
                _MaxIdUtensile = 300

                'Leggo il valore di ZoomSpeed (valido solo tra 1 e 100)
                Select Case Config.Settings.h.MemoryMapping
                    ' Each mapping keeps ZoomSpeed in a different MW word: 3921, 5670 or 3425.
                    Case Config.Settings.MemoryMapping.ElsManager
                        O_RW_Short(False, MemTypeWord.MW_CODE, 3921, nData)
                    Case Config.Settings.MemoryMapping.ToolManager
                        O_RW_Short(False, MemTypeWord.MW_CODE, 5670, nData)
                    Case Config.Settings.MemoryMapping.ToolTable
                        O_RW_Short(False, MemTypeWord.MW_CODE, 3425, nData)
                End Select
                'Può essere buffered senza Problemi
                If nData(0) > 0 And nData(0) <= 100 Then
                    _ZoomSpeed = nData(0)
                Else
                    ' Values outside 1 to 100, including 0 and negatives, fall back to 1. For
                    ' example 150 becomes 1 and 75 stays 75.
                    _ZoomSpeed = 1
                End If


                'A Questo punto segno i dati registrati. Non dovrebbero cambiare in questa sessione
                bStaticDataReaded = True
            End If
        End Sub

#Region "OSAI R/W"
        ''' <summary>
        ''' Lettura o scrittura del Boolean
        ''' </summary>
        ''' <param name="bWrite"></param>
        ''' <param name="MemType"></param>
        ''' <param name="MemIndex"> Valore base 0 della Memoria</param>
        ''' <param name="MemBit">Posizione del Bit 0 a 31</param>
        ''' <param name="Value">Valore VB.net</param>
        ''' <returns></returns>
        ''' <remarks>Ex. canale.O_RW_Boolean(True, OSAI.MemTypeWord.MW_CODE, 2, 0, False)</remarks>
        Public Overridable Function O_RW_Boolean(ByVal bWrite As Boolean, ByVal MemType As MemTypeWord, ByVal MemIndex As Integer, ByVal MemBit As Integer, ByRef Value As Boolean) As Boolean
            Dim szError As String = String.Empty
            ' One word is always read first, even for a write. The other bits are then written
            ' back unchanged.
            Dim nData(0) As Short

            '---------------------
            ' Lettura o ScritturaByte
            '---------------------
            nReturn = Cndex.ReadVarWord_C(_UserSession, MemType, 0, MemIndex, nData.Length, nData, _ErrClass, _ErrNum)
            If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("ReadVarWord_C({0},{1},{2}) O_RW_Boolean CNC.OSAI", System.Enum.GetName(MemType.GetType, MemType), MemIndex, Value), szError) Then
                Throw New NcException(szError)
            End If

            If bWrite Then
                '------------------------
                ' Scrittura Byte
                '------------------------
                If Value Then ' TRUE
                    ' Example with MemBit 3: the mask is 8, and word 5 becomes 13 when set.
                    ' Clearing turns 13 back into 5. For bit 15 the mask 32768 is above
                    ' Short.MaxValue, and a plain CShort would overflow.
                    nData(0) = nData(0) Or UnsignedToShort(2 ^ MemBit)
                Else ' FALSE
                    nData(0) = nData(0) And Not UnsignedToShort(2 ^ MemBit)
                End If

                nReturn = Cndex.WriteVarWord_C(_UserSession, MemType, 0, MemIndex, nData.Length, nData, _ErrClass, _ErrNum)
                If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("WriteVarWord_C({0},{1},{2}) O_RW_Boolean CNC.OSAI", System.Enum.GetName(MemType.GetType, MemType), MemIndex, Value), szError) Then
                    Throw New NcException(szError)
                End If
            Else
                ' A bit counts as set only when the masked word equals the mask. For example word
                ' 10 with MemBit 3 gives True.
                If (nData(0) And 2 ^ MemBit) = 2 ^ MemBit Then
                    Value = 1
                Else
                    Value = 0
                End If
            End If

            ' The result converts to True. Every failure path throws NcException instead of
            ' returning False, as in the other O_RW_ methods.
            Return 1
        End Function

        ''' <summary>
        ''' Lettura o scrittura del Byte in WORD
        ''' </summary>
        ''' <param name="bWrite"></param>
        ''' <param name="MemType"></param>
        ''' <param name="MemIndex">Valore base 0 della Memoria</param>
        ''' <param name="MemOrderStart">Esimo Byte della cella</param>
        ''' <param name="Value">Valore VB.net</param>
        ''' <returns></returns>
        ''' <remarks>Ex. canale.O_RW_Byte(True, OSAI.MemTypeWord.MW_CODE, 2, 1, value)</remarks>
        Public Overridable Function O_RW_Byte(ByVal bWrite As Boolean, ByVal MemType As MemTypeWord, ByVal MemIndex As Integer, ByVal MemOrderStart As Integer, ByRef Value() As Byte) As Boolean
            Dim szError As String = String.Empty

            Dim bStartDispari, bEndDispari As Boolean
            Dim bStartData, bEndData As Byte

            ' MemOrderStart is the byte slot (0 or 1) inside word MemIndex where Value(0) goes.
            ' The write indexing below only works for those two values.
            bStartDispari = MemOrderStart <> 0
            ' The end is odd when the last used byte sits in slot 0 of the final word. Slot 1 of
            ' that word must then be preserved.
            bEndDispari = ((Value.Length + MemOrderStart) Mod 2) <> 0

            ' Word count is the byte slots rounded up to whole words. 3 bytes from slot 1 use 4
            ' slots, so 2 words. 2 bytes from slot 1 use 3 slots, which is also 2 words.
            Dim nData((Value.Length + MemOrderStart) \ 2 + (Value.Length + MemOrderStart) Mod 2 - 1) As Short

            If bWrite Then
                '-------------------------------
                ' SCRITTURA
                '-------------------------------
                If bStartDispari Then
                    '------------------------
                    ' Lettura inizio Byte
                    '------------------------
                    Dim nData0(0) As Short
                    ' When starting in slot 1, slot 0 of the first word is read and written back,
                    ' so bytes outside Value stay unchanged.
                    nReturn = Cndex.ReadVarWord_C(_UserSession, MemType, 0, MemIndex, nData0.Length, nData0, _ErrClass, _ErrNum)
                    If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("ReadVarWord_C({0},{1},{2}) O_RW_Byte CNC.OSAI", System.Enum.GetName(MemType.GetType, MemType), MemIndex, Value), szError) Then
                        Throw New NcException(szError)
                    End If
                    bStartData = ShortToByte(nData0(0), 0)
                End If

                If bEndDispari Then
                    '-------------------
                    ' Lettura fine byte
                    '-------------------
                    Dim nData0(0) As Short
                    ' When ending in slot 0, slot 1 of the last word (MemIndex + nData.Length - 1)
                    ' is read and written back.
                    nReturn = Cndex.ReadVarWord_C(_UserSession, MemType, 0, MemIndex + nData.Length - 1, nData0.Length, nData0, _ErrClass, _ErrNum)
                    If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("ReadVarWord_C({0},{1},{2}) O_RW_Byte CNC.OSAI", System.Enum.GetName(MemType.GetType, MemType), MemIndex, Value), szError) Then
                        Throw New NcException(szError)
                    End If
                    bEndData = ShortToByte(nData0(0), 1)
                End If

                For i = 0 To nData.Length - 1
                    Dim B1 As Byte
                    If i = 0 AndAlso bStartDispari Then
                        B1 = bStartData
                    Else
                        ' B1 fills the even byte offset i*2 and B2 the odd offset i*2+1, both
                        ' shifted by MemOrderStart. For 3 bytes from slot 1, word 0 gets (kept
                        ' byte, Value(0)) and word 1 gets (Value(1), Value(2)).
                        B1 = Value(i * 2 - MemOrderStart)
                    End If

                    Dim B2 As Byte
                    If i = nData.Length - 1 AndAlso bEndDispari Then
                        B2 = bEndData
                    Else
                        B2 = Value(i * 2 + 1 - MemOrderStart)
                    End If

                    ' All words are sent in one write starting at MemIndex, so the preserved edge
                    ' bytes must already be in place.
                    nData(i) = ByteToShort(B1, B2)
                Next

                nReturn = Cndex.WriteVarWord_C(_UserSession, MemType, 0, MemIndex, nData.Length, nData, _ErrClass, _ErrNum)
                If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("WriteVarWord_C({0},{1},{2}) O_RW_DWord CNC.OSAI", System.Enum.GetName(MemType.GetType, MemType), MemIndex, Value), szError) Then
                    Throw New NcException(szError)
                End If
            Else
                '------------------------------------
                ' LETTURA
                '------------------------------------
                nReturn = Cndex.ReadVarWord_C(_UserSession, MemType, 0, MemIndex, nData.Length, nData, _ErrClass, _ErrNum)
                If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("ReadVarWord_C({0},{1},{2}) O_RW_Byte CNC.OSAI", System.Enum.GetName(MemType.GetType, MemType), MemIndex, Value), szError) Then
                    Throw New NcException(szError)
                End If

                For i = 0 To Value.Length - 1
                    ' Byte i comes from word (i + MemOrderStart) \ 2, slot (i + MemOrderStart) Mod
                    ' 2. From slot 1, Value(0) is slot 1 of word 0 and Value(1) is slot 0 of word
                    ' 1.
                    Value(i) = ShortToByte(nData((i + MemOrderStart) \ 2), ((i + MemOrderStart) Mod 2))
                Next
            End If

            Return 1
        End Function

        ''' <summary>
        ''' Lettura o scrittura di valori Word
        ''' </summary>
        ''' <param name="bWrite"></param>
        ''' <param name="MemType"></param>
        ''' <param name="MemIndex">Valore base 0 della Memoria</param>
        ''' <param name="Value">Valore VB.net</param>
        ''' <returns></returns>
        ''' <remarks>Ex. canale.O_RW_Word(false, OSAI.MemTypeWord.MW_CODE, 2, value)</remarks>
        Public Overridable Function O_RW_Word(ByVal bWrite As Boolean, ByVal MemType As MemTypeWord, ByVal MemIndex As Integer, ByRef Value() As UInt16) As Boolean
            Dim szError As String = String.Empty
            ' The library moves words as Short arrays, so UInt16 values pass through this buffer
            ' one for one. Value.Length is the word count.
            Dim nData(Value.Length - 1) As Short

            If bWrite Then
                '-------------------------------
                ' SCRITTURA
                '-------------------------------
                For i = 0 To Value.Length - 1
                    ' Each UInt16 is mapped onto a Short with UnsignedToShort. A plain CShort
                    ' would overflow above 32767.
                    nData(i) = UnsignedToShort(Value(i))
                Next

                nReturn = Cndex.WriteVarWord_C(_UserSession, MemType, 0, MemIndex, Value.Length, nData, _ErrClass, _ErrNum)
                If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("WriteVarWord_C({0},{1},{2}) O_RW_Word CNC.OSAI", System.Enum.GetName(MemType.GetType, MemType), MemIndex, Value), szError) Then
                    Throw New NcException(szError)
                End If
            Else
                '------------------------------------
                ' LETTURA
                '------------------------------------
                nReturn = Cndex.ReadVarWord_C(_UserSession, MemType, 0, MemIndex, Value.Length, nData, _ErrClass, _ErrNum)
                If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("ReadVarWord_C({0},{1},{2}) O_RW_Word CNC.OSAI", System.Enum.GetName(MemType.GetType, MemType), MemIndex, Value), szError) Then
                    Throw New NcException(szError)
                End If

                For i = 0 To Value.Length - 1
                    ' The reverse mapping goes back through ShortToUnsigned, for the same reason.
                    Value(i) = ShortToUnsigned(nData(i))
                Next
            End If

            Return 1
        End Function

        ''' <summary>
        ''' Lettura o scrittura di valori Word
        ''' </summary>
        ''' <param name="bWrite"></param>
        ''' <param name="MemType"></param>
        ''' <param name="MemIndex">Valore base 0 della Memoria</param>
        ''' <param name="Value">Valore VB.net</param>
        ''' <returns></returns>
        ''' <remarks>Ex. canale.O_RW_Short(false, OSAI.MemTypeWord.MW_CODE, 2, value)</remarks>
        Public Overridable Function O_RW_Short(ByVal bWrite As Boolean, ByVal MemType As MemTypeWord, ByVal MemIndex As Integer, ByRef Value() As Short) As Boolean
            ' Value itself is the transfer buffer. A read fills it in place, and its length sets
            ' how many words move.
            Dim szError As String = String.Empty
            If bWrite Then
                '-------------------------------
                ' SCRITTURA
                '-------------------------------
                nReturn = Cndex.WriteVarWord_C(_UserSession, MemType, 0, MemIndex, Value.Length, Value, _ErrClass, _ErrNum)
                If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("WriteVarWord_C({0},{1},{2}) O_RW_Word CNC.OSAI", System.Enum.GetName(MemType.GetType, MemType), MemIndex, Value), szError) Then
                    Throw New NcException(szError)
                End If
            Else
                '------------------------------------
                ' LETTURA
                '------------------------------------
                nReturn = Cndex.ReadVarWord_C(_UserSession, MemType, 0, MemIndex, Value.Length, Value, _ErrClass, _ErrNum)
                If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("ReadVarWord_C({0},{1},{2}) O_RW_Word CNC.OSAI", System.Enum.GetName(MemType.GetType, MemType), MemIndex, Value), szError) Then
                    Throw New NcException(szError)
                End If
            End If

            Return 1
        End Function

        ''' <summary>
        ''' Lettura o scrittura di valori DWord
        ''' </summary>
        ''' <param name="bWrite"></param>
        ''' <param name="MemType"></param>
        ''' <param name="MemIndex">Valore base 0 della Memoria</param>
        ''' <param name="Value">Valore VB.net</param>
        ''' <returns></returns>
        ''' <remarks>Ex. canale.O_RW_DWord(false, OSAI.MemTypeWord.MW_CODE, 2, valuearray)</remarks>
        Public Overridable Function O_RW_DWord(ByVal bWrite As Boolean, ByVal MemType As MemTypeWord, ByVal MemIndex As Integer, ByRef Value() As UInt32) As Boolean
            Dim szError As String = String.Empty
            ' Each 32-bit value takes two consecutive words. 3 values at MemIndex 10 occupy words
            ' 10 to 15.
            Dim nData(Value.Length * 2 - 1) As Short

            If bWrite Then
                '-------------------------------
                ' SCRITTURA
                '-------------------------------
                For i = 0 To Value.Length - 1
                    ' Part 0 of each value goes to the even word and part 1 to the next one. A
                    ' read must pair them in the same order.
                    nData(i * 2) = DWordToShort(Value(i), 0)
                    nData(i * 2 + 1) = DWordToShort(Value(i), 1)
                Next

                nReturn = Cndex.WriteVarWord_C(_UserSession, MemType, 0, MemIndex, nData.Length, nData, _ErrClass, _ErrNum)
                If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("WriteVarWord_C({0},{1},{2}) O_RW_DWord CNC.OSAI", System.Enum.GetName(MemType.GetType, MemType), MemIndex, Value), szError) Then
                    Throw New NcException(szError)
                End If
            Else
                '------------------------------------
                ' LETTURA
                '------------------------------------
                nReturn = Cndex.ReadVarWord_C(_UserSession, MemType, 0, MemIndex, nData.Length, nData, _ErrClass, _ErrNum)
                If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("ReadVarWord_C({0},{1},{2}) O_RW_DWord CNC.OSAI", System.Enum.GetName(MemType.GetType, MemType), MemIndex, Value), szError) Then
                    Throw New NcException(szError)
                End If

                For i = 0 To Value.Length - 1
                    ' Word 2i and word 2i+1 are joined back into Value(i).
                    Value(i) = ShortsToDWord(nData(i * 2), nData(i * 2 + 1))
                Next
            End If

            Return 1
        End Function

        ''' <summary>
        ''' Lettura o scrittura di valori DWord con segno
        ''' </summary>
        ''' <param name="bWrite"></param>
        ''' <param name="MemType"></param>
        ''' <param name="MemIndex">Valore base 0 della Memoria</param>
        ''' <param name="Value">Valore VB.net</param>
        ''' <returns></returns>
        ''' <remarks>Ex. canale.O_RW_Integer(false, OSAI.MemTypeWord.MW_CODE, 2, valuearray)</remarks>
        Public Overridable Function O_RW_Integer(ByVal bWrite As Boolean, ByVal MemType As MemTypeWord, ByVal MemIndex As Integer, ByRef Value() As Int32) As Boolean
            Dim szError As String = String.Empty
            ' This uses the same two-words-per-value layout as O_RW_DWord, but with a signed
            ' split.
            Dim nData(Value.Length * 2 - 1) As Short

            If bWrite Then
                '-------------------------------
                ' SCRITTURA
                '-------------------------------
                For i = 0 To Value.Length - 1
                    nData(i * 2) = IntegerToShort(Value(i), 0)
                    nData(i * 2 + 1) = IntegerToShort(Value(i), 1)
                Next

                nReturn = Cndex.WriteVarWord_C(_UserSession, MemType, 0, MemIndex, nData.Length, nData, _ErrClass, _ErrNum)
                If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("WriteVarWord_C({0},{1},{2}) O_RW_DWord CNC.OSAI", System.Enum.GetName(MemType.GetType, MemType), MemIndex, Value), szError) Then
                    Throw New NcException(szError)
                End If
            Else
                '------------------------------------
                ' LETTURA
                '------------------------------------
                nReturn = Cndex.ReadVarWord_C(_UserSession, MemType, 0, MemIndex, nData.Length, nData, _ErrClass, _ErrNum)
                If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("ReadVarWord_C({0},{1},{2}) O_RW_DWord CNC.OSAI", System.Enum.GetName(MemType.GetType, MemType), MemIndex, Value), szError) Then
                    Throw New NcException(szError)
                End If

                For i = 0 To Value.Length - 1
                    Value(i) = ShortsToInteger(nData(i * 2), nData(i * 2 + 1))
                Next
            End If

            Return 1
        End Function

        ''' <summary>
        ''' Lettura o scrittura di valori Double
        ''' </summary>
        ''' <param name="bWrite"></param>
        ''' <param name="MemType"></param>
        ''' <param name="MemIndex">Valore base 0 della Memoria</param>
        ''' <param name="Value">Valore in millimetri VB.net</param>
        ''' <returns></returns>
        ''' <remarks>Ex. canale.O_RW_Double(False, OSAI.MemTypeDouble.MD_CODE, 1000, valore)</remarks>
        Public Overridable Function O_RW_Double(ByVal bWrite As Boolean, ByVal MemType As MemTypeDouble, ByVal MemIndex As Integer, ByRef Value() As Double) As Boolean
            ' Value.Length sets how many doubles move from MemIndex in the chosen double memory.
            Dim szError As String = String.Empty

            ' Impostandolo in millimetri è a milionesimi

            If bWrite Then
                '-------------------------------
                ' SCRITTURA
                '-------------------------------
                nReturn = Cndex.WriteVarDouble_C(_UserSession, MemType, 0, MemIndex, Value.Length, Value, _ErrClass, _ErrNum)
                If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("WriteVarDouble_C({0},{1},{2}) O_RW_Double CNC.OSAI", System.Enum.GetName(MemType.GetType, MemType), MemIndex, Value), szError) Then
                    Throw New NcException("ERR WriteVarDouble_C O_RW_Double CNC.OSAI")
                End If
            Else
                '------------------------------------
                ' LETTURA
                '------------------------------------
                nReturn = Cndex.ReadVarDouble_C(_UserSession, MemType, 0, MemIndex, Value.Length, Value, _ErrClass, _ErrNum)
                If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("ReadVarDouble_C({0},{1},{2}) O_RW_Double CNC.OSAI", System.Enum.GetName(MemType.GetType, MemType), MemIndex, Value), szError) Then
                    Throw New NcException("ERR ReadVarDouble_C O_RW_Double CNC.OSAI")
                End If
            End If

            Return 1
        End Function

        ''' <summary>
        ''' Lettura o scrittura di testo
        ''' </summary>
        ''' <param name="bWrite"></param>
        ''' <param name="MemType"></param>
        ''' <param name="MemIndex">Valore base 0 della Memoria</param>
        ''' <param name="MemLength">Valore < 256</param>
        ''' <param name="Value">Testo</param>
        ''' <returns></returns>
        ''' <remarks>Ex. canale.O_RW_Text(False, OSAI.MemTypeText.A_CODE, nRecord, 1, szValue)</remarks>
        Public Overridable Function O_RW_Text(ByVal bWrite As Boolean, ByVal MemType As MemTypeText, ByVal MemIndex As Integer, ByVal MemLength As Integer, ByRef Value As String) As Boolean
            Dim szError As String = String.Empty

            If bWrite Then
                '-------------------------------
                ' SCRITTURA
                '-------------------------------
                nReturn = Cndex.WriteVarText_C(_UserSession, MemType, 1, MemIndex, MemLength, Value, _ErrClass, _ErrNum)
                If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("WriteVarText_C({0},{1},{2}) O_RW_Text CNC.OSAI", System.Enum.GetName(MemType.GetType, MemType), MemIndex, Value), szError) Then
                    Throw New NcException("ERR WriteVarText_C O_RW_Text CNC.OSAI")
                End If
            Else
                '------------------------------------
                ' LETTURA
                '------------------------------------
                nReturn = Cndex.ReadVarText_C(_UserSession, MemType, 1, MemIndex, MemLength, Value, _ErrClass, _ErrNum)
                If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("ReadVarText_C({0},{1},{2}) O_RW_Text CNC.OSAI", System.Enum.GetName(MemType.GetType, MemType), MemIndex, Value), szError) Then
                    Throw New NcException("ERR ReadVarText_C O_RW_Text CNC.OSAI")
                End If
            End If

            Return 1
        End Function

        ''' <summary>
        ''' Lettura o scrittura degli offset utensile (non gestita)
        ''' </summary>
        ''' <param name="bWrite"></param>
        ''' <param name="ToolOffsetNumber"></param>
        ''' <param name="CutterRadius_Wear"></param>
        ''' <param name="CutterRadius_Geometry"></param>
        ''' <param name="ToolLenght_Wear"></param>
        ''' <param name="ToolLenght_Geometry"></param>
        ''' <returns></returns>
        ''' <remarks>ToolOffset sono espressi come variabile di default
        ''' Ex. Canale.O_RW_ToolOffset(FALSE, 1, value, value, value, value)</remarks>
        Public Overridable Function O_RW_ToolOffset(ByVal bWrite As Boolean, ByVal ToolOffsetNumber As Integer, ByRef CutterRadius_Wear As Double, ByRef CutterRadius_Geometry As Double, ByRef ToolLenght_Wear As Double, ByRef ToolLenght_Geometry As Double) As Boolean
            Return False
        End Function

        ''' <summary>
        ''' Lock / Unlock della tabella offset - Compensazioni
        ''' </summary>
        ''' <param name="Lock">True (lock della tabella) / False (unlock della tabella)</param>
        ''' <returns></returns>
        ''' <remarks>Ex. canale.O_LockOffsetTable(TRUE)</remarks>
        Public Overridable Function O_LockOffsetTable(ByVal Lock As Boolean) As Boolean
            Return False
        End Function
#End Region 'OSAI R/W

        ''' <summary>
        ''' Restituisce il channelId selezionato
        ''' </summary>
        ''' <param name="ProcessId">Estrazione diretta del ProcessId</param>
        ''' <returns></returns>
        ''' <remarks>Ex. canale.O_GetSelectedProcess(value)</remarks>
        Public Overridable Function O_GetSelectedProcess(ByRef ProcessId As Short) As Boolean
            Dim szError As String = String.Empty

            nReturn = Cndex.GetSelectedProcess_C(_UserSession, ProcessId, _ErrClass, _ErrNum)
            If O_CheckRetError(nReturn, _ErrClass, _ErrNum, "GetSelectedProcess_C O_GetSelectedProcess CNC.OSAI", szError) Then
                Throw New NcException("ERR GetSelectedProcess_C O_GetSelectedProcess CNC.OSAI")
            End If

            ' Failures throw, so the only value this returns is True.
            Return True
        End Function

        ''' <summary>
        ''' Estrae la linea dell'ActiveProgram in uso
        ''' </summary>
        ''' <param name="Line"></param>
        ''' <returns></returns>
        ''' <remarks>Ex. canale.O_GetActiveLineProgram(Line)</remarks>
        Public Overridable Function O_GetActiveLineProgram(ByRef Line As String) As Boolean
            Dim szError As String = String.Empty

            ' The Integer is passed ByRef to a Short parameter, so VB copies it in and copies the
            ' result back with a conversion.
            Dim l_ProcessId As Integer

            Dim szLine0 As String = ""
            Dim szLineCurr As String = ""
            Dim szLine2 As String = ""
            Dim szLine3 As String = ""
            Dim szLine4 As String = ""
            Dim szLine5 As String = ""
            Dim szLine6 As String = ""
            Dim szLine7 As String = ""

            ' ricavo il ProcessId
            Me.O_GetSelectedProcess(l_ProcessId)

            nReturn = Cndex.GetPartProgramLines_C(_UserSession, l_ProcessId, szLine0, szLineCurr, szLine2, szLine3, szLine4, szLine5, szLine6, szLine7, _ErrClass, _ErrNum)
            ' Line is assigned before the error check, so it is overwritten even when the call
            ' fails and an exception follows. Only the second of the eight returned lines is used.
            Line = szLineCurr

            If O_CheckRetError(nReturn, _ErrClass, _ErrNum, "GetPartProgramLines_C O_GetActiveLineProgram CNC.OSAI", szError) Then
                Throw New NcException("ERR GetPartProgramLines_C O_GetActiveLineProgram CNC.OSAI")
            End If

            Return True
        End Function

        ''' <summary>
        ''' Estrae nome degli assi e il loro index
        ''' </summary>
        ''' <param name="ProcessId"></param>
        ''' <param name="AxisTable"></param>
        ''' <param name="AxisIdTable"></param>
        ''' <returns></returns>
        ''' <remarks>Ex. canale.O_GetAxisTab(value, value, value)</remarks>
        Public Overridable Function O_GetAxisTab(ByVal ProcessId As Short, ByRef AxisTable() As Char, ByRef AxisIdTable() As Short) As Boolean
            Return True
        End Function

        ''' <summary>
        ''' Verifica la risposta dei comando e l'eventuale errore
        ''' </summary>
        ''' <param name="nReturn">Nr codice Errore</param>
        ''' <param name="ErrClass">Nr classe Errore</param>
        ''' <param name="ErrNum">Nr Errore Errore</param>
        ''' <param name="Position">Msg da inserire nel LOG file</param>
        ''' <returns></returns>
        ''' <remarks>Ex. canale.O_CheckRetError(nReturn,_ErrClass,_ErrNum,". FUNZIONE - CANALE - NC DEL PROGETTO .NET ")</remarks>
        Public Overridable Function O_CheckRetError(ByVal nReturn As Short, _
                                                    ByVal ErrClass As Long, _
                                                    ByVal ErrNum As Long, _
                                                    ByVal Position As String, _
                                                    Optional ByRef szReturn As String = "") As Boolean
            Dim szError As String = String.Empty
            Dim szDETAIL As String = String.Empty

            ' Nonzero from a Cndex call means success and 0 means failure, so this returns True
            ' only on an error. The detail is in ErrClass/ErrNum, and szReturn gets the full
            ' message.
            If nReturn = 0 Then
                Select Case ErrClass
                    Case 1                       'COM
                        szError = "COM error class"

                        Select Case ErrNum
                            Case -2147221164      'COM
                                szDETAIL = "REGDB_E_CLASSNOTREG"
                            Case -2147024891      'COM
                                szDETAIL = "E_ACCESSDENIED"
                            Case -2147023174      'COM
                                szDETAIL = "RPC_S_SERVER_UNAVAILABLE"
                            Case -2146959355      'COM
                                szDETAIL = "CO_E_SERVER_EXEC_FAILURE"
                            Case 524306            'COM
                                szDETAIL = "CO_S_NOTALLINTERFACES"
                        End Select

                        ' ErrNum is a Long, so Hex gives the 64-bit form for negative codes. For
                        ' example -2147221164 is shown as "0xFFFFFFFF80040154:
                        ' REGDB_E_CLASSNOTREG".
                        szDETAIL = "0x" & Hex(ErrNum) & ": " & szDETAIL

                    Case 2                       'SERVER
                        szError = "SERVER error class"

                        Select Case ErrNum
                            Case 1                'SERVER
                                szDETAIL = "Memory for dynamic allocations insufficient"
                            Case 2                'SERVER
                                szDETAIL = "Impossible to create synchronisation events"
                            Case 3                'SERVER
                                szDETAIL = "Session aborted and no longer usable"
                            Case 4                'SERVER
                                szDETAIL = "Session not open"
                            Case 5                'SERVER
                                szDETAIL = "Impossible to allocate a channel"
                            Case 6                'SERVER
                                szDETAIL = "Function of a non-existing process requested"
                            Case 7                'SERVER
                                szDETAIL = "Broadcasting command aborted"
                            Case 8                'SERVER
                                szDETAIL = "Buffer supplied by function in which the data supplied by the NC are copied is too small"
                            Case 9                'SERVER
                                szDETAIL = "Session already open"
                            Case 10               'SERVER
                                szDETAIL = "Broadcasting list invalid"
                            Case 11               'SERVER
                                szDETAIL = "Realtime command aborted"
                            Case 12               'SERVER
                                szDETAIL = "Function already active"
                            Case 13               'SERVER
                                szDETAIL = "Function not yet active"
                            Case 14               'SERVER
                                szDETAIL = "Reception thread ended"
                            Case 15               'SERVER
                                szDETAIL = "No reply to command received within allotted time"
                            Case 16               'SERVER
                                szDETAIL = "NC release to which you are connected is not compatible with communications with server"
                            Case 17               'SERVER
                                szDETAIL = "Cookie does not identify any communication session"
                            Case 18               'SERVER
                                szDETAIL = "Realtime thread cannot be created"
                            Case 19               'SERVER
                                szDETAIL = "No more sections available"
                            Case 20               'SERVER
                                szDETAIL = "Error in symbol acquisition"
                            Case 23               'SERVER
                                szDETAIL = "Internal object instance cannot be created"
                            Case 24               'SERVER
                                szDETAIL = "Broadcasting thread cannot be created"
                            Case 25               'SERVER
                                szDETAIL = "Function cannot be executed in the numerical control boot phase"
                            Case 26               'SERVER
                                szDETAIL = "Parameter wrong"
                            Case 27               'SERVER
                                szDETAIL = "Invalid buffer"
                            Case 29               'SERVER
                                szDETAIL = "Session identifier (UserSession) is invalid (session closed or never opened)"
                            Case 31               'SERVER
                                szDETAIL = "Session identifier is invalid (value out of range) or session has been closed automatically by Cndex server"
                        End Select

                        szDETAIL = ErrNum.ToString & ": " & szDETAIL

                    Case 3                       'NETBIOS
                        szError = "NETBIOS error class"

                        Select Case ErrNum
                            Case 1                'NETBIOS
                                szDETAIL = "Illegal buffer length"
                            Case 3                'NETBIOS
                                szDETAIL = "Illegal command"
                            Case 5                'NETBIOS
                                szDETAIL = "Command timed out"
                            Case 6                'NETBIOS
                                szDETAIL = "Message incomplete, issue another command"
                            Case 7                'NETBIOS
                                szDETAIL = "Illegal buffer address"
                            Case 8                'NETBIOS
                                szDETAIL = "Session number out of range"
                            Case 9                'NETBIOS
                                szDETAIL = "No resource available"
                            Case 10               'NETBIOS
                                szDETAIL = "Session closed"
                            Case 11               'NETBIOS
                                szDETAIL = "Command cancelled"
                            Case 13               'NETBIOS
                                szDETAIL = "Duplicate name"
                            Case 14               'NETBIOS
                                szDETAIL = "Name table full"
                            Case 15               'NETBIOS
                                szDETAIL = "No deletions, name has active sessions"
                            Case 17               'NETBIOS
                                szDETAIL = "Local session table full"
                            Case 18               'NETBIOS
                                szDETAIL = "Remote session table full"
                            Case 19               'NETBIOS
                                szDETAIL = "Illegal name number"
                            Case 20               'NETBIOS
                                szDETAIL = "No callname"
                            Case 21               'NETBIOS
                                szDETAIL = "Cannot put * in NCB_NAME"
                            Case 22               'NETBIOS
                                szDETAIL = "Name in use on remote adapter"
                            Case 23               'NETBIOS
                                szDETAIL = "Name deleted"
                            Case 24               'NETBIOS
                                szDETAIL = "Session ended abnormally"
                            Case 25               'NETBIOS
                                szDETAIL = "Name conflict detected"
                            Case 33               'NETBIOS
                                szDETAIL = "Interface busy, IRET before retrying"
                            Case 34               'NETBIOS
                                szDETAIL = "Too many commands outstanding, retry later"
                            Case 35               'NETBIOS
                                szDETAIL = "Ncb_lana_num field invalid"
                            Case 36               'NETBIOS
                                szDETAIL = "Command completed while cancel occurring"
                            Case 38               'NETBIOS
                                szDETAIL = "Command not valid to cancel"
                            Case 48               'NETBIOS
                                szDETAIL = "Name defined by another local process"
                            Case 52               'NETBIOS
                                szDETAIL = "Environment undefined. RESET required"
                            Case 53               'NETBIOS
                                szDETAIL = "Required OS resources exhausted"
                            Case 54               'NETBIOS
                                szDETAIL = "Max number of applications exceeded"
                            Case 55               'NETBIOS
                                szDETAIL = "No saps available for netbios"
                            Case 56               'NETBIOS
                                szDETAIL = "Requested resources are not available"
                            Case 57               'NETBIOS
                                szDETAIL = "Invalid ncb address or length > segment"
                            Case 59               'NETBIOS
                                szDETAIL = "Invalid NCB DDID"
                            Case 60               'NETBIOS
                                szDETAIL = "Lock of user area failed"
                            Case 63               'NETBIOS
                                szDETAIL = "NETBIOS not loaded"
                            Case 64               'NETBIOS
                                szDETAIL = "System error"
                        End Select

                        szDETAIL = "0x" & Hex(ErrNum) & ": " & szDETAIL

                    Case 4     ' CNC
                        szError = "CNC error class"

                        Select Case ErrNum
                            Case 257              ' CNC
                                szDETAIL = "Command unknown"
                            Case 258              ' CNC
                                szDETAIL = "No channel available"
                            Case 259              ' CNC
                                szDETAIL = "Tick requested not multiple of system tick"
                            Case 260              ' CNC
                                szDETAIL = "Id channel wrong"
                            Case 261              ' CNC
                                szDETAIL = "Data acquisition still underway"
                            Case 262              ' CNC
                                szDETAIL = "Channel not configured"
                            Case 263              ' CNC
                                szDETAIL = "Error on stop trigger"
                            Case 264              ' CNC
                                szDETAIL = "Channel already configured for other types of data"
                            Case 512              ' CNC
                                szDETAIL = "Process not configured"
                            Case 513              ' CNC
                                szDETAIL = "Axis not present in process"
                            Case 514              ' CNC
                                szDETAIL = "Dry run not configured"
                            Case 515              ' CNC
                                szDETAIL = "Dry run already being executed"
                            Case 516              ' CNC
                                szDETAIL = "Dry run already in stop status"
                        End Select

                        ' CNC numbers are shown in hex, e.g. 257 becomes "0x101: Command unknown".
                        ' An unlisted number keeps an empty text after the colon.
                        szDETAIL = "0x" & Hex(ErrNum) & ": " & szDETAIL

                    Case 10                       ' DLL_INTERFACE
                        szError = "DLL_INTERFACE error class"

                        Select Case ErrNum
                            Case 1                ' DLL_INTERFACE : CndexCreate
                                szDETAIL = "The server has been created more than once"
                            Case 2                ' DLL_INTERFACE : CndexCreate
                                szDETAIL = "An error has occurred during the creation of the Cndex server"
                            Case 3                ' DLL_INTERFACE : CndexCreate
                                szDETAIL = "A function has been called without having created the Cndex server"
                            Case 4                ' DLL_INTERFACE : CndexCreate
                                szDETAIL = "One or more function input parameters are not valid"
                            Case 5                ' DLL_INTERFACE : CndexCreate
                                szDETAIL = "Option A06 -CndexLink communication- for network communications with external applications is not enabled on the CNC you are trying to connect to"
                        End Select

                        szDETAIL = ErrNum.ToString & ": " & szDETAIL

                    ' An unknown class leaves szError empty, so the message shows only the class
                    ' number and the decimal ErrNum.
                    Case Else
                        szDETAIL = ErrNum.ToString
                End Select

                '-------------------------
                ' Report Error
                '-------------------------
                szError = ErrClass.ToString & ": " & szError
                ' Message layout, e.g. class 2, number 4 gives "ERR  2: SERVER error class  4:
                ' Session not open - Occurred in: " followed by Position.
                szReturn = "ERR  " & szError & "  " & szDETAIL & " - Occurred in: " & Position

                Return True
            Else
                ' On success szReturn is cleared, so a caller's earlier error text never carries
                ' over.
                szReturn = ""
                Return False
            End If
        End Function

#Region "OSAI Extra"

        Public Overridable Function O_GetNcInfo1(ByRef NcInfo As OPENcontrol.GETINFO1DATA) As Boolean
            Dim szError As String = String.Empty

            Dim code As Short = 1
            Try
                ' The library structure is filled first and then copied field by field into the
                ' caller's GETINFO1DATA, which is a separate type.
                Dim infdat As CndexLinkDotNet.Cndex.GETINFO1DATA
                infdat = New CndexLinkDotNet.Cndex.GETINFO1DATA
                nReturn = Cndex.GetNcInfo1_C(_UserSession, code, infdat, _ErrClass, _ErrNum)

                If O_CheckRetError(nReturn, _ErrClass, _ErrNum, String.Format("O_GetNcInfo1({0}) errore CNC.OSAI", NcInfo), szError) Then
                    Throw New NcException(szError)
                End If

                NcInfo.actualtool = infdat.actual_tool
                NcInfo.actualtooloff = infdat.actual_tool_off
                NcInfo.autojogret = infdat.auto_jog_ret
                NcInfo.axsel = infdat.ax_sel
                NcInfo.blockretrace = infdat.block_retrace
                NcInfo.disableslashedblk = infdat.disable_slashed_blk
                NcInfo.dryrun = infdat.dry_run
                NcInfo.feedmisunit = infdat.feed_mis_unit
                NcInfo.feedov = infdat.feed_ov
                NcInfo.forcerapidfeed = infdat.force_rapid_feed
                NcInfo.jogdir = infdat.jog_dir
                NcInfo.jogincr = infdat.jog_incr
                NcInfo.lastncerror = infdat.last_nc_error
                NcInfo.mainprogrname = infdat.main_progr_name.ToString
                NcInfo.manfeedov = infdat.man_feed_ov
                NcInfo.modeselect = infdat.mode_select
                NcInfo.numaxsel = infdat.num_ax_sel
                NcInfo.optionalstop = infdat.optional_stop
                NcInfo.progrfeed = infdat.progr_feed
                NcInfo.progrspeed = infdat.progr_speed
                NcInfo.progrtool = infdat.progr_tool
                NcInfo.progrtooloff = infdat.progr_tool_off
                NcInfo.rapidfeed = infdat.rapid_feed
                NcInfo.rapidoverride = infdat.rapid_override
                NcInfo.rapfeedov = infdat.rap_feed_ov
                NcInfo.realfeed = infdat.real_feed
                NcInfo.realspeed = infdat.real_speed
                NcInfo.speedov = infdat.speed_ov

                NcInfo.status = infdat.status
                NcInfo.substatus = infdat.substatus


            Catch ex As System.ServiceModel.CommunicationException
                ' Only CommunicationException is wrapped here. The NcException from the error
                ' check above passes through unchanged.
                Throw New NcException(ex.Message)
            End Try

            Return True
        End Function

        Public Overridable Function O_ReadCurrentErrorMsg(ByRef CurrMsgError As MSGERROR) As Boolean
            Return True
        End Function

        Public Overridable Function O_ReadCurrentEmergMsg(ByRef CurrMsgEmerg As MSGEMERGENCY) As Boolean
            Return True
        End Function

        Public Overridable Function O_ReadCurrentAnomalyMsg(ByRef CurrMsgAnomaly As MSGANOMALY) As Boolean
            Return True
        End Function

        Public Overridable Function getAllAxisPos(ByVal tipoPos As Short, ByRef AxisPos() As GETINTDATA) As Boolean
            Return True
        End Function

        Public Overridable Function getPathGCodeMod(ByVal Processo As Integer, ByRef GCodeCurr() As UInt16) As Boolean
            Return True
        End Function
#End Region

#End Region 'METODI

#End Region 'METODI PUBBLICI

    End Class
End Namespace

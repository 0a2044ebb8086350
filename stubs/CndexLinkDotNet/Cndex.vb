' STAND-IN for OSAI's link library CndexLinkDotNet (class Cndex), which cannot be had here. It
' plays one OSAI controller in memory, with only the members CncLib's OSAI class calls: the
' session and boot phase 4, word, double and text memories by (code, index), the selected process
' and its part-program lines, and NC info. Written from how OSAI.vb calls it; it is not the
' maker's code.

''' <summary>
''' A call returns non-zero on success. On failure it returns 0 and sets ErrClass/ErrNum as
''' OSAI.O_CheckRetError decodes them: class 2 (server) 26 for a wrong parameter and 29 for a
''' session that is not open, class 4 (CNC) 512 for a process that is not configured. Arrays are
''' filled in place, and nothing throws.
''' </summary>
Public Class Cndex
    Public Structure GETINFO1DATA
        Public actual_tool, actual_tool_off, auto_jog_ret, ax_sel, block_retrace, disable_slashed_blk As Short
        Public dry_run, feed_mis_unit, feed_ov, force_rapid_feed, jog_dir, jog_incr, last_nc_error As Short
        Public main_progr_name As String
        Public man_feed_ov, mode_select, num_ax_sel, optional_stop, progr_tool, progr_tool_off As Short
        Public progr_feed, progr_speed, rapid_feed, real_feed, real_speed As Double
        Public rapid_override, rap_feed_ov, speed_ov, status, substatus As Short
    End Structure

    ' Controller side: the process selected on the controller, the part-program lines of each
    ' configured process, and the NC info it reports.
    Public Shared SelectedProcess As Short = 1
    Public Shared ReadOnly PartProgramLines As New Dictionary(Of Short, String()) From {{1, {"", "", "", "", "", "", "", ""}}}
    Public Shared NcInfo As New GETINFO1DATA With {.main_progr_name = ""}

    Private Const OK As Short = 1
    Private Const SERVER As Integer = 2
    Private Const CNC As Integer = 4
    Private Const BOOT_PHASE As Short = 4
    Private Const MEMORY_SIZE As Integer = 65536
    Private Shared ReadOnly WordCodes As Short() = {0, 1, 20, 21, 22, 62, 63}
    Private Shared ReadOnly DoubleCodes As Short() = {40, 41, 42, 43, 44, 145}
    Private Shared ReadOnly TextCodes As Short() = {18, 28, 45, 50, 102}

    Private Shared ReadOnly Words As New Dictionary(Of Short, Short())
    Private Shared ReadOnly Doubles As New Dictionary(Of Short, Double())
    Private Shared ReadOnly Texts As New Dictionary(Of String, String)
    Private Shared LastSession As Short

    Private _session As Short

    Private Shared Function Fail(ByVal cls As Integer, ByVal num As Integer, ByRef errClass As Integer, ByRef errNum As Integer) As Short
        errClass = cls
        errNum = num
        Return 0
    End Function

    Private Function Done(ByRef errClass As Integer, ByRef errNum As Integer) As Short
        errClass = 0
        errNum = 0
        Return OK
    End Function

    Private Function SessionOpen(ByVal session As Short) As Boolean
        Return _session <> 0 AndAlso session = _session
    End Function

    ' Copies count values between data and the memory of a code of the given kind.
    Private Function Transfer(Of T)(ByVal memories As Dictionary(Of Short, T()), ByVal codes As Short(), ByVal session As Short, ByVal code As Short, ByVal index As Integer, ByVal count As Integer, ByVal data As T(), ByVal write As Boolean, ByRef errClass As Integer, ByRef errNum As Integer) As Short
        If Not SessionOpen(session) Then Return Fail(SERVER, 29, errClass, errNum)
        If Array.IndexOf(codes, code) < 0 Or index < 0 Or count < 1 Or index + count > MEMORY_SIZE OrElse data.Length < count Then Return Fail(SERVER, 26, errClass, errNum)
        SyncLock memories
            If Not memories.ContainsKey(code) Then memories(code) = New T(MEMORY_SIZE - 1) {}
            If write Then Array.Copy(data, 0, memories(code), index, count) Else Array.Copy(memories(code), index, data, 0, count)
        End SyncLock
        Return Done(errClass, errNum)
    End Function

    ''' <summary>
    ''' remoteName is ignored here, and a session opens without any connection. The real library
    ''' opens a session with the named controller and fails when it cannot reach it.
    ''' </summary>
    Public Function OpenSession_C(ByVal remoteName As String, ByRef session As Short, ByRef errClass As Integer, ByRef errNum As Integer) As Short
        If _session <> 0 Then Return Fail(SERVER, 9, errClass, errNum)
        SyncLock Words
            LastSession = CShort(LastSession Mod Short.MaxValue + 1)
            _session = LastSession
        End SyncLock
        session = _session
        Return Done(errClass, errNum)
    End Function

    Public Function CloseSession_C(ByVal session As Short, ByRef errClass As Integer, ByRef errNum As Integer) As Short
        If Not SessionOpen(session) Then Return Fail(SERVER, 29, errClass, errNum)
        _session = 0
        Return Done(errClass, errNum)
    End Function

    ''' <summary>
    ''' The phase is fixed at 4 in this stub. The real library reports the phase the controller is
    ''' actually in.
    ''' </summary>
    Public Function BootPhaseEnquiry_C(ByVal session As Short, ByRef phase As Short, ByRef errClass As Integer, ByRef errNum As Integer) As Short
        If Not SessionOpen(session) Then Return Fail(SERVER, 29, errClass, errNum)
        phase = BOOT_PHASE
        Return Done(errClass, errNum)
    End Function

    ''' <summary>
    ''' process is ignored in this stub and in the other memory calls, so all processes share one
    ''' memory per code. The real library passes the process on to the controller.
    ''' </summary>
    Public Function ReadVarWord_C(ByVal session As Short, ByVal code As Short, ByVal process As Short, ByVal index As Integer, ByVal count As Integer, ByVal data As Short(), ByRef errClass As Integer, ByRef errNum As Integer) As Short
        Return Transfer(Words, WordCodes, session, code, index, count, data, False, errClass, errNum)
    End Function

    Public Function WriteVarWord_C(ByVal session As Short, ByVal code As Short, ByVal process As Short, ByVal index As Integer, ByVal count As Integer, ByVal data As Short(), ByRef errClass As Integer, ByRef errNum As Integer) As Short
        Return Transfer(Words, WordCodes, session, code, index, count, data, True, errClass, errNum)
    End Function

    Public Function ReadVarDouble_C(ByVal session As Short, ByVal code As Short, ByVal process As Short, ByVal index As Integer, ByVal count As Integer, ByVal data As Double(), ByRef errClass As Integer, ByRef errNum As Integer) As Short
        Return Transfer(Doubles, DoubleCodes, session, code, index, count, data, False, errClass, errNum)
    End Function

    Public Function WriteVarDouble_C(ByVal session As Short, ByVal code As Short, ByVal process As Short, ByVal index As Integer, ByVal count As Integer, ByVal data As Double(), ByRef errClass As Integer, ByRef errNum As Integer) As Short
        Return Transfer(Doubles, DoubleCodes, session, code, index, count, data, True, errClass, errNum)
    End Function

    ' A text record holds at most its length in characters; a record never written reads empty.
    Public Function ReadVarText_C(ByVal session As Short, ByVal code As Short, ByVal process As Short, ByVal index As Integer, ByVal length As Integer, ByRef text As String, ByRef errClass As Integer, ByRef errNum As Integer) As Short
        If Not SessionOpen(session) Then Return Fail(SERVER, 29, errClass, errNum)
        If Array.IndexOf(TextCodes, code) < 0 Or index < 0 Or length < 1 Or length > 255 Then Return Fail(SERVER, 26, errClass, errNum)
        Dim held As String = ""
        SyncLock Texts
            Texts.TryGetValue(code & ":" & index, held)
        End SyncLock
        text = Left(held, length)
        Return Done(errClass, errNum)
    End Function

    Public Function WriteVarText_C(ByVal session As Short, ByVal code As Short, ByVal process As Short, ByVal index As Integer, ByVal length As Integer, ByVal text As String, ByRef errClass As Integer, ByRef errNum As Integer) As Short
        If Not SessionOpen(session) Then Return Fail(SERVER, 29, errClass, errNum)
        If Array.IndexOf(TextCodes, code) < 0 Or index < 0 Or length < 1 Or length > 255 Or text Is Nothing Then Return Fail(SERVER, 26, errClass, errNum)
        SyncLock Texts
            Texts(code & ":" & index) = Left(text, length)
        End SyncLock
        Return Done(errClass, errNum)
    End Function

    Public Function GetSelectedProcess_C(ByVal session As Short, ByRef process As Short, ByRef errClass As Integer, ByRef errNum As Integer) As Short
        If Not SessionOpen(session) Then Return Fail(SERVER, 29, errClass, errNum)
        process = SelectedProcess
        Return Done(errClass, errNum)
    End Function

    Public Function GetPartProgramLines_C(ByVal session As Short, ByVal process As Short, ByRef line0 As String, ByRef line1 As String, ByRef line2 As String, ByRef line3 As String, ByRef line4 As String, ByRef line5 As String, ByRef line6 As String, ByRef line7 As String, ByRef errClass As Integer, ByRef errNum As Integer) As Short
        If Not SessionOpen(session) Then Return Fail(SERVER, 29, errClass, errNum)
        Dim lines As String() = Nothing
        SyncLock PartProgramLines
            If Not PartProgramLines.TryGetValue(process, lines) Then Return Fail(CNC, 512, errClass, errNum)
        End SyncLock
        line0 = lines(0) : line1 = lines(1) : line2 = lines(2) : line3 = lines(3)
        line4 = lines(4) : line5 = lines(5) : line6 = lines(6) : line7 = lines(7)
        Return Done(errClass, errNum)
    End Function

    ''' <summary>
    ''' Every configured process gets the same NcInfo in this stub. The real library reports the
    ''' state of the process asked for.
    ''' </summary>
    Public Function GetNcInfo1_C(ByVal session As Short, ByVal process As Short, ByRef info As GETINFO1DATA, ByRef errClass As Integer, ByRef errNum As Integer) As Short
        If Not SessionOpen(session) Then Return Fail(SERVER, 29, errClass, errNum)
        SyncLock PartProgramLines
            If Not PartProgramLines.ContainsKey(process) Then Return Fail(CNC, 512, errClass, errNum)
        End SyncLock
        info = NcInfo
        Return Done(errClass, errNum)
    End Function
End Class

''' <summary>
''' Reinterprets integer bit patterns between signed and unsigned types of the same width. It splits
''' words and double words into bytes or 16-bit halves and joins them back, moves raw bits between
''' 32-bit integers and Single, and compares Short arrays element by element. The signed/unsigned
''' pairs work arithmetically by adding or subtracting 2^16 or 2^32. The split and join functions go
''' through BitConverter, so their index 0 is the low-order byte only on a little-endian machine.
''' LevelByte and LevelWord take 0 for the low half and 1 for the high half, the same values as
''' LOW_ORDER and HIGH_ORDER in General.
''' </summary>
Friend Module Conversions
   'Gemaß MSDN wird ein Low endian System vorrausgesetzt!!!
   'Datenkonvertierung von vorzeichenlosen Datentypen

   'Konvertierung eines vorzeichenlosen Wertes nach unten bis Short
   '--------------------------------------------------------------------------
   Private Const OFFSET_2 As Integer = 65536
   ''' <summary>
   ''' Equals Short.MaxValue; unsigned values above it map onto the negative Short range.
   ''' </summary>
   Private Const MAXINT_2 As Integer = 32767
   ''' <summary>
   ''' 2^32 does not fit in Integer, so it is a Long, which also pushes the arithmetic in
   ''' UnsignedToInteger and IntegerToUnsigned into Long.
   ''' </summary>
   Private Const OFFSET_4 As Long = 4294967296
   Private Const MAXINT_4 As Integer = 2147483647

   'Inputs:
   '-------
   'Value    = The value to be converted
   'Outputs:
   '--------
   'Returns the converted value
   '
   Function UnsignedToShort(ByVal Value As UInt16) As Short
      If Value <= MAXINT_2 Then
         Return CType(Value, Short)
      Else
         ' The UInt16 widens to Integer for the subtraction, so 65535 - 65536 gives -1 and 32768
         ' gives -32768, both within Short range.
         Return CType(Value - OFFSET_2, Short)
      End If
   End Function

   'Konvertierung eines vorzeichenlosen Wertes nach oben bis Short
   '--------------------------------------------------------------------------
   Function ShortToUnsigned(ByVal Value As Short) As UInt16
      If Value < 0 Then
         ' The sum is computed as Integer before narrowing, so -1 + 65536 = 65535 and -32768 +
         ' 65536 = 32768.
         Return CType(Value + OFFSET_2, UInt16)
      Else
         Return CType(Value, UInt16)
      End If
   End Function

   'Konvertierung eines vorzeichenlosen Wertes nach unten bis Integer
   '--------------------------------------------------------------------------
   Function UnsignedToInteger(ByVal Value As UInt32) As Integer
      If Value <= MAXINT_4 Then
         Return CType(Value, Integer)
      Else
         ' Computed in Long, so 4294967295 - 4294967296 = -1 before narrowing to Integer.
         Return CType(Value - OFFSET_4, Integer)
      End If
   End Function

   'Konvertierung eines vorzeichenlosen Wertes nach oben bis Integer
   '--------------------------------------------------------------------------
   Function IntegerToUnsigned(ByVal Value As Integer) As UInt32
      If Value < 0 Then
         ' -1 becomes 4294967295, the exact inverse of UnsignedToInteger.
         Return CType(Value + OFFSET_4, UInt32)
      Else
         Return CType(Value, UInt32)
      End If
   End Function

   'Konvertierung eines ganzzahligen Wertes zu UInteger
   '--------------------------------------------------------------------------
   Function LongToUInt(ByVal Value As Long) As UInteger
      If Value < 0 Then
         ' Negative inputs clamp to 0 instead of wrapping as IntegerToUnsigned does.
         Return 0
      Else
         Return CUInt(Value)
      End If
   End Function

   'Datenkonvertierung Words/Short in bytes
   '--------------------------------------------------------------------------
   Function WordToByte(ByVal Word As UInt16, ByVal LevelByte As Byte) As Byte
      ' For Word = &H1234 on a little-endian machine, LevelByte 0 returns &H34 and 1 returns &H12;
      ' a LevelByte above 1 indexes past the 2-byte array and throws.
      Return BitConverter.GetBytes(Word)(LevelByte)
   End Function

   Function ShortToByte(ByVal [Short] As Short, ByVal LevelByte As Byte) As Byte
      Return BitConverter.GetBytes([Short])(LevelByte)
   End Function

   Function ByteToWord(ByVal LowOrderByte As Byte, ByVal HighOrderByte As Byte) As UInt16
      ' The array is laid out low byte then high byte, so (&H34, &H12) gives &H1234.
      Return BitConverter.ToUInt16(New Byte() {LowOrderByte, HighOrderByte}, 0)
   End Function

   Function ByteToShort(ByVal LowOrderByte As Byte, ByVal HighOrderByte As Byte) As Short
      ' A high byte of &H80 or more gives a negative result, e.g. (&HFF, &HFF) gives -1.
      Return BitConverter.ToInt16(New Byte() {LowOrderByte, HighOrderByte}, 0)
   End Function

   'Datenkonvertierung DWord/UInteger in Single:
   '--------------------------------------------------------------------------
   Function UIntegerToSingle(ByVal [UInteger] As UInt32) As Single
      ' Copies the bits, not the numeric value: &H3F800000 becomes 1.0 under IEEE 754 single
      ' precision.
      Return BitConverter.ToSingle(BitConverter.GetBytes([UInteger]), 0)
   End Function

   Function SingleToUInteger(ByVal [Single] As Single) As UInt32
      ' Inverse of UIntegerToSingle, so 1.0 gives &H3F800000.
      Return BitConverter.ToUInt32(BitConverter.GetBytes([Single]), 0)
   End Function

   'Datenkonvertierung Integer/Short in Word:
   '--------------------------------------------------------------------------
   Function DWordToWord(ByVal DWord As UInt32, ByVal LevelWord As Byte) As UInt16
      Dim Bytes As Byte() = BitConverter.GetBytes(DWord)
      ' LevelWord 0 takes bytes 0 and 1, and LevelWord 1 takes bytes 2 and 3, so &H12345678 gives
      ' &H5678 and &H1234. A value of 2 or more indexes past the 4-byte array and throws.
      DWordToWord = ByteToWord(Bytes(0 + (2 * LevelWord)), Bytes(1 + (2 * LevelWord)))
   End Function

   Function DWordToShort(ByVal DWord As UInt32, ByVal LevelWord As Byte) As Short
      Dim Bytes As Byte() = BitConverter.GetBytes(DWord)
      ' Same byte selection as DWordToWord but read as signed, so &HFFFF0000 with LevelWord 1
      ' gives -1.
      DWordToShort = ByteToShort(Bytes(0 + (2 * LevelWord)), Bytes(1 + (2 * LevelWord)))
   End Function

   Function IntegerToWord(ByVal [Integer] As Integer, ByVal LevelWord As Byte) As UInt16
      Dim Bytes As Byte() = BitConverter.GetBytes([Integer])
      IntegerToWord = ByteToWord(Bytes((0 + (2 * LevelWord))), Bytes(1 + (2 * LevelWord)))
   End Function

   Function IntegerToShort(ByVal [Integer] As Integer, ByVal LevelWord As Byte) As Short
      Dim Bytes As Byte() = BitConverter.GetBytes([Integer])
      ' For -1 every byte is &HFF, so either level gives -1.
      IntegerToShort = ByteToShort(Bytes((0 + (2 * LevelWord))), Bytes(1 + (2 * LevelWord)))
   End Function

   'Datenkonvertierung Words/Shorts in double Words/Integers
   '--------------------------------------------------------------------------
   Function WordsToDWord(ByVal LowOrderWord As UInt16, ByVal HighOrderWord As UInt16) As UInt32
      Dim BytesLo As Byte() = BitConverter.GetBytes(LowOrderWord)
      Dim BytesHi As Byte() = BitConverter.GetBytes(HighOrderWord)
      ' The low word's bytes come first, so (&H5678, &H1234) gives &H12345678.
      WordsToDWord = BitConverter.ToUInt32(New Byte() {BytesLo(0), BytesLo(1), BytesHi(0), BytesHi(1)}, 0)
   End Function

   Function WordsToInteger(ByVal LowOrderWord As UInt16, ByVal HighOrderWord As UInt16) As Integer
      Dim BytesLo As Byte() = BitConverter.GetBytes(LowOrderWord)
      Dim BytesHi As Byte() = BitConverter.GetBytes(HighOrderWord)
      ' A high word of &H8000 or more sets the sign bit, so (0, &HFFFF) gives -65536.
      WordsToInteger = BitConverter.ToInt32(New Byte() {BytesLo(0), BytesLo(1), BytesHi(0), BytesHi(1)}, 0)
   End Function

   Function ShortsToDWord(ByVal LowOrderShort As Short, ByVal HighOrderShort As Short) As UInt32
      Dim BytesLo As Byte() = BitConverter.GetBytes(LowOrderShort)
      Dim BytesHi As Byte() = BitConverter.GetBytes(HighOrderShort)
      ' Only the bit patterns matter, so (-1, -1) gives 4294967295.
      ShortsToDWord = BitConverter.ToUInt32(New Byte() {BytesLo(0), BytesLo(1), BytesHi(0), BytesHi(1)}, 0)
   End Function

   Function ShortsToInteger(ByVal LowOrderShort As Short, ByVal HighOrderShort As Short) As Integer
      Dim BytesLo As Byte() = BitConverter.GetBytes(LowOrderShort)
      Dim BytesHi As Byte() = BitConverter.GetBytes(HighOrderShort)
      ShortsToInteger = BitConverter.ToInt32(New Byte() {BytesLo(0), BytesLo(1), BytesHi(0), BytesHi(1)}, 0)
   End Function


   Function ArraysEqual(ByVal first As Short(), ByVal second As Short()) As Boolean

      Dim n As Integer

      ' The identity check also returns True when both arguments are Nothing.
      If (first Is second) Then
         Return True
      End If
      If (first Is Nothing OrElse second Is Nothing) Then
         Return False
      End If
      If (first.Length <> second.Length) Then
         Return False
      End If

      ' The lengths are equal here, so indexing second stays in range; two empty arrays skip the
      ' loop and compare equal.
      For n = 0 To first.Length - 1
         If (first(n) <> second(n)) Then
            Return False
         End If
      Next

      Return True
   End Function

End Module

''' <summary>
''' Holds shared constants and public module-level state used across the program, plus one string
''' helper; ReplaceNewLine is the only member here that computes anything.
''' </summary>
Friend Module General
   'General constants:
   '------------------
   Public Const MASK_BIT0 As Int64 = 1
   ''' <summary>
   ''' Each MASK_BITn equals 2^n and is meant to be combined with And to test one bit, e.g.
   ''' MASK_BIT1 = 2.
   ''' </summary>
   Public Const MASK_BIT1 As Int64 = 2
   Public Const MASK_BIT2 As Int64 = 4
   Public Const MASK_BIT3 As Int64 = 8
   Public Const MASK_BIT4 As Int64 = 16
   Public Const MASK_BIT5 As Int64 = 32
   Public Const MASK_BIT6 As Int64 = 64
   Public Const MASK_BIT7 As Int64 = 128

   ''' <summary>
   ''' These cover the upper byte of a 16-bit word, from MASK_BIT8 = 256 up to MASK_BIT15 = 32768
   ''' (&amp;H8000).
   ''' </summary>
   Public Const MASK_BIT8 As Int64 = 256
   Public Const MASK_BIT9 As Int64 = 512
   Public Const MASK_BIT10 As Int64 = 1024
   Public Const MASK_BIT11 As Int64 = 2048
   Public Const MASK_BIT12 As Int64 = 4096
   Public Const MASK_BIT13 As Int64 = 8192
   Public Const MASK_BIT14 As Int64 = 16384
   Public Const MASK_BIT15 As Int64 = 32768

   ''' <summary>
   ''' Pass these as the LevelByte or LevelWord argument of the Conversions split functions: 0 picks
   ''' the low half and 1 the high half.
   ''' </summary>
   Public Const LOW_ORDER As Integer = 0
   Public Const HIGH_ORDER As Integer = 1

   ''' <summary>
   ''' The NC type selectors are the distinct values 0 to 4.
   ''' </summary>
   Public Const NC_DEMO As Integer = 0
   Public Const NC_FANUC As Integer = 1
   Public Const NC_OSAI_OPEN As Integer = 2
   Public Const NC_SIEMENS As Integer = 3
   Public Const NC_OSAI_CNDEX As Integer = 4

   '----------------------------------------------------------------
   'Schnittstellenadresse und Verbindung für HSSB zu SINU
   '----------------------------------------------------------------
   Public Const HSSB_DEFAULT_NODE As Integer = 0

   'Memorytypes für Parameterlesen/schreiben:
   '-----------------------------------------
   Public Const MEM_BOOL As Integer = 1
   ''' <summary>
   ''' The memory type codes run consecutively from 1 (MEM_BOOL) to 8 (MEM_DOUBLE).
   ''' </summary>
   Public Const MEM_BYTE As Integer = 2
   Public Const MEM_WORD As Integer = 3
   Public Const MEM_INT As Integer = 4
   Public Const MEM_DWORD As Integer = 5
   Public Const MEM_DINT As Integer = 6
   Public Const MEM_SINGLE As Integer = 7
   Public Const MEM_DOUBLE As Integer = 8

   'Adresstypen for SINU544 Parameterlesen/schreiben:
   '---------------------------------------------
   'Note R-Read not implemented
   Public Const MEM_F_R As Integer = 5
   ''' <summary>
   ''' MEM_F_R has the same value, 5, as MEM_DWORD, so a bare code of 5 cannot tell the two apart.
   ''' </summary>
   Public Const MEM_F_D As Integer = 9
   'Types
   Public Const MEM_S_DB As Integer = 0
   ''' <summary>
   ''' The area types use 0 and negative values, which keeps them apart from the positive memory
   ''' type codes above.
   ''' </summary>
   Public Const MEM_S_M As Integer = -1
   Public Const MEM_S_R As Integer = -2
   Public Const MEM_S_E As Integer = -3
   Public Const MEM_S_A As Integer = -4

   'für Namespace HwMultipleTest
   Public Hssb_node As Int64

   'NCK Variable
   Public nTop As Integer
   ''' <summary>
   ''' These are public module fields, so any code in the program can read or overwrite them; they
   ''' start at 0.
   ''' </summary>
   Public nLeft As Integer
   Public nHeight As Integer
   Public nWidth As Integer

   'Hilfsfunktion zur Unterstützung von Zeilenumbrüchen:

   Function ReplaceNewLine(ByVal strWord As String) As String
      ' Every | becomes CR LF, so "A|B" becomes two lines; a Nothing argument throws
      ' NullReferenceException.
      Return strWord.Replace("|", Chr(13) + Chr(10))
   End Function

End Module

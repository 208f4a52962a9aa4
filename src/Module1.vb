' Declares native entry points the program calls: Windows key-state and sleep functions, plus
' functions of LQUGPlus_s.dll bound by export ordinal, most of which take an integer address
' first.
Option Strict Off
Option Explicit On

Public Module Module1
	'==============================================================
	'キーボード入力用
	'==============================================================
	Declare Function GetAsyncKeyState Lib "user32.dll" (ByVal vKey As Integer) As UShort
	'==============================================================
	'ディレイ用
	'==============================================================
	''' <summary>
	''' Blocks the calling thread; on the UI thread the form stops responding meanwhile.
	''' </summary>
	Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)
	''' <summary>
	''' Each "#n" alias binds to the export with that ordinal, so renaming the VB function is
	''' harmless but changing the number selects a different export.
	''' </summary>
	Declare Function Ginit Lib "LQUGPlus_s.dll" Alias "#109" (ByVal address As Integer) As Integer
	''' <summary>
	''' ByRef lets any change the DLL makes to the string be copied back into the caller's variable.
	''' </summary>
	Declare Function Gwrite Lib "LQUGPlus_s.dll" Alias "#100" (ByVal address As Integer, ByRef SCPI As String) As Integer
	Declare Function Gread Lib "LQUGPlus_s.dll" Alias "#101" (ByVal address As Integer) As String
	Declare Function Gquery Lib "LQUGPlus_s.dll" Alias "#113" (ByVal address As Integer, ByRef SCPI As String) As String
    Declare Function GfindVB Lib "LQUGPlus_s.dll" Alias "#104" () As String
    Declare Function GetFWVersion Lib "LQUGPlus_s.dll" Alias "#108" () As Double
	Declare Function Gfilesave Lib "LQUGPlus_s.dll" Alias "#114" (ByVal address As Integer, ByVal mode As Byte, ByRef filename As String) As Integer
End Module

' Measures and cuts text by its Shift_JIS byte length instead of by UTF-16 characters. Each byte
' function encodes the whole input, selects a byte range, then decodes that range back to a
' string.
Option Strict Off
Option Explicit On

Module basVBString
	
	' VB文字列関数をマルチバイト対応に置き換える
	
	' Left を置き換える
	Public Function GARROLIO_LeftB(ByVal stTarget As String, ByVal iByteSize As Integer) As String
		Dim enc As System.Text.Encoding
		Dim bytStr As Byte()
		
		enc = System.Text.Encoding.GetEncoding("Shift_JIS")
		bytStr = enc.GetBytes(stTarget)
		' Math.Min caps the count, so a size past the end returns the whole string.
		GARROLIO_LeftB = enc.GetString(bytStr, 0, Math.Min(iByteSize, bytStr.Length))
	End Function
	
	' LenB を置き換える
	Public Function GARROLIO_LenB(ByVal stTarget As String) As Integer
		Dim enc As System.Text.Encoding
		Dim bytStr As Byte()
		
		enc = System.Text.Encoding.GetEncoding("Shift_JIS")
		bytStr = enc.GetBytes(stTarget)
		' Example: "aあ" gives 3, one byte for the letter and two for the kana.
		GARROLIO_LenB = bytStr.Length
	End Function
	
	' Len を置き換える
	Public Function GARROLIO_Length(ByVal stTarget As String) As Integer
		Dim objStrInfo As New System.Globalization.StringInfo(stTarget)
		
		' Counts text elements, so a surrogate pair counts as one, unlike String.Length.
		GARROLIO_Length = objStrInfo.LengthInTextElements
	End Function
	
	' Mid を置き換える
	Public Function GARROLIO_MidB(ByVal stTarget As String, ByVal iStart As Integer, ByVal iByteSize As Integer) As String
		Dim enc As System.Text.Encoding
		Dim bytStr As Byte()
		
		enc = System.Text.Encoding.GetEncoding("Shift_JIS")
		bytStr = enc.GetBytes(stTarget)
		' iStart is 1-based, as in Mid; the range is not clamped, so start plus size must stay
		' within the encoded bytes.
		GARROLIO_MidB = enc.GetString(bytStr, iStart - 1, iByteSize)
	End Function
	
	' Right を置き換える
	Public Function GARROLIO_RightB(ByVal stTarget As String, ByVal iByteSize As Integer) As String
		Dim enc As System.Text.Encoding
		Dim bytStr As Byte()
		
		enc = System.Text.Encoding.GetEncoding("Shift_JIS")
		bytStr = enc.GetBytes(stTarget)
		' Takes the last iByteSize bytes; a size larger than the byte length gives the whole
		' string, as Right does.
		GARROLIO_RightB = enc.GetString(bytStr, Math.Max(bytStr.Length - iByteSize, 0), Math.Min(iByteSize, bytStr.Length))
	End Function
	
End Module

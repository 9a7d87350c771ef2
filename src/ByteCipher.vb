''' <summary>
''' Changes data in place and returns the same array. Each byte is XORed with key(1), with the
''' previous input byte plus 3 (a length-based seed for the first byte), and with a keystream byte.
''' The keystream comes from a 214013/2531011 generator seeded from key(0) and key(2); each step
''' yields two bytes. The key needs at least three bytes.
''' </summary>
Friend NotInheritable Class ByteCipher

	Public Shared Function XorTransform(ByVal key As Byte(), ByVal data As Byte()) As Byte()
		Dim rand As Byte = key(1)
		Dim len As Integer = data.Length
		Dim seed As Byte = CByte(((len + 11) Xor (rand + 7)) And &HFF)
		Dim val As UInteger = CUInt(CInt(key(0)) Or (CInt(key(2)) << 8)) + (CUInt(seed) << 3)
		Dim num2 As UShort = 0
		Dim i As Integer = 0
		While i < len
			If (i And 1) = 0 Then
				val = CUInt(((CULng(val) * 214013UL) + 2531011UL) And &HFFFFFFFFUL)
				num2 = CUShort((val >> 16))
			End If
			Dim move As Byte = CByte((num2 And 255))
			num2 = (num2 >> 8)
			Dim data_i As Byte = data(i)
			data(i) = CByte((data_i Xor rand Xor (seed + 3) Xor move) And &HFF)
			seed = data_i
			i += 1
		End While
		Return data
	End Function

End Class

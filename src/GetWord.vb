Public Class GetWord


	Private strID As String

	Property ID() As String
		Get
			Return strID
		End Get
		Set(ByVal Value As String)
			strID = Value
		End Set
	End Property

	Function Pass() As String
		Dim arrChar(5, 6) As Integer
		Dim arrCharAscii(30) As Integer

		Dim i As Integer
		Dim iAscii As Integer

		Dim ii As Integer
		Dim jj As Integer
		Dim strReturn As String = ""

		' Lengths 5 to 20 keep every index inside arrCharAscii; a null ID throws here.
		If strID.Length > 20 Then
			Return "too Long ID"
		ElseIf strID.Length < 5 Then
			Return "too Short ID"
		End If

		For i = 0 To strID.Length - 1
			iAscii = Asc(strID.Substring(i, 1))
			' Only digits, ASCII letters, underscore, hyphen and space are accepted.
			If iAscii >= 48 And iAscii <= 57 Or iAscii >= 65 And iAscii <= 90 Or iAscii >= 97 And iAscii <= 122 Or iAscii = 95 Or iAscii = 45 Or iAscii = 32 Then
				arrCharAscii(i) = iAscii
			Else
				Return "Invvalid ID"
			End If
		Next

		i = 0
		' Fills a six-by-five grid, wrapping back to the first character after the last.
		For jj = 0 To 4
			For ii = 0 To 5
				arrChar(ii, jj) = arrCharAscii(i)
				i = i + 1
				If i > ID.Length - 1 Then i = 0
			Next
		Next

		arrChar(0, 5) = 0
		arrChar(1, 5) = 8
		arrChar(2, 5) = 3
		arrChar(3, 5) = 1
		arrChar(4, 5) = 1
		arrChar(5, 5) = 9


		For ii = 0 To 5
			arrChar(ii, 6) = 0
		Next

		' Each digit is a row sum mod 9, so only 0–8 appear; "AAAAA" gives 104221.
		For ii = 0 To 5
			For jj = 0 To 5
				arrChar(ii, 6) += arrChar(ii, jj)
			Next
			arrChar(ii, 6) = arrChar(ii, 6) Mod 9
		Next

		For i = 0 To 5
			strReturn = strReturn & arrChar(i, 6).ToString
		Next

		Return strReturn

	End Function

End Class

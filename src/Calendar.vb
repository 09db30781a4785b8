Public Class Calendar

	Dim calDate As Date
	' Takes the place of a year of 2100 or later, so the system clock is not set.
	Dim Today As Date
	Dim Cal As New Form3

	Property Year() As Date
		Get
			Return (calDate)
		End Get
		Set(ByVal Value As Date)
			If IsDate(Value) Then
				' Years of 2100 or later are not stored, so calDate and the dialog keep their
				' earlier values.
				If Value.Year >= 2100 Then

					Today = DateTime.Today

				Else

					calDate = Value
					Cal.TextBox3.Text = Value

				End If
			Else
				Today = DateTime.Today
			End If
		End Set
	End Property


	Function GetYear() As String
		Cal.the_date = calDate
		Cal.ShowDialog()
		' Returns the dialog's text box, so the result is whatever the user left there.
		Return Cal.TextBox3.Text
	End Function

End Class

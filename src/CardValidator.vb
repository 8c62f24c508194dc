Friend Class CardValidator
	Inherits System.Windows.Forms.Form
    Private Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
	Dim Client, Argument As String
    Function SetTopMostWindow(ByRef hwnd As Integer, ByRef makeTopmost As Boolean) As Integer
        Dim result As Integer
        If makeTopmost = True Then
            ' Passing -1 as hWndInsertAfter puts the form above all non-topmost windows, and -2
            ' removes that. Flags 3 (no size, no move) keep the 0,0,0,0 position and size from
            ' being applied.
            result = SetWindowPos(hwnd, -1, 0, 0, 0, 0, 3)
        Else
            result = SetWindowPos(hwnd, -2, 0, 0, 0, 0, 3)
            result = 0
        End If
        SetTopMostWindow = result
    End Function
    Private Sub SetLaunchType()
        SetTopMostWindow(Me.Handle.ToInt32, True)
        Client = "CardsUpdatCheck.exe"
        Argument = "/Tray"
    End Sub
	''' <summary>
	''' End stops the process at once, so the form's Closing and Closed events do not run.
	''' </summary>
	Private Sub ExitProgram_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitProgram.Click
        End
	End Sub
	Private Sub CardValidator_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' This must run before the path is built, because it sets Client and Argument. Otherwise
        ' the launch would use empty names.
        SetLaunchType()
		On Error GoTo NotFound
		Dim path As String
		' The checker is looked up only beside the application's own executable, not on the system
		' path.
		path = My.Application.Info.DirectoryPath & "\" & Client
        Process.Start(path, Argument)
		Exit Sub
' Any failure from Process.Start lands here, such as a missing file or access denied. The form
' still opens afterwards.
NotFound:
		MsgBox("Unable to launch: " & path, MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.OkOnly + MsgBoxStyle.MsgBoxSetForeground)
	End Sub
	Private Sub UpdateCheck_Click() Handles UpdateCheck.Click
		On Error GoTo NotFound
		Dim path As String
		path = My.Application.Info.DirectoryPath & "\" & Client
		Shell(path)
		Exit Sub
NotFound:
        MsgBox("Unable to launch: " & path, MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.OkOnly + MsgBoxStyle.MsgBoxSetForeground)
	End Sub
	Private Sub ValidateCard_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ValidateCard.Click
		Dim cardType As String
		' Both labels are cleared first so that results from an earlier number never stay on
		' screen.
		Status.Text = ""
		Detected.Text = ""
		If CardNumber.Text = "" Then
			MsgBox("No number was entered. Try again", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Card error")
		Else
			' IsValid may show its own message box before returning False. Both boxes then appear
			' for non-digit input.
			If IsValid(CardNumber.Text) Then
				Status.Text = "The card number is valid"
				cardType = CreditCardType(CardNumber.Text)
				If cardType = "" Then
					Detected.Text = "Unknown card type"
				Else
					Detected.Text = cardType
				End If
			Else
				Status.Text = "Invalid card number"
				Detected.Text = "Card detection error"
			End If
		End If
	End Sub
	Public Function IsValid(ByVal strNumber As String) As Boolean
		' This function will return True if the value entered
		' is a valid card number, as determined by the card
		' number's individual checkdigit.
		Dim counter As Short
		Dim Check As Integer
		Dim digit As Integer
		Dim multiplier As Short
		' The Mod10 test will use a multiplier of 1 and multiplier of 2,
		' starting at the check digit and moving to the left toward the
		' first digit of the card number.
		' Multiplier also serves as the flag - if multiplier = 1, use 1
		' for the multiplier on the next digit; if multiplier = 2, use 2
		' for the multiplier. This enable us to alternate 1's and 2's as
		' multipliers.
		' Each digit gets multiplied by the value of the multiplier.
		' The digits of that product are then added together - Not the
		' multiplier against the number, but just the products, from the
		' separate digits alone.  Those individual digits (not the total
		' of that initial multiplier) are added to a running total
		' (digit), which will, at the end, determine the validity of the
		' number that is entered.
		' When finished with all of the digits, the total in digit is
		' examined (Modulus 10) for the remainder.  If the remainder is
		' 0, then the number is valid and the function will return
		' True, else return False.
		multiplier = 1
		' Spaces, dashes and any other non-digit are rejected here, and False is returned. An
		' empty string passes this test and sums to 0, which reads as valid, so callers must guard
		' against it.
		If strNumber Like "*[!0-9]*" Then
			MsgBox("Invalid credit card number entered", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Card error")
			Exit Function
		End If
		' Start at the Check digit, then work from right to left
		' with the digits of the number value entered by the user
		For counter = Len(strNumber) To 1 Step -1
			' Get value of next digit
			Check = CShort(Mid(strNumber, counter, 1)) * multiplier
			' If the result is >= 10, we'll need to split it up, add
			' its components together, and then add them to the
			' running total.  If it's less that 10, just add
			' the digit to the total
			If Check >= 10 Then
				' Check is at most 9 * 2 = 18, so it always has two digits here. For example, 8 *
				' 2 = 16 adds 1 + 6 = 7.
				digit = digit + (CShort(Mid(CStr(Check), 1, 1)) + CShort(Mid(CStr(Check), 2, 1)))
			Else
				digit = digit + Check
			End If
			' Time to change multipliers
			If multiplier = 2 Then
				multiplier = 1
			Else
				multiplier = 2
			End If
		Next counter
		' End of Luhn Mod10 check - Examine the total
		If digit Mod 10 = 0 Then IsValid = True Else IsValid = False
	End Function
	Public Function CreditCardType(ByVal strNumber As String) As String
		' The next series of tests are induced in this function by
		' credit card type.  While most information on this algorithm,
		' when referring to recognized major card value series, uses
		' two-digit values, there are a few number values that go
		' deeper into the number and use up to four digits in the search
		' for the given major's identity type.
		Dim numberLength As Short
		' This assumes strNumber is all digits, as IsValid has already ensured. CShort would fail
		' on any other character.
		numberLength = Len(strNumber)

		' Order matters here. Mastercard 51-55 is tested before Visa, and 16-digit JCB (any
		' leading 3) is tested last. If nothing matches, the function returns without a name.
		Select Case numberLength
			Case 16 'Could be Visa or Mastercard
				Select Case CShort(Mid(strNumber, 1, 2))
					Case 51, 52, 53, 54, 55
						CreditCardType = "Mastercard"
						Exit Function
				End Select
		End Select
		If numberLength = 16 Or numberLength = 13 Then
			If CShort(Mid(strNumber, 1, 1)) = 4 Then 'Could be Visa
				CreditCardType = "Visa"
				Exit Function
			End If
		End If
		Select Case numberLength
			Case 15 'Could be Amex
				Select Case CShort(Mid(strNumber, 1, 2))
					Case 34, 37
						CreditCardType = "Amex"
						Exit Function
				End Select
		End Select
		Select Case numberLength
			Case 14 'Could be Diners Club
				Select Case CShort(Mid(strNumber, 1, 2))
					Case 36, 38
						CreditCardType = "Diners"
						Exit Function
					Case 37
				End Select
				Select Case CShort(Mid(strNumber, 1, 3))
					Case 300 To 305
						CreditCardType = "Diners"
						Exit Function
				End Select
		End Select
		Select Case numberLength
			Case 15 'Could be enRoute
				Select Case CShort(Mid(strNumber, 1, 4))
					Case 2014, 2149
						CreditCardType = "enRoute"
						Exit Function
				End Select
		End Select
		Select Case numberLength
			Case 16 'Could be JCB
				Select Case CShort(Mid(strNumber, 1, 1))
					Case 3
						CreditCardType = "JCB"
						Exit Function
				End Select
			Case 15 'Could be JCB
				Select Case CShort(Mid(strNumber, 1, 4))
					Case 2131, 1800
						CreditCardType = "JCB"
						Exit Function
				End Select
		End Select
	End Function
	Private Function IsInteger(ByRef strValue As String) As Boolean
		Dim enteredChar As Short
		Dim chr As Byte
		Dim ChrOrd As Byte
		' A character is numeric when its Asc value is 48 through 57;
		' each such character adds 1 to ChrOrd (initialized to zero).
		' A "+" (43) or a "-" (45) is also permitted, but only in the
		' first position.

		For chr = 1 To Len(strValue)
			enteredChar = Asc(Mid(strValue, chr, 1))
			If enteredChar > 47 And enteredChar < 58 Then
				ChrOrd = ChrOrd + 1
			Else
				If chr = 1 Then
					If enteredChar <> 43 And enteredChar <> 45 Then
						IsInteger = False
						Exit Function
					End If
				Else
					IsInteger = False
					' No need to go any further. Exit here
					' because entry was won't be Integer
					Exit Function
				End If
				' A leading sign counts toward ChrOrd so that the length comparison below still
				' holds.
				ChrOrd = ChrOrd + 1
			End If
		Next chr

		' This is it.  The length of ChrOrd should equal the length of the
		' string.  If it does, then the str is all zeros and integers.
		' The others are handled as they arise.
		If ChrOrd = Len(strValue) Then
			' If the value is larger than the largest integer, reject it
			If Val(strValue) > Short.MaxValue Or Val(strValue) < Short.MinValue Then
				IsInteger = False
			Else
				IsInteger = True
			End If
		End If


	End Function
End Class

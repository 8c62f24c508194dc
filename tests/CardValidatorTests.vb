Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

Public Class CardValidatorTests
    ''' <summary>
    ''' The native dup and dup2 calls from libc let StandInLine swap standard output, descriptor 1,
    ''' which any program this process starts inherits.
    ''' </summary>
    Private Declare Function dup Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function dup2 Lib "libc" (ByVal fd As Integer, ByVal fd2 As Integer) As Integer
    Private ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory
    Private ReadOnly StandIn As String = Path.Combine(Folder, "CardsUpdatCheck.exe")

    ' Runs the action and answers each message box it shows; returns their texts.
    Private Shared Function Answering(ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        ' A Windows Forms timer ticks only while messages are pumped, so boxes are answered from
        ' inside the modal loop that the action enters when it shows one.
        Using answerer As New Timer With {.Interval = 50}
            AddHandler answerer.Tick,
                Sub()
                    ' Every open form other than the validator counts as a box; its private
                    ' msgbox_text field holds the shown text, and closing it lets the action go
                    ' on.
                    For Each box In Application.OpenForms.OfType(Of Form)().Where(Function(f) TypeOf f IsNot CardValidator).ToList()
                        texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                        box.Close()
                    Next
                End Sub
            answerer.Start()
            action()
        End Using
        Return texts
    End Function

    ' Runs the action with standard output, which a started program inherits, sent to a file;
    ' returns the update client's line from it.
    Private Shared Function StandInLine(ByVal action As Action) As String
        Dim file = Path.GetTempFileName()
        Using capture As New FileStream(file, FileMode.Create)
            ' The original descriptor is kept so that standard output can be put back after the
            ' action.
            Dim saved = dup(1)
            dup2(capture.SafeFileHandle.DangerousGetHandle().ToInt32(), 1)
            Try
                action()
            Finally
                ' This runs in Finally, so a failing action still leaves the test host writing to
                ' its own output.
                dup2(saved, 1)
            End Try
        End Using
        ' The started client writes on its own, possibly after the action returns, so the file is
        ' polled 100 times at 100 ms, about ten seconds, before the method gives up with Nothing.
        For tries = 1 To 100
            Dim line = IO.File.ReadAllLines(file).FirstOrDefault(Function(l) l.StartsWith("CardsUpdatCheck started:"))
            If line IsNot Nothing Then Return line
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Fills in the number and presses the validate button; the caller disposes the returned form.
    ''' </summary>
    Private Shared Function Validated(ByVal number As String) As CardValidator
        Dim form As New CardValidator()
        ' The form is shown first because PerformClick does nothing on a button that cannot be
        ' selected, and a hidden button cannot be.
        form.Show()
        form.CardNumber.Text = number
        form.ValidateCard.PerformClick()
        Return form
    End Function

    <Fact>
    Public Sub ValidateCardShowsValidityAndType()
        Using form = Validated("4111111111111111")
            Assert.Equal("The card number is valid", form.Status.Text)
            Assert.Equal("Visa", form.Detected.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WrongCheckDigitIsInvalid()
        Using form = Validated("4111111111111112")
            ' Changing the last digit from 1 to 2 breaks the check digit; IsValid is asked
            ' directly as well as through the labels.
            Assert.False(form.IsValid("4111111111111112"))
            Assert.Equal("Invalid card number", form.Status.Text)
            Assert.Equal("Card detection error", form.Detected.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Every number here is reported valid, so only length and prefix choose the type: 15 digits
    ''' starting 2014 give enRoute, while 2031 gives Unknown card type.
    ''' </summary>
    <Theory>
    <InlineData("5555555555554444", "Mastercard")>
    <InlineData("4222222222222", "Visa")>
    <InlineData("378282246310005", "Amex")>
    <InlineData("36000000000008", "Diners")>
    <InlineData("30569309025904", "Diners")>
    <InlineData("201400000000009", "enRoute")>
    <InlineData("3530111333300000", "JCB")>
    <InlineData("213100000000001", "JCB")>
    <InlineData("180000000000002", "JCB")>
    <InlineData("203100000000003", "Unknown card type")>
    Public Sub CardTypeFollowsLengthAndPrefix(ByVal number As String, ByVal type As String)
        Using form = Validated(number)
            Assert.Equal("The card number is valid", form.Status.Text)
            Assert.Equal(type, form.Detected.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EmptyOrNonDigitNumberIsRefused()
        Dim form As CardValidator = Nothing
        ' The form is assigned inside the lambda, so it is declared outside it. An empty entry
        ' leaves Status blank, while spaces count as non-digits and mark the number invalid.
        Assert.Equal({"No number was entered. Try again"}, Answering(Sub() form = Validated("")))
        Assert.Equal("", form.Status.Text)
        form.Dispose()
        Assert.Equal({"Invalid credit card number entered"}, Answering(Sub() form = Validated("4111 1111 1111 1111")))
        Assert.Equal("Invalid card number", form.Status.Text)
        Assert.Equal("Card detection error", form.Detected.Text)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub StartLaunchesTheUpdateClientInTray()
        ' The program that is started inherits the redirected output and passes it on to the
        ' client it starts, so the client's line appears on this pipe.
        Dim info As New ProcessStartInfo(Path.Combine(Folder, "CreditCards.exe")) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using program = Process.Start(info)
            ' Reading runs on a task so that a silent program can't hang the test. After 60
            ' seconds the program is killed, its output closes, ReadLine returns Nothing and the
            ' assertion fails.
            Dim reading = Task.Run(Function()
                                       Dim line As String
                                       Do
                                           line = program.StandardOutput.ReadLine()
                                       Loop Until line Is Nothing OrElse line.StartsWith("CardsUpdatCheck started:")
                                       Return line
                                   End Function)
            reading.Wait(60000)
            program.Kill()
            Assert.Equal("CardsUpdatCheck started: /Tray", reading.Result)
        End Using
    End Sub

    <Fact>
    Public Sub CheckForUpdatesLaunchesTheUpdateClient()
        Using form As New CardValidator()
            form.Show()
            ' The button passes no arguments, so String.Join gives an empty string and the line
            ' ends with the space after the colon.
            Assert.Equal("CardsUpdatCheck started: ", StandInLine(Sub() form.UpdateCheck.PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub MissingUpdateClientIsReported()
        Dim expected = "Unable to launch: " & Folder.TrimEnd("/"c) & "\CardsUpdatCheck.exe"
        ' Moving the client aside makes the launch fail; Finally moves it back for the other
        ' tests.
        File.Move(StandIn, StandIn & ".away")
        Try
            Using form As New CardValidator()
                ' Showing the form already tries the launch and reports the failure, yet the form
                ' stays visible.
                Assert.Equal({expected}, Answering(Sub() form.Show()))
                Assert.True(form.Visible)
                Assert.Equal({expected}, Answering(Sub() form.UpdateCheck.PerformClick()))
            End Using
        Finally
            File.Move(StandIn & ".away", StandIn)
        End Try
    End Sub
End Class

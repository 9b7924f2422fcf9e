' Dialog that asks for a year to generate and hands it back through the shared
' modMiscellaneous.iYearToBeGenerated. Load clears that value to 0 and seeds the text box with
' "2000". The KeyPress filter lets only digits and Backspace through. Continue parses the text and
' checks that it lies between 1753 and 9998; it sets DialogResult to OK only when the year passes
' both checks. The FYI button shows instructions for building an exclusion list.
Partial Public Class frmGenGetYear

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click

        ' Clear the shared year first so a failed conversion leaves 0 behind rather than a year
        ' from an earlier run.
        modMiscellaneous.iYearToBeGenerated = 0

        Try
            ' CInt throws on text that is not a number, such as an empty box, and control goes to
            ' the Catch block below.
            modMiscellaneous.iYearToBeGenerated = CInt(tbYear.Text)

            ' The shared year already holds the rejected value here. The dialog stays open with
            ' the text selected so the user can type over it.
            If modMiscellaneous.iYearToBeGenerated < 1753 Then
                MsgBox("Year must be greater than 1752.", MsgBoxStyle.Information)
                tbYear.SelectAll()
                tbYear.Focus()
                Exit Sub
            End If

            If modMiscellaneous.iYearToBeGenerated > 9998 Then
                MsgBox("Year must be less than 9999.", MsgBoxStyle.Information)
                tbYear.SelectAll()
                tbYear.Focus()
                Exit Sub
            End If


        Catch exc As Exception

            ' The year was never assigned when CInt failed, so the shared value is still 0 and
            ' DialogResult is Cancel.
            MsgBox("Error." + vbCrLf + vbCrLf + exc.Message, MsgBoxStyle.Exclamation)
            Me.DialogResult = DialogResult.Cancel

            Exit Sub

        End Try

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub frmGenGetYear_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Tooltips are switched on or off to match the shared setting each time the dialog loads.
        If modMiscellaneous.blnToolTipsAreActive = True Then ToolTip1.Active = True Else ToolTip1.Active = False

        tbYear.Text = "2000"              ' initialize some value year 2000
        tbYear.SelectAll()

        ' Clear the year so that closing with Cancel leaves 0 for the caller.
        modMiscellaneous.iYearToBeGenerated = 0

    End Sub

    Private Sub btnFYI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFYI.Click
        Dim strInstructions As String

        strInstructions = "Refer to ""DateWhiz help"" [""Creating an exclusion list (Manually)""]" & vbCrLf
        strInstructions = strInstructions & "for details on how to create an exclusion list using Notepad." & vbCrLf & vbCrLf
        strInstructions = strInstructions & "DateWhiz comes with a sample exclusion list." & vbCrLf & vbCrLf
        strInstructions = strInstructions & "Simply put, using Notepad:" & vbCrLf & vbCrLf
        strInstructions = strInstructions & "a. Enter mm/dd/yyyy in columns 1 thru 10" & vbCrLf & vbCrLf
        strInstructions = strInstructions & "b. Dates must be in ascending sequence" & vbCrLf & vbCrLf
        strInstructions = strInstructions & "c. No duplicate dates" & vbCrLf & vbCrLf
        strInstructions = strInstructions & "d. If multiple years are entered, then no ""gap"" in years" & vbCrLf
        strInstructions = strInstructions & "    (i.e. 2002 dates must be followed by 2003 dates, etc.)" & vbCrLf
        strInstructions = strInstructions & "    (i.e. 2002 dates followed by 2004 dates are invalid)" & vbCrLf & vbCrLf
        strInstructions = strInstructions & "Example of an exclusion list:" & vbCrLf & vbCrLf
        strInstructions = strInstructions & "12/25/2002" & vbCrLf
        strInstructions = strInstructions & "02/28/2003" & vbCrLf
        strInstructions = strInstructions & "07/04/2003" & vbCrLf
        strInstructions = strInstructions & "12/25/2003" & vbCrLf
        strInstructions = strInstructions & "01/01/2004" & vbCrLf
        strInstructions = strInstructions & "02/15/2004"

        MsgBox(strInstructions)

    End Sub

    Private Sub tbYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbYear.KeyPress

        Dim intKey As Integer = Asc(e.KeyChar)

        Select Case intKey

            ' Backspace is passed through so the user can still delete digits.
            Case Keys.Back
                e.Handled = False

            ' The key is tested as if appended to the end of the current text, ignoring the caret
            ' and any selection. For example, with "2000" selected after Load, pressing 1 tests
            ' "20001", which passes, and the typed digit then replaces the selection.
            Case 48 To 57       ' only digits 0,1,2,...,9
                Dim strLiteral As String = tbYear.Text
                strLiteral = strLiteral + Chr(intKey)
                If Not IsNumeric(strLiteral) Then
                    e.Handled = True
                Else
                    Dim intYear As Integer
                    Try
                        ' The parsed number is not kept; the conversion only decides whether the
                        ' key is blocked.
                        intYear = CInt(strLiteral)
                    Catch inv As InvalidCastException
                        e.Handled = True
                    End Try
                End If

            ' Every other character, including signs, separators and spaces, is discarded.
            Case Else
                e.Handled = True

        End Select

    End Sub


End Class

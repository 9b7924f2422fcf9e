' Shows a registration reminder whose buttons decide the DialogResult the caller sees. Continue
' closes with Cancel. Register Now keeps asking through an InputBox until it gets an accepted key
' or an empty reply. An accepted key is eight digits forming a nonzero multiple of 7. On success
' it saves each digit as its own setting under DateWhiz/General, sets the shared
' blnPgmIsRegistered and returns OK.
#Region "Option Statements"
Option Strict On
Option Explicit On
#End Region

Public Class frmNag

#Region "Constants"
#End Region

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmNag_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblNag.Text = _
            "If you find this application useful, then please register it by sending $10 (U.S.) for each license needed to:" & vbCrLf & _
            vbCrLf & _
            "Pat Sample" & vbCrLf & _
            "P.O. box 1000" & vbCrLf & _
            "Sampleton, CA  90000-0000" & vbCrLf & _
            vbCrLf & _
            "e-mail: registration@mail.example" & vbCrLf & _
            vbCrLf & _
            "Include your e-mail address so that a registration key(s) may be sent to you." & vbCrLf & _
            vbCrLf & _
            "This will include you on the mailing list for fixes, enhancements, etc."

    End Sub

    Private Sub btnRegisterNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegisterNow.Click

        ' Preset to Cancel so that every exit except a successful key reports Cancel to the
        ' caller.
        Me.DialogResult = DialogResult.Cancel

        Dim strPromptForRegKey As String = "Enter 8 digit numeric registration code"
        Dim strValueForInputRegKey As String
        Dim strTitleForInputRegKey As String = "DateWhiz Registration Input"

        Dim dblRegKey As Double
        Dim dblRegKeyMod7 As Double
        Dim strRegKey As String

        Dim intRegPtr As Integer
        Dim blnIsNum As Boolean

        Dim strTemp As String

GetNewInput:

        ' The prompt is refilled with this default on every retry, and each GoTo below returns
        ' here.
        strValueForInputRegKey = "11111111"
        strRegKey = InputBox(strPromptForRegKey, strTitleForInputRegKey, strValueForInputRegKey, 250, 200)

        ' InputBox returns an empty string both for its Cancel button and for a cleared box, so
        ' either one ends the process with Cancel.
        If strRegKey = "" Then
            MsgBox("You have cancelled the registration process.")
            Me.Close()
            Return
        End If

        If Len(strRegKey) <> 8 Then
            MsgBox("Registration key length must be 8 and it is not.")
            GoTo GetNewInput
        End If

        ' Tests one character at a time and stops at the first non-numeric one, leaving blnIsNum
        ' False for the check below.
        For intRegPtr = 1 To 8 Step 1
            blnIsNum = IsNumeric(Mid(strRegKey, intRegPtr, 1))
            If Not blnIsNum Then
                Exit For
            End If
        Next intRegPtr

        If Not blnIsNum Then
            MsgBox("Registration key entered is not numeric.")
            GoTo GetNewInput
        End If

        dblRegKey = Val(strRegKey)

        ' Eight zeros pass the length and digit checks but give 0, which is rejected here; without
        ' this check, 0 Mod 7 = 0 would be accepted.
        If dblRegKey = 0 Then
            MsgBox("Registration key is invalid." & vbCrLf & _
                   vbCrLf & _
                   "Check value entered" & vbCrLf & _
                   "No transposed digits" & vbCrLf & _
                   "All numeric" & vbCrLf & _
                   "Key must be exactly 8 digits in length" & vbCrLf & _
                   vbCrLf & _
                   "Registration process may be cancelled by entering no input." & vbCrLf & _
                   vbCrLf & _
                   "Thank you." _
                  )
            GoTo GetNewInput
        End If

        ' The key is accepted only when it divides evenly by 7. The prefilled 11111111 leaves
        ' remainder 4 and is rejected, while 00000014 leaves 0 and is accepted.
        dblRegKeyMod7 = dblRegKey Mod 7

        If dblRegKeyMod7 = 0 Then
            ' Formatting with "00000000" puts back the leading zeros that Val dropped, so
            ' Substring positions 0 through 7 each hold exactly one digit.
            strTemp = Format(dblRegKey, "00000000")
            SaveSetting("DateWhiz", "General", "b", strTemp.Substring(0, 1))
            SaveSetting("DateWhiz", "General", "e", strTemp.Substring(1, 1))
            SaveSetting("DateWhiz", "General", "gg", strTemp.Substring(2, 1))
            SaveSetting("DateWhiz", "General", "l", strTemp.Substring(3, 1))
            SaveSetting("DateWhiz", "General", "r", strTemp.Substring(4, 1))
            SaveSetting("DateWhiz", "General", "y", strTemp.Substring(5, 1))
            SaveSetting("DateWhiz", "General", "cc", strTemp.Substring(6, 1))
            SaveSetting("DateWhiz", "General", "ff", strTemp.Substring(7, 1))
            blnPgmIsRegistered = True
            MsgBox("Registration successful." & vbCrLf & _
                   vbCrLf & _
                   "Thank You!!")
            ' Setting OK here overrides the earlier Cancel preset, so the caller can tell that
            ' registration succeeded.
            Me.DialogResult = DialogResult.OK
        Else
            MsgBox("Registration key is invalid." & vbCrLf & _
                   vbCrLf & _
                   "Check value entered" & vbCrLf & _
                   "No transposed digits" & vbCrLf & _
                   "All numeric" & vbCrLf & _
                   "Key must be exactly 8 digits in length" & vbCrLf & _
                   vbCrLf & _
                   "Registration process may be cancelled by entering no input" & vbCrLf & _
                   "(clearing input box) or clicking ""cancel button""." & vbCrLf & _
                   vbCrLf & _
                   "Thank you." _
                  )
            GoTo GetNewInput
        End If

        ' Reached only after a successful key, because every failure path loops back or returns
        ' early.
        Me.Close()

    End Sub

End Class

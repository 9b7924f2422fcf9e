''' <summary>
''' Collects an exclusion list file to edit and a separate save file name, then checks the list's
''' dates before closing with OK. The two browse buttons write their choices into the shared
''' sEditListFilename and sEditListSavename, and update sLastDirectory1 so the next dialog opens in
''' the last folder used. Continue refuses to run until both names are set and differ. It then reads
''' the chosen file, fills ArrayForGenExclusions, sets the low and high boundary dates and sets
''' iNbrOfEntriesInExclusionListArray. Cancel clears both names before closing.
''' </summary>
Public Class frmEditGetFilename

    ' Added: 2013.10.06
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Both names are cleared so that no earlier selection is left over once the dialog is
        ' cancelled.
        sEditListSavename = ""
        sEditListFilename = ""
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ' Added: 2013.10.06
    Private Sub btnGetFilename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetFilename.Click

        Dim ofdFile As OpenFileDialog

        ' The name is cleared first, so a cancelled or failed pick leaves no file selected, and
        ' Continue will then ask for one.
        sEditListFilename = ""

        Try
            ofdFile = New OpenFileDialog

            ofdFile.Filter = "Exclusion Lists (*.txt)|*.txt|All Files (*.*)|*.*"
            ofdFile.FilterIndex = 0
            ofdFile.InitialDirectory = sLastDirectory1
            ofdFile.ReadOnlyChecked = True
            ofdFile.Title = "Find and select one Exclusion List file for editing."
            ofdFile.Multiselect = False

            If ofdFile.ShowDialog() = Windows.Forms.DialogResult.OK Then

                sEditListFilename = ofdFile.FileName
                ofdFile.Dispose()
                ofdFile = Nothing

                ' The chosen file's folder becomes the starting folder for both the open and the
                ' save dialogs.
                sLastDirectory1 = IO.Path.GetDirectoryName(sEditListFilename)

            Else
                sEditListFilename = ""
                ofdFile.Dispose()
                ofdFile = Nothing

                btnGetFilename.Focus()
            End If

        Catch ex As Exception
            ' If the dialog fails before a file is chosen, the name passed here is still empty.
            InputFileError(sEditListFilename, ex.Message)
            sEditListFilename = ""
            btnGetFilename.Focus()
        End Try

    End Sub

    ' Added: 2013.10.06
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim sfdFile As SaveFileDialog

        ' This is cleared for the same reason as the edit file name, so a cancelled save pick
        ' blocks Continue.
        sEditListSavename = ""

        Try
            sfdFile = New SaveFileDialog

            sfdFile.Filter = "Exclusion Lists (*.txt)|*.txt|All Files (*.*)|*.*"
            sfdFile.FilterIndex = 0
            sfdFile.InitialDirectory = sLastDirectory1
            sfdFile.Title = "Select/Enter exclusion list save filename."

            If sfdFile.ShowDialog() = Windows.Forms.DialogResult.OK Then

                sEditListSavename = sfdFile.FileName
                sfdFile.Dispose()
                sfdFile = Nothing

                sLastDirectory1 = IO.Path.GetDirectoryName(sEditListSavename)
            Else
                sEditListSavename = ""
                sfdFile.Dispose()
                sfdFile = Nothing

                btnSave.Focus()
            End If

        Catch ex As Exception
            OutputFileError(sEditListSavename, ex.Message)
            sEditListSavename = ""
            btnSave.Focus()
        End Try


    End Sub

    ' Added: 2013.10.07
    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click

        Dim dtPreviousDate As Date

        Dim blnError As Boolean

        ' The checks run in order, so the user is sent to the edit file button before the save
        ' button.
        If sEditListFilename = "" Then
            MsgBox("No exclusion list file selected for editing.", vbInformation)
            btnGetFilename.Focus()
            Exit Sub
        End If

        If sEditListSavename = "" Then
            MsgBox("No save file selected.", vbInformation)
            btnSave.Focus()
            Exit Sub
        End If

        ' Reading from and saving to the same file is refused, whatever the letter case.
        If String.Equals(sEditListSavename, sEditListFilename, StringComparison.OrdinalIgnoreCase) Then
            MsgBox("Edit exclusion list and save file names may not be identical." & cstrSkipLines & sEditListFilename, vbInformation)
            btnGetFilename.Focus()
            Exit Sub
        End If

        ' Read file.
        ' Parse lines in the exclusion list file.  Determine if input line contains a date or a comment.

        blnError = False

        ' The boundaries are reset so that a failed or empty read cannot keep values from an
        ' earlier file.
        dtEditDateBoundaryLow = Nothing
        dtEditDateBoundaryHigh = Nothing

        Try
            Dim fsFile As New System.IO.FileStream(sEditListFilename, IO.FileMode.Open, IO.FileAccess.Read)
            Dim sreader As New System.IO.StreamReader(fsFile)
            Dim strInput As String
            Dim iGenArrayIndex As Integer = -1
            Dim dtTempHold As Date
            Dim strTempHold As String

            Try
                ' Peek returns -1 at the end of the stream. Blank lines are skipped, and lines
                ' that do not start with a digit are treated as comments and ignored.
                Do While Not sreader.Peek = -1
                    strInput = sreader.ReadLine

                    If Len(strInput) <> 0 Then
                        ' A line starting with a digit must be a date. Only its first 10
                        ' characters go to CDate, so any text after them is ignored. A 9-character
                        ' line starting with a digit is rejected outright, and CDate throws if the
                        ' 10 characters do not form a date.
                        If IsNumeric(strInput.Substring(0, 1)) Then
                            If Len(strInput) < 10 Then
                                Throw New Exception("Exclusion list has an invalid date.  Specifically failed line length requirement of 10 characters minimum." & cstrSkipLines & strInput)
                            End If

                            strTempHold = strInput.Substring(0, 10)
                            ' For the first date the index goes from -1 to 0. The array is
                            ' re-created with one slot, and that date becomes both the low and the
                            ' high boundary.
                            If iGenArrayIndex < 0 Then
                                iGenArrayIndex += 1

                                dtEditDateBoundaryLow = CDate(strTempHold)
                                dtEditDateBoundaryHigh = CDate(strTempHold)

                                ReDim ArrayForGenExclusions(iGenArrayIndex)

                                ArrayForGenExclusions(iGenArrayIndex) = dtEditDateBoundaryLow

                                dtPreviousDate = dtEditDateBoundaryLow
                            Else
                                ' Check date sequence.
                                dtTempHold = CDate(strTempHold)
                                ' The test is strictly greater-than, so a date repeated on the
                                ' next date line also raises the sequence error.
                                If dtTempHold > dtPreviousDate Then
                                    dtPreviousDate = dtTempHold
                                Else
                                    Throw New Exception _
                                    ("Exclusion list dates are not in ascending sequence." & _
                                        cstrSkipLines & dtPreviousDate.ToShortDateString & vbCrLf & _
                                        dtTempHold.ToShortDateString)
                                End If

                                iGenArrayIndex += 1
                                ' The array grows by one slot for each date, and Preserve keeps
                                ' the entries already stored.
                                ReDim Preserve ArrayForGenExclusions(iGenArrayIndex)
                                ArrayForGenExclusions(iGenArrayIndex) = dtTempHold

                                ' Because the dates must ascend, the last date accepted is always
                                ' the high boundary.
                                dtEditDateBoundaryHigh = CDate(strTempHold)
                            End If
                        End If
                    End If
                Loop

                ' If no line was a date, the count is set to zero and Exit Try leaves early. The
                ' Finally block still closes the reader. The array keeps whatever it held before.
                If iGenArrayIndex < 0 Then
                    iNbrOfEntriesInExclusionListArray = 0
                    Exit Try
                End If

                ' This equals iGenArrayIndex + 1. For example, three date lines give index 2 and a
                ' count of 3.
                iNbrOfEntriesInExclusionListArray = ArrayForGenExclusions.Length

            Catch ex As Exception
                ' Parse and sequence errors land here. Clearing the name forces a new pick before
                ' Continue can succeed.
                InputFileError(sEditListFilename, ex.Message)
                sEditListFilename = ""
                blnError = True
            Finally
                ' Closing the reader also closes the underlying FileStream, whether the read
                ' succeeded or not.
                sreader.Close()
            End Try

        Catch ex As Exception
            ' Failures while opening the file, such as a missing path, land here, before any
            ' reader has been created.
            blnError = True
            InputFileError(sEditListFilename, ex.Message)
            sEditListFilename = ""
        End Try

        If blnError = True Then
            btnGetFilename.Focus()
            Exit Sub
        End If

        ' Only a clean read gets this far. A file with no lines starting with a digit is rejected
        ' here.
        If iNbrOfEntriesInExclusionListArray < 1 Then
            MsgBox("No dates in exclusion list." & cstrSkipLines & sEditListFilename, vbInformation)
            sEditListFilename = ""
            Exit Sub
        End If

        ' OK is returned only after both names are set and at least one date has been loaded.
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()

    End Sub

    ' Added: 2013.12.09; to handle pops ups for this form.
    Private Sub frmEditGetFilename_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Pop-up help on this form follows the program-wide tooltip setting each time the form
        ' loads.
        If blnToolTipsAreActive = True Then
            ToolTip1.Active = True
        Else
            ToolTip1.Active = False
        End If

    End Sub


End Class

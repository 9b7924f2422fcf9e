Public Class frmExtractOptions

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnExtract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExtract.Click
        ' -----------------------------------------------------------------------------------------------
        ' create text file containing all dates up to the cut-off date (either inclusive or exclusive,
        ' or all dates afterwards (inclusive or exclusive) depending on radio radio selection
        '
        '
        ' The output from this procedure is file containing "extracted" records.
        ' -----------------------------------------------------------------------------------------------
        ' = initialisation =
        Dim blnCopySwitch As Boolean
        Dim otw As IO.StreamWriter
        Dim oFS As IO.FileStream
        Dim newrecord As String = ""
        Dim newrecordMarker As String
        Dim dtextractedFileDate As Date
        Dim dtcutoffdate As Date
        Dim dtextractedFileDateMinBoundary As Date
        Dim dtextractedFileDateMaxBoundary As Date


        ' = ask user to confirm the selected cut-off date =

        If MsgBox("Please verify cut-off date desired is: " & DateTimePicker1.Value.ToShortDateString(), MsgBoxStyle.YesNo) = vbNo Then
            DateTimePicker1.Focus()
            Exit Sub
        End If

        ' = delete output file from previous run if it exists =
        Try
            ' File.Delete does not throw for a missing file. Other failures are ignored here and
            ' surface at CreateNew.
            IO.File.Delete(sExtractionListSavename)
        Catch ex As Exception
            ' no action
        End Try

        ' = check that input file can be open =
        Dim iFS As IO.FileStream
        Dim iStreamReader As IO.StreamReader

        Try
            ' This only tests that the input can be opened. Closing the reader also closes iFS,
            ' which is opened again later.
            iFS = New IO.FileStream(sExtractionListFilename, IO.FileMode.Open, IO.FileAccess.Read)
            iStreamReader = New IO.StreamReader(iFS)
            iStreamReader.Close()
        Catch ex As Exception
            ' report error
            InputFileError(sExtractionListFilename, ex.Message)
            btnCancel.Focus()
            Exit Sub
        End Try

        ' = define number of records extracted  =
        Dim intCount As Integer = 0

        ' = construct ** attrib record  =
        newrecordMarker = "** DateWhiz "

        ' = open files to physically save the dates extracted =
        Try

            ' = create and open filestream for output file =
            oFS = New IO.FileStream(sExtractionListSavename, IO.FileMode.CreateNew, IO.FileAccess.Write)
            ' CreateNew throws if the file still exists, so this depends on the delete above. That
            ' exception goes to the catch below, which deletes the output file.
            otw = New IO.StreamWriter(oFS)

            ' = create and open filestream for input file =
            iFS = New IO.FileStream(sExtractionListFilename, IO.FileMode.Open, IO.FileAccess.Read)
            iStreamReader = New IO.StreamReader(iFS)

            ' = initialise dates =

            dtextractedFileDate = CDate(Me.DateTimePicker1.MinDate.ToShortDateString())
            ' Going through ToShortDateString and CDate drops the time of day, so records are
            ' compared by date only.
            dtcutoffdate = CDate(Me.DateTimePicker1.Value.ToShortDateString())

            ' = set date boundaries to exclusion list file read from disk =
            dtextractedFileDateMinBoundary = CDate(Me.DateTimePicker1.MinDate.ToShortDateString())
            dtextractedFileDateMaxBoundary = CDate(Me.DateTimePicker1.MaxDate.ToShortDateString())

            ' = create ** attrib record =
            newrecordMarker = newrecordMarker & System.DateTime.Now.ToLongDateString
            newrecordMarker = newrecordMarker & " " & System.DateTime.Now.ToLongTimeString()
            newrecordMarker = newrecordMarker & "  Extract "
            ' The Begin and End markers share one timestamp taken at the start of the run.
            otw.WriteLine(newrecordMarker & "  Begin")

            ' = initially at beginning of list before any record is read, we need to set the copy switch blnCopySwitch =

            blnCopySwitch = SetCopySwitchState(dtextractedFileDate, dtcutoffdate)

            ' = for each record ... =
            Do While iStreamReader.Peek <> -1

                ' = get new record =
                newrecord = iStreamReader.ReadLine()

                ' = output short records as is =
                ' (any dashes, lines, date inside brackets or any comment lines)

                If Len(newrecord) < 10 Then
                    ' Lines that are not dates never change the copy switch. They are copied only
                    ' while the last date read was on the selected side, so they stay with the
                    ' block of dates they sit in. Before the first date, the switch comes from the
                    ' picker's MinDate. With "prior", header lines are therefore copied. With
                    ' "following", they are copied only when the cut-off equals MinDate and
                    ' cbEqual is checked.
                    If blnCopySwitch = True Then
                        otw.WriteLine(newrecord)
                    End If
                    ' Skipping to getNextrecord leaves both the switch and intCount unchanged.
                    GoTo getNextrecord

                Else     ' = long records =

                    ' if not date i.e. any comment lines with characters in columns 1 to 10 then output and go to get next record

                    If Not IsNumeric(newrecord.Substring(0, 1)) Then
                        If blnCopySwitch = True Then
                            otw.WriteLine(newrecord)
                        End If
                        GoTo getNextrecord

                    Else

                        Try
                            ' The length check above guarantees at least 10 characters. CDate
                            ' parses with the current culture, and a line that fails to parse is
                            ' passed through like a comment.
                            dtextractedFileDate = CDate(newrecord.Substring(0, 10))
                        Catch
                            ' write the data for the extracted file record read (not a date in year-month-day construction)
                            ' rather than blank in the extracted file.
                            If blnCopySwitch = True Then
                                otw.WriteLine(newrecord)
                            End If
                            GoTo getNextrecord

                        End Try

                    End If

                End If

                ' = a date has been extracted successfully. =

                ' = set copy switch based on record date value = 

                blnCopySwitch = SetCopySwitchState(dtextractedFileDate, dtcutoffdate)

                ' = check if output file is to be updated =

                If blnCopySwitch = True Then
                    otw.WriteLine(newrecord)
                    ' Only date lines are counted, so a run that copies only comments and markers
                    ' reports "No dates extracted."
                    intCount = intCount + 1

                End If

getNextrecord:

            Loop

            ' EOF list reached

            ' = create ** attrib record =
            otw.WriteLine(newrecordMarker & "  End")

            ' = close the file streams to ensure last data from stream is flushed =

            iStreamReader.Close()

            ' = close file stream =
            otw.Close()


        Catch ex As Exception

            ' report error
            InputFileError(sExtractionListFilename, ex.Message)
            Try
                ' = close both files, so the extraction file can be deleted =
                iStreamReader.Close()
                If Not otw Is Nothing Then otw.Close()
            Catch
                ' the writer's stream is closed even when its last flush fails
            End Try
            Try
                ' = delete extraction file =
                IO.File.Delete(sExtractionListSavename)
            Catch
                ' no action required
            End Try
            btnCancel.Focus()
            Exit Sub

        End Try

        ' = check number of dates extracted =
        If intCount > 0 Then
            MsgBox("Extract successful." & vbCrLf & vbCrLf & sExtractionListSavename, MsgBoxStyle.Information)
        Else
            ' The dialog stays open and the file names are kept, so another cut-off can be tried.
            ' The written file, holding markers and any passed-through lines, is left on disk
            ' until the next run deletes it.
            MsgBox("No dates extracted.", MsgBoxStyle.Information)
            btnCancel.Focus()
            Exit Sub
        End If

        ' = finished extract =
        sExtractionListFilename = ""
        sExtractionListSavename = ""
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        sExtractionListSavename = ""
        sExtractionListFilename = ""
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmExtractOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' = set date boundaries to exclusion list file read from disk =
        DateTimePicker1.MinDate = dtExtractDateBoundaryLow
        DateTimePicker1.MaxDate = dtExtractDateBoundaryHigh

        ' = display date range for selection to be extracted from exclusion list =
        Me.lblDateBoundaryLow.Text = dtExtractDateBoundaryLow.ToShortDateString
        Me.lblDateBoundaryHigh.Text = dtExtractDateBoundaryHigh.ToShortDateString

        ' = tool tips =
        If blnToolTipsAreActive = True Then
            ToolTip1.Active = True
        Else
            ToolTip1.Active = False
        End If

    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Dim sHelpdata As String
        sHelpdata = "Cut-off date required to be between the low date boundary and high date boundary (inclusive)." & vbCrLf
        sHelpdata = sHelpdata & vbCrLf & "Cut-off date not required to be in exclusion list." & vbCrLf
        sHelpdata = sHelpdata & vbCrLf & "Depending on selection made, dates in exclusion list are:"
        sHelpdata = sHelpdata & vbCrLf & "a. copied from file beginning up to the cut-off date or"
        sHelpdata = sHelpdata & vbCrLf & "b. copied from the cut-off date to the end of the file" & vbCrLf
        sHelpdata = sHelpdata & vbCrLf & "Exclusion list being extracted from:"
        sHelpdata = sHelpdata & vbCrLf & sExtractionListFilename & vbCrLf
        sHelpdata = sHelpdata & vbCrLf & "Saved to:"
        sHelpdata = sHelpdata & vbCrLf & sExtractionListSavename

        MsgBox(sHelpdata)

    End Sub

    ''' <summary>
    ''' Returns True when the date lies on the side chosen by the radio buttons, and cbEqual makes
    ''' the comparison inclusive. With a cut-off of 15 Mar, "prior" without cbEqual copies 14 Mar
    ''' but not 15 Mar. If neither radio button is checked, the function returns the Boolean
    ''' default, False.
    ''' </summary>
    Private Function SetCopySwitchState(ByVal dtextractedFileDate As Date, ByVal dtcutoffdate As Date) As Boolean
        If rbPrior.Checked = True Then
            If cbEqual.Checked = True Then
                If dtextractedFileDate > dtcutoffdate Then
                    SetCopySwitchState = False
                Else
                    SetCopySwitchState = True
                End If
            Else
                If dtextractedFileDate < dtcutoffdate Then
                    SetCopySwitchState = True
                Else
                    SetCopySwitchState = False
                End If
            End If
        ElseIf rbFollowing.Checked = True Then
            If cbEqual.Checked = True Then
                If dtextractedFileDate < dtcutoffdate Then
                    SetCopySwitchState = False
                Else
                    SetCopySwitchState = True
                End If
            Else
                If dtextractedFileDate > dtcutoffdate Then
                    SetCopySwitchState = True
                Else
                    SetCopySwitchState = False
                End If
            End If
        Else
            'ignore
        End If

    End Function

End Class

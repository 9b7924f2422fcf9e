' Lets the user mark days of the displayed month as exclusions, save the exclusion list to a text
' file and clear the current month's marks. A day click builds a date from the current calendar
' month and year plus the label text, then binary-searches ArrayForGenExclusions: a missing date
' is added and shown aqua, a present one is removed and shown white. Save writes a timestamped
' Begin line, one MM/dd/yyyy line per array element and a matching End line, then closes the form
' with OK. Array.BinarySearch assumes the array is in ascending order, so every lookup here
' depends on that order.
Partial Public Class frmEditFinal
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnSaveList As System.Windows.Forms.Button
    Friend WithEvents lbl42 As System.Windows.Forms.Label
    Friend WithEvents lbl41 As System.Windows.Forms.Label

    ''' <summary>
    ''' Clear walks this collection and treats each item as a day label.
    ''' </summary>
    Private myLblDays As New Collection
    Dim myLblDay As Label

    Private Sub lbl41_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl41.Click
        ' Labels whose text is empty or "00" are skipped, so no date is built for them.
        If lbl41.Text <> "" And lbl41.Text <> "00" Then
            ' The month and year are zero-padded into a #MM/dd/yyyy# literal, so month 3 becomes
            ' "03" before the label's day text is inserted.
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl41.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)

            ' A negative BinarySearch result means the date is not in the array, so the click adds
            ' it; otherwise the click removes it.
            If iIndexLocnOfArrayEntry < 0 Then
                lbl41.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl41.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub

    Private Sub lbl42_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl42.Click
        If lbl42.Text <> "" And lbl42.Text <> "00" Then
            myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl42.Text & "/" & Format(dtCurrentCalendarMonthYear.Year, "0000") & "#")
            iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)

            If iIndexLocnOfArrayEntry < 0 Then
                lbl42.BackColor = Color.Aqua
                InsertIntoArray(myLookUpDate)
            Else
                lbl42.BackColor = Color.White
                DeleteFromArray(myLookUpDate)
            End If
        End If
    End Sub

    Private Sub btnSaveList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveList.Click

        Dim bNoErrors As Boolean = True

        ' An empty list is refused before the delete below, so any existing file is left
        ' untouched.
        If iNbrOfEntriesInExclusionListArray = 0 Then
            MsgBox("No selections have been provided." & vbNewLine & vbNewLine & _
                   "There are no entries for an exclusion list.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Try
            ' The old file must go first because FileMode.CreateNew throws if the file exists.
            ' Delete errors are ignored, so a locked file fails at CreateNew and reaches the outer
            ' Catch.
            System.IO.File.Delete(sEditListSavename)
        Catch
        End Try

        Dim objFileStream As System.IO.FileStream   'A file stream instance is declared
        Dim objStreamWriter As System.IO.StreamWriter

        Dim sDispString As String

        Dim iDay, iMonth, iYear As Integer
        Dim sDate As String
        Dim iCtr As Integer

        Try
            objFileStream = New System.IO.FileStream(sEditListSavename, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
            objStreamWriter = New System.IO.StreamWriter(objFileStream)

            Try
                ' Both the Begin and End lines reuse this string, so they carry the same
                ' timestamp.
                sDispString = "** DateWhiz "
                sDispString += Date.Now.ToLongDateString()
                sDispString += " " & Date.Now.ToLongTimeString()
                sDispString += "  Edit "
                objStreamWriter.WriteLine(sDispString & "  Begin")

                ' Every element through the upper bound is written, and each is padded the same
                ' way as on input.
                For iCtr = 0 To ArrayForGenExclusions.GetUpperBound(0)
                    iMonth = ArrayForGenExclusions(iCtr).Month
                    iDay = ArrayForGenExclusions(iCtr).Day
                    iYear = ArrayForGenExclusions(iCtr).Year
                    sDate = Format(iMonth, "00") & "/" & Format(iDay, "00") & "/" & Format(iYear, "0000")   ' Complete date for output file.
                    objStreamWriter.WriteLine(sDate)
                Next iCtr
                objStreamWriter.WriteLine(sDispString & "  End")

            Catch ex As Exception
                OutputFileError(sEditListSavename, ex.Message)
                btnSaveList.Focus()
                bNoErrors = False
            Finally
                ' Closing in Finally releases the handle even after a write error, so the partial
                ' file can be deleted below.
                objStreamWriter.Close()
            End Try

            ' After a write failure, the partial file is removed and the save name is cleared, and
            ' the form stays open without the success message.
            If Not bNoErrors Then
                Try
                    System.IO.File.Delete(sEditListSavename)
                Catch
                Finally
                    sEditListSavename = ""
                End Try
                btnSaveList.Focus()
                Exit Sub    ' exit since there was a file i/o error
            End If

        Catch ex As Exception
            ' This Catch handles failures from opening the stream, including the CreateNew clash
            ' described above.
            OutputFileError(sEditListSavename, ex.Message)
            sEditListSavename = ""
            btnSaveList.Focus()
            Exit Sub
        End Try

        MsgBox("Edit successful." & vbNewLine & vbNewLine & _
               sEditListSavename, MsgBoxStyle.OkOnly)

        ' Setting DialogResult to OK tells a ShowDialog caller that the list was saved.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        If iNbrOfEntriesInExclusionListArray = 0 Then Exit Sub

        Try

            For Each myLblDay In myLblDays
                If myLblDay.Text <> "" And myLblDay.Text <> "00" Then
                    myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & myLblDay.Text & "/" & Format(DatePart(DateInterval.Year, dtCurrentCalendarMonthYear), "0000") & "#")
                    iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)

                    ' Only dates already in the array are removed, and only for day labels of the
                    ' displayed month. Exclusions from other months stay in the array.
                    If iIndexLocnOfArrayEntry >= 0 Then
                        DeleteFromArray(myLookUpDate)
                        myLblDay.BackColor = Color.White
                    End If
                End If
            Next

        Catch
        End Try

    End Sub
End Class

Partial Public Class frmGenFinal
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lbl42 As System.Windows.Forms.Label
    Friend WithEvents lbl41 As System.Windows.Forms.Label

    Dim myLblDays As New Collection
    Dim myLblDay As Label

    Private Sub lbl41_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl41.Click

        'This is the exclusion button

        If lbl41.Text = "" Or lbl41.Text = "00" Then Exit Sub

        ' The month comes from the displayed calendar but the year from iYearToBeGenerated, so
        ' with month 3, label "7" and year 2024 the string is "#03/7/2024#".
        myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl41.Text & "/" & Format(iYearToBeGenerated, "0000") & "#")

        'Determine if the date being clicked is in the listing of entries already made. 

        iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)

        'If a negative value is returned, then the entry was not found in the array (ie. an as yet unused day was clicked).

        If iIndexLocnOfArrayEntry < 0 Then

            'An empty day was clicked, so we want to change its backcolor to Aqua to indicate being selected for exclusion.

            lbl41.BackColor = Color.Aqua

            'The entry has to be inserted into the exclusions array

            InsertIntoArray(myLookUpDate)

        Else

            'An entry was clicked that was in the exclusions array, so we want to change its backcolor to White to indicate that it has been de-selected
            lbl41.BackColor = Color.White

            'The entry has to be deleted from the exclusions array.

            DeleteFromArray(myLookUpDate)

        End If
    End Sub

    Private Sub lbl42_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl42.Click

        ' Same toggle as lbl41: a day not yet in the list is added and shown Aqua, and a listed
        ' day is removed and shown White.
        If lbl42.Text = "" Or lbl42.Text = "00" Then Exit Sub

        myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & lbl42.Text & "/" & Format(iYearToBeGenerated, "0000") & "#")

        'Determine if the date being clicked is in the listing of entries already made. 

        iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)

        'If a negative value is returned, then the entry was not found in the array (ie. an as yet unused day was clicked).

        If iIndexLocnOfArrayEntry < 0 Then

            'An empty day was clicked, so we want to change its backcolor to Aqua to indicate being selected for exclusion.

            lbl42.BackColor = Color.Aqua

            'The entry has to be inserted into the exclusions array

            InsertIntoArray(myLookUpDate)

        Else

            'An entry was clicked that was in the exclusions array, so we want to change its backcolor to White to indicate that it has been de-selected
            lbl42.BackColor = Color.White

            'The entry has to be deleted from the exclusions array.

            DeleteFromArray(myLookUpDate)

        End If
    End Sub

    Private Sub btnGenerateList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerateList.Click


        Dim bNoErrors As Boolean
        Dim mySaveFileDialog1 As SaveFileDialog
        Dim sOutputFileName As String
        Dim fsFileStreamObject As System.IO.FileStream
        Dim swStreamWriterObject As System.IO.StreamWriter
        Dim iLoopCtr1 As Integer
        Dim iDay, iMonth, iYear As Integer
        Dim sDate, sStamp As String


        sOutputFileName = ""

        ' This stays True unless writing the lines fails; it decides below whether the partial
        ' file is deleted.
        bNoErrors = True

        'Do the check to see if some choice(s) exist.  If so, then continue.  if not, then advise them and exit 

        If iNbrOfEntriesInExclusionListArray = 0 Then
            MsgBox("No selections have been provided." & vbCrLf & vbCrLf & "There are no entries for an exclusion list.", MsgBoxStyle.Information)
            Exit Sub
        End If

        'Obtain the name of a text file to which the program will write out the data

        Try
            mySaveFileDialog1 = New SaveFileDialog

            With mySaveFileDialog1
                .Filter = "Exclusion Lists (*.txt)|*.txt|All Files (*.*)|*.*"
                .FilterIndex = 0
                .InitialDirectory = sLastDirectory1
                .Title = "Enter name of new Exclusion List file to be saved."
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    sOutputFileName = .FileName
                    .Dispose()
                    mySaveFileDialog1 = Nothing
                    ' The folder is remembered so the next save dialog opens in the same place.
                    sLastDirectory1 = System.IO.Path.GetDirectoryName(sOutputFileName)
                Else
                    'Cancel selected; abandon processing without generating a list file
                    sOutputFileName = ""
                    .Dispose()
                    mySaveFileDialog1 = Nothing
                    Me.btnCancel.Focus()
                    Exit Sub
                End If
            End With
        Catch ex As Exception

            ' sOutputFileName may still be empty here if the dialog failed before a name was
            ' chosen.
            OutputFileError(sOutputFileName, ex.Message)
            sOutputFileName = ""
            Me.btnCancel.Focus()
            Exit Sub

        End Try

        'Remove any existing file of this name

        Try
            ' CreateNew below throws if the file already exists, so any old file is removed first.
            ' A failed delete is ignored, and CreateNew then reports the error through the outer
            ' Catch.
            System.IO.File.Delete(sOutputFileName)
        Catch
            'Continue on
        End Try

        Try
            fsFileStreamObject = New System.IO.FileStream(sOutputFileName, IO.FileMode.CreateNew, IO.FileAccess.Write)

            swStreamWriterObject = New System.IO.StreamWriter(fsFileStreamObject)

            Try

                ' The Begin and End lines share this one stamp, so the two markers in a file
                ' always match.
                sStamp = "** DateWhiz "
                sStamp = sStamp & Date.Now.ToLongDateString
                sStamp = sStamp & " " & Date.Now.ToLongTimeString
                sStamp = sStamp & "  Generate "

                swStreamWriterObject.WriteLine(sStamp & "  Begin")


                ' Every slot of the array is written in stored order, so the dates come out
                ' sorted.
                For iLoopCtr1 = 0 To ArrayForGenExclusions.GetUpperBound(0)

                    iMonth = ArrayForGenExclusions(iLoopCtr1).Month
                    iDay = ArrayForGenExclusions(iLoopCtr1).Day
                    iYear = ArrayForGenExclusions(iLoopCtr1).Year

                    ' For example, 7 March 2024 is written as 03/07/2024.
                    sDate = Format(iMonth, "00") & "/" & Format(iDay, "00") & "/" & Format(iYear, "0000")

                    swStreamWriterObject.WriteLine(sDate)

                Next


                swStreamWriterObject.WriteLine(sStamp & "  End")


            Catch ex As Exception
                OutputFileError(sOutputFileName, ex.Message)
                bNoErrors = False
                Me.btnCancel.Focus()
            Finally
                'Always close the stream writer object and terminate.
                swStreamWriterObject.Close()
            End Try

            ' A failure part way through leaves a partial file, so it is deleted and no success
            ' message is shown.
            If Not bNoErrors Then

                Try
                    System.IO.File.Delete(sOutputFileName)
                Catch
                    'do nothing
                Finally
                    sOutputFileName = ""
                End Try
                Me.btnCancel.Focus()
                Exit Sub

            End If

        Catch ex As Exception

            OutputFileError(sOutputFileName, ex.Message)
            sOutputFileName = ""
            Me.btnCancel.Focus()
            Exit Sub

        End Try

        'File produced successfully
        MsgBox("Generate successful." & vbCrLf & vbCrLf & sOutputFileName, MsgBoxStyle.OKOnly)
        ' OK tells the calling form that the list file was written.
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnClear.Click

        If iNbrOfEntriesInExclusionListArray = 0 Then
            Exit Sub
        End If
        Try
            ' Only the days of the month now shown are cleared. Exclusions in other months stay in
            ' the array.
            For Each myLblDay In myLblDays
                If myLblDay.Text <> "" And myLblDay.Text <> "00" Then
                    myLookUpDate = CDate("#" & Format(DatePart(DateInterval.Month, dtCurrentCalendarMonthYear), "00") & "/" & myLblDay.Text & "/" & Format(iYearToBeGenerated, "0000") & "#")

                    iIndexLocnOfArrayEntry = Array.BinarySearch(ArrayForGenExclusions, myLookUpDate)
                    ' Only days found in the array are deleted and reset to White.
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

' Builds a new exclusion list file from two existing ones. On success the new file holds a Begin
' stamp line, every line of participant file 1, every line of participant file 2, and an End stamp
' line. The three select buttons fill the path fields, Load and Cancel clear them, and the Help
' and Append handlers read them. The selection handlers reject input files shorter than 10 bytes.
' Append then checks the paths, copies the files while testing their date lines, and requires
' participant 2's first date to fall in the year after participant 1's last date. Any failure
' deletes the partial save file; success closes the form with DialogResult OK.
Option Explicit On 


Partial Public Class frmAppend

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' An empty string means no file has been chosen yet. btnAppend_Click tests each of the three
    ''' fields for "" before doing any file work, and each select handler blanks its field before
    ''' trying, so a failed or cancelled pick never leaves an old path behind.
    ''' </summary>
    Private sGetFile1Path As String = ""     'receives path of participant file 1 
    Private sGetFile2Path As String = ""     'receives path of participant file 2 
    Private sGetFile3Path As String = ""     'receives path name of save file 

#Region " Get Path Button Clicks"
    ''' <summary>
    ''' Sets the button captions and blanks all three paths, so a reused form instance starts with
    ''' no selections. Tooltips are switched on or off to match blnToolTipsAreActive.
    ''' </summary>
    Private Sub frmAppend_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnGetFile1.Text = "Select exclusion file participant " & ControlChars.Quote & _
            "to which" & ControlChars.Quote & " another exclusion file will be appended."
        btnGetFile2.Text = "Select exclusion file participant " & ControlChars.Quote & _
            "to be appended" & ControlChars.Quote & " to the above selected exclusion file."
        btnGetFile3.Text = "Specify save file."
        sGetFile1Path = ""     'receives path of participant file 1 
        sGetFile2Path = ""     'receives path of participant file 2 
        sGetFile3Path = ""     'receives path name of save file 
        '
        'Tool Tip Processing
        '
        If blnToolTipsAreActive = True Then
            ToolTip1.Active = True
        Else
            ToolTip1.Active = False
        End If
    End Sub

    ''' <summary>
    ''' Clears the selections and sets DialogResult to Cancel before closing, so the caller can tell
    ''' the form was dismissed without an append.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        sGetFile1Path = ""     'receives path of participant file 1 
        sGetFile2Path = ""     'receives path of participant file 2 
        sGetFile3Path = ""     'receives path name of save file 
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Dim sMessage As String

        ' The message includes the current selections. A file not yet chosen appears as an empty
        ' line, because its field holds "".
        sMessage = "The Append process does not modify any existing exclusion file." & vbCrLf & _
        vbCrLf & "This process creates a " & ControlChars.Quote & _
            "new" & ControlChars.Quote & " exclusion file from the two files" & vbCrLf & _
           "participating in the " & ControlChars.Quote & "Append" & ControlChars.Quote & _
           " process." & vbCrLf & vbCrLf & "Logically, participant file 2 is appended to" & _
           " the end of participant file 1." & vbCrLf & vbCrLf & "The " & _
           ControlChars.Quote & "saved file" & ControlChars.Quote & _
           " can be renamed, if appropriate." & vbCrLf & vbCrLf & _
           "Currently participants are:" & vbCrLf & sGetFile1Path & vbCrLf & sGetFile2Path & vbCrLf & vbCrLf & _
           "Save file is:" & vbCrLf & sGetFile3Path

        MsgBox(sMessage)
    End Sub

    ''' <summary>
    ''' Control runs in three stages. The path is blanked, then a dialog is shown. On OK the code
    ''' jumps to L0 for the size checks. On Cancel, or if the dialog throws, it jumps to L1 and
    ''' returns with the path still empty.
    ''' </summary>
    Private Sub btnGetFile1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetFile1.Click
        sGetFile1Path = ""     'receives path of participant file 1 
        Try
            Dim OFDOpenFile As New OpenFileDialog()
            OFDOpenFile.Filter = _
                "Exclusion Lists (*.txt)|*.txt|All Files (*.*)|*.*"
            OFDOpenFile.FilterIndex = 0                                           'Txt is control default.
            ' sLastDirectory1 is the one starting folder shared by all three dialogs. It is
            ' updated after each successful pick, so the next dialog opens where the user last
            ' was.
            OFDOpenFile.InitialDirectory = sLastDirectory1
            OFDOpenFile.ReadOnlyChecked = True                                    'Acts as flag for input file
            OFDOpenFile.Title = "Find and select exclusion list file to participate in append process."
            OFDOpenFile.Multiselect = False
            If OFDOpenFile.ShowDialog() = DialogResult.OK Then
                sGetFile1Path = OFDOpenFile.FileName
                OFDOpenFile.Dispose()
                OFDOpenFile = Nothing
                sLastDirectory1 = System.IO.Path.GetDirectoryName(sGetFile1Path)  'Save for next use
                ' The GoTo leaves the first Try block, so the size checks below run under their
                ' own handler. That handler reports problems for the chosen path instead of for
                ' the dialog.
                GoTo L0
            Else
                sGetFile1Path = ""
                OFDOpenFile.Dispose()
                OFDOpenFile = Nothing
                btnGetFile1.Focus()
            End If
        Catch ewb1 As Exception
            InputFileError(sGetFile1Path, ewb1.Message)
            sGetFile1Path = ""
            btnGetFile1.Focus()
        End Try
        ' Reached only after Cancel or an exception, when there is no path to check.
        GoTo L1
L0:
        Try
            ' FileLen gives the size in bytes. An empty file gets its own message here; without
            ' this check it would fall to the next test and get the shorter-than-10 message
            ' instead.
            If FileLen(sGetFile1Path) = 0 Then
                MsgBox("Exclusion List file empty." & vbCrLf & vbCrLf & _
                    sGetFile1Path & vbCrLf & vbCrLf & _
                    "Exclusion list can not be processed.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Nothing)
                sGetFile1Path = ""
                btnGetFile1.Focus()
                Exit Sub
            End If
            ' Ten bytes is the smallest size that can hold one 10-character date line. For
            ' example, a 9-byte file is rejected and a 10-byte file is kept; whether its content
            ' is a valid date is only tested during the append.
            If FileLen(sGetFile1Path) < 10 Then
                MsgBox("Exclusion list file length less than 10 characters." & vbCrLf & vbCrLf & _
                    sGetFile1Path & vbCrLf & vbCrLf & _
                "Exclusion list can not be processed.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Nothing)
                sGetFile1Path = ""
                btnGetFile1.Focus()
                Exit Sub
            End If
        Catch ewb1 As Exception
            InputFileError(sGetFile1Path, ewb1.Message)
            sGetFile1Path = ""
            btnGetFile1.Focus()
        End Try
        '
        'Ending processing and exit
        '
L1:
    End Sub

    ''' <summary>
    ''' Same flow and checks as btnGetFile1_Click, applied to participant file 2. The shared
    ''' starting folder means this dialog opens in the folder where file 1 was found.
    ''' </summary>
    Private Sub btnGetFile2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetFile2.Click
        sGetFile2Path = ""     'receives path of participant file 2 
        Try
            Dim OFDOpenFile As New OpenFileDialog()
            OFDOpenFile.Filter = _
                "Exclusion Lists (*.txt)|*.txt|All Files (*.*)|*.*"
            OFDOpenFile.FilterIndex = 0                                           'Txt is control default.
            OFDOpenFile.InitialDirectory = sLastDirectory1
            OFDOpenFile.ReadOnlyChecked = True                                    'Acts as flag for input file
            OFDOpenFile.Title = "Find and select exclusion list file to participate in append process."
            OFDOpenFile.Multiselect = False
            If OFDOpenFile.ShowDialog() = DialogResult.OK Then
                sGetFile2Path = OFDOpenFile.FileName
                OFDOpenFile.Dispose()
                OFDOpenFile = Nothing
                sLastDirectory1 = System.IO.Path.GetDirectoryName(sGetFile2Path)  'Save for next use
                GoTo L0
            Else
                sGetFile2Path = ""
                OFDOpenFile.Dispose()
                OFDOpenFile = Nothing
                btnGetFile2.Focus()
            End If
        Catch ewb1 As Exception
            InputFileError(sGetFile2Path, ewb1.Message)
            sGetFile2Path = ""
            btnGetFile2.Focus()
        End Try
        GoTo L1
L0:
        Try
            If FileLen(sGetFile2Path) = 0 Then
                MsgBox("Exclusion List file empty." & vbCrLf & vbCrLf & _
                    sGetFile2Path & vbCrLf & vbCrLf & _
                    "Exclusion list can not be processed.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Nothing)
                sGetFile2Path = ""
                btnGetFile2.Focus()
                Exit Sub
            End If
            If FileLen(sGetFile2Path) < 10 Then
                MsgBox("Exclusion list file length less than 10 characters." & vbCrLf & vbCrLf & _
                    sGetFile2Path & vbCrLf & vbCrLf & _
                    "Exclusion list can not be processed.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Nothing)
                sGetFile2Path = ""
                btnGetFile2.Focus()
                Exit Sub
            End If
        Catch ewb1 As Exception
            InputFileError(sGetFile2Path, ewb1.Message)
            sGetFile2Path = ""
            btnGetFile2.Focus()
        End Try
        '
        'Ending processing and exit
        '
L1:
    End Sub

    ''' <summary>
    ''' Only a name is chosen here; the file is not created or tested. Any existing file at this
    ''' path is deleted later by btnAppend_Click.
    ''' </summary>
    Private Sub btnGetFile3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetFile3.Click
        sGetFile3Path = ""     'receives path name of save file 
        Try
            '
            'save file prompts
            '
            Dim SFDSaveFile As New SaveFileDialog()
            SFDSaveFile.Filter = _
                "Exclusion Lists (*.txt)|*.txt|All Files (*.*)|*.*"
            SFDSaveFile.FilterIndex = 0                                           'Txt is control default.
            SFDSaveFile.InitialDirectory = sLastDirectory1
            SFDSaveFile.Title = "Enter filename to which append process will be saved."
            If SFDSaveFile.ShowDialog() = DialogResult.OK Then
                sGetFile3Path = SFDSaveFile.FileName
                SFDSaveFile.Dispose()
                SFDSaveFile = Nothing
                sLastDirectory1 = System.IO.Path.GetDirectoryName(sGetFile3Path)  'Save for next use
                ' Leaves at once after a successful pick, which skips the focus change made in the
                ' cancel branch.
                Exit Sub
            Else
                sGetFile3Path = ""
                SFDSaveFile.Dispose()
                SFDSaveFile = Nothing
                btnGetFile3.Focus()
            End If
        Catch ewb1 As Exception
            OutputFileError(sGetFile3Path, ewb1.Message)
            sGetFile3Path = ""
            btnGetFile3.Focus()
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Runs in order: check the selections, delete any old save file, test that both inputs open,
    ''' copy with date checks, then clean up. blnInputFileError is the single flag that decides, at
    ''' the end, whether the save file is deleted or the form closes as OK.
    ''' </summary>
    Private Sub btnAppend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAppend.Click
        '
        'Prerequisites
        '
        Dim sStamp As String
        Dim sWork1 As String
        Dim sWork2 As String
        Dim dtsWork1 As DateTime
        Dim dtsWork2 As DateTime
        Dim blnInputFileError As Boolean = False          'Error working input exclusion list.
        Dim blnOutputFileError As Boolean = False         'Error working output exclusion list.
        '
        ' Check user input
        '
        If sGetFile1Path = "" Then
            MsgBox("No exclusion list specified to which to append another exclusion list." & vbCrLf & _
                vbCrLf & "No participant file 1.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Nothing)
            btnGetFile1.Focus()
            Exit Sub
        End If
        If sGetFile2Path = "" Then
            MsgBox("No exclusion list specified for appending." & vbCrLf & _
                vbCrLf & "No participant file 2.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Nothing)
            btnGetFile2.Focus()
            Exit Sub
        End If
        If sGetFile3Path = "" Then
            MsgBox("No save file specified.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Nothing)
            btnGetFile3.Focus()
            Exit Sub
        End If
        ' Paths are compared as text, ignoring letter case, so one file reached through two
        ' spellings that differ in more than case passes this check.
        If String.Equals(sGetFile1Path, sGetFile2Path, StringComparison.OrdinalIgnoreCase) Then
            MsgBox("Exclusion list participants may not be the same." & vbCrLf & vbCrLf & _
                "Participants:" & vbCrLf & sGetFile1Path & vbCrLf & sGetFile2Path, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Nothing)
            btnGetFile1.Focus()
            Exit Sub
        End If
        ' The save path must differ from both inputs. Otherwise the delete step below would remove
        ' a participant file before it is read.
        If String.Equals(sGetFile3Path, sGetFile1Path, StringComparison.OrdinalIgnoreCase) Or _
            String.Equals(sGetFile3Path, sGetFile2Path, StringComparison.OrdinalIgnoreCase) Then
            MsgBox("Save file may not be the same as either exclusion list participant." & vbCrLf & vbCrLf & _
                "Save file:" & vbCrLf & sGetFile3Path & vbCrLf & vbCrLf & "Participants:" & vbCrLf & _
                sGetFile1Path & vbCrLf & sGetFile2Path, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Nothing)
            btnGetFile3.Focus()
            Exit Sub
        End If
        '
        ' Check for exist of save file, delete
        '
        Try
            ' The delete makes room for FileMode.CreateNew, which fails if the file exists.
            ' File.Delete does not throw when the file is absent. Other failures are ignored here
            ' and show up later, when CreateNew throws and the outer Catch reports an output
            ' error.
            System.IO.File.Delete(sGetFile3Path)
        Catch eSave As Exception
            '
            'If error nothing to delete.
            '
        End Try
        '
        ' Check availability of input files
        '
        Dim blnFile1Opened As Boolean
        ' blnFile1Opened records how far the open test got. False when an exception is caught means
        ' file 1 failed, true means file 2 failed.
        blnFile1Opened = False
        Dim ParticipantFile1Test As System.IO.StreamReader = Nothing
        ' Both inputs are opened and closed before anything is written, so an unreadable input is
        ' reported against the right button without leaving a save file.
        Try
            Dim work1 As New System.IO.FileStream(sGetFile1Path, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            ParticipantFile1Test = New System.IO.StreamReader(work1)
            blnFile1Opened = True
            Dim work2 As New System.IO.FileStream(sGetFile2Path, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Dim ParticipantFile2Test As System.IO.StreamReader = New System.IO.StreamReader(work2)
            ParticipantFile1Test.Close()
            ParticipantFile2Test.Close()
        Catch eAvail As Exception
            ' Only reader 1 can be open at this point. If the second FileStream threw,
            ' ParticipantFile2Test was never assigned.
            If Not ParticipantFile1Test Is Nothing Then ParticipantFile1Test.Close()
            If blnFile1Opened = False Then
                InputFileError(sGetFile1Path, eAvail.Message)
                btnGetFile1.Focus()
            Else
                InputFileError(sGetFile2Path, eAvail.Message)
                btnGetFile2.Focus()
            End If
            Exit Sub
        End Try
        '
        ' Append process
        ' 
        Dim SaveFile As System.IO.StreamWriter = Nothing
        ' These are declared outside the Try so the Catch can close whichever streams were opened
        ' before an exception.
        Dim ParticipantFile1 As System.IO.StreamReader = Nothing
        Dim ParticipantFile2 As System.IO.StreamReader = Nothing
        Try
            ' The Begin and End lines share this exact stamp text, including the long date and
            ' time captured once when the copy starts.
            sStamp = "** DateWhiz "             'Header stamp to be used in output files.
            ' CreateNew throws if the file already exists, for example when the earlier delete
            ' failed. That exception goes to the outer Catch.
            Dim work1 As New System.IO.FileStream(sGetFile3Path, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
            SaveFile = New System.IO.StreamWriter(work1)
            Dim work2 As New System.IO.FileStream(sGetFile1Path, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            ParticipantFile1 = New System.IO.StreamReader(work2)
            Dim work3 As New System.IO.FileStream(sGetFile2Path, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            ParticipantFile2 = New System.IO.StreamReader(work3)
            sStamp = sStamp & DateTime.Now.ToLongDateString & " " & DateTime.Now.ToLongTimeString
            sStamp = sStamp & "  Append "
            SaveFile.WriteLine(sStamp & "  Begin")
            ' Stays True until a date line parses, so a file with no date lines is treated as an
            ' error. The same flag is reused for file 2.
            Dim blnEmptyFile As Boolean = True
            ' Peek returns -1 at end of stream. Each line is written to the save file before it is
            ' checked, so a bad line is already in the output; the output is deleted at the end in
            ' that case.
            While ParticipantFile1.Peek <> -1
                sWork1 = ParticipantFile1.ReadLine()
                SaveFile.WriteLine(sWork1)
                ' Only lines that begin with a digit are treated as dates. Blank lines and lines
                ' starting with anything else are copied without checks.
                If Len(sWork1) <> 0 Then
                    'Check for digit.
                    If IsNumeric(sWork1.Substring(0, 1)) = True Then
                        '
                        'Check for length error.
                        '
                        If Len(sWork1) < 10 Then
                            ' The exception is caught by its own Catch at once. It only serves to
                            ' reach the message and the GoTo; its text is never shown.
                            Try
                                Throw New Exception("Exclusion list has an invalid date." & _
                                    "  Specifically failed line length requirement of 10 characters minimum." & vbCrLf & vbCrLf & _
                                    sWork1)
                            Catch eWork2 As Exception
                                MsgBox("Participant file 1 has an invalid date." & vbCrLf & vbCrLf & sWork1, MsgBoxStyle.Critical, Nothing)
                                blnInputFileError = True
                                btnGetFile1.Focus()
                                ' Jumps to L0, which writes the End stamp and closes the files.
                                ' The set flag then causes the save file to be deleted.
                                GoTo L0
                            End Try
                        End If
                        '
                        ' Convert the string to date format
                        '
                        Try
                            ' Only the first 10 characters are parsed, using CDate and the current
                            ' culture; any text after them is ignored. Each valid line overwrites
                            ' dtsWork1, so after the loop it holds the last date in file 1.
                            dtsWork1 = CDate(sWork1.Substring(0, 10))
                            blnEmptyFile = False
                        Catch eCvt As Exception
                            MsgBox("Participant file 1 has an invalid date." & vbCrLf & vbCrLf & sWork1, MsgBoxStyle.Critical, Nothing)
                            blnInputFileError = True
                            btnGetFile1.Focus()
                            GoTo L0
                        End Try
                    End If
                End If
            End While
            ' With no dates in file 1 there is no year to compare against, so file 2 is not read
            ' at all.
            If blnEmptyFile = True Then
                MsgBox("Error." & vbCrLf & vbCrLf & sGetFile1Path & vbCrLf & vbCrLf & _
                    "No dates in file.", MsgBoxStyle.Exclamation, Nothing)
                blnInputFileError = True
                btnGetFile1.Focus()
            Else
                blnEmptyFile = True
                While ParticipantFile2.Peek <> -1
                    sWork2 = ParticipantFile2.ReadLine()
                    SaveFile.WriteLine(sWork2)
                    ' dtsWork2 equals the default DateTime until the first date line of file 2
                    ' parses. Only that first date line is validated and compared; every later
                    ' line is copied unchecked.
                    If dtsWork2 = Nothing Then      'First run through only
                        If Len(sWork2) <> 0 Then
                            'Check for number
                            If IsNumeric(sWork2.Substring(0, 1)) = True Then
                                '
                                'Check for length error.
                                '
                                If Len(sWork2) < 10 Then
                                    Try
                                        Throw New Exception(" ")
                                    Catch eWork2 As Exception
                                        MsgBox("Participant file 2 has an invalid date." & vbCrLf & vbCrLf & sWork2 & vbCrLf & vbCrLf & _
                                            "Specifically failed line length requirement of 10 characters minimum.", MsgBoxStyle.Critical, Nothing)
                                        blnInputFileError = True
                                        btnGetFile2.Focus()
                                        GoTo L0
                                    End Try
                                End If
                                '
                                ' convert the string to date format
                                '
                                Try
                                    dtsWork2 = CDate(sWork2.Substring(0, 10))
                                    blnEmptyFile = False
                                Catch eWork2 As Exception
                                    MsgBox("Participant file 2 has an invalid date." & vbCrLf & vbCrLf & sWork2, MsgBoxStyle.Critical, Nothing)
                                    blnInputFileError = True
                                    btnGetFile2.Focus()
                                    GoTo L0
                                End Try
                                ' Worked example: file 1 ends in 2019, so adding one year gives
                                ' 2020. A first file 2 date in 2020 passes. A first date in 2019
                                ' or in 2022 fails.
                                dtsWork1 = DateAdd(DateInterval.Year, 1, dtsWork1)
                                If dtsWork1.Year <> dtsWork2.Year Then
                                    ' The added year is taken back so the message reports file 1's
                                    ' real final year, and the expected year is shown as that year
                                    ' plus one.
                                    dtsWork1 = DateAdd(DateInterval.Year, -1, dtsWork1)
                                    ' This flag makes the Catch show the exception text as is. The
                                    ' throw skips L0, so no End stamp is written, and the Catch
                                    ' sets blnInputFileError so the save file is deleted.
                                    blnOutputFileError = True
                                    'Next line is intentionally thrown.  The Exception
                                    'that is produced is handled by the Catch which follows
                                    'the L0 label.  The "Catch" probes the output error flag and displays an 
                                    'appropriate error message.
                                    Throw New Exception(ControlChars.Quote & "Gap" & ControlChars.Quote & _
                                        " in years is not allowed." & vbCrLf & vbCrLf & _
                                        "Participant 1 file ends with year " & _
                                        Format(dtsWork1.Year, "0000") & vbCrLf & vbCrLf & _
                                        "Participant 2 file begins with year " & _
                                        Format(dtsWork2.Year, "0000") & vbCrLf & vbCrLf & _
                                        "Participant 2 file expected to begin with a date in year " & _
                                        Format(dtsWork1.Year + 1, "0000"))
                                End If
                            End If
                        End If
                    End If
                End While
                ' File 2 held no date lines, so the year check never ran; this is treated as an
                ' input error.
                If blnEmptyFile = True Then
                    MsgBox("Error." & vbCrLf & vbCrLf & sGetFile2Path & vbCrLf & vbCrLf & _
                        "No dates in file.", MsgBoxStyle.Exclamation, Nothing)
                    blnInputFileError = True
                    btnGetFile2.Focus()
                End If
            End If
' Reached after a full copy or by GoTo after a bad date. The End stamp is written in both cases; a
' failed run's file is deleted afterwards anyway.
L0:
            SaveFile.WriteLine(sStamp & "  End")
            ParticipantFile1.Close()
            ParticipantFile2.Close()
            SaveFile.Close()
        Catch ewb2 As Exception
            blnInputFileError = True
            If Not ParticipantFile1 Is Nothing Then ParticipantFile1.Close()
            If Not ParticipantFile2 Is Nothing Then ParticipantFile2.Close()
            If Not SaveFile Is Nothing Then
                Try
                    SaveFile.Close()
                Catch
                End Try
            End If
            ' The flag separates the gap error, shown as its own message with focus on file 2,
            ' from all other exceptions. Those are passed to OutputFileError with the save path,
            ' whichever file caused them.
            If blnOutputFileError = True Then
                MsgBox("Error." & vbCrLf & vbCrLf & ewb2.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Nothing)
                blnOutputFileError = False
                btnGetFile2.Focus()
            Else
                OutputFileError(sGetFile3Path, ewb2.Message)
                btnGetFile3.Focus()
            End If
        End Try
        '
        'Ending processing and exit
        '
        If blnInputFileError = True Then
            Try
                System.IO.File.Delete(sGetFile3Path)                         'Remove save
            Catch
                'Do nothing
            End Try
        Else
            MsgBox("Append successful." & vbCrLf & vbCrLf & sGetFile3Path)        'Normal ending message
            '
            'Good process set flags, control variables
            '
            DialogResult = System.Windows.Forms.DialogResult.OK
            '
            'Close window
            '
            Me.Close()
        End If
    End Sub

End Class

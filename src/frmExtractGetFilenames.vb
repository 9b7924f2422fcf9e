''' <summary>
''' Collects two paths from the user, an exclusion list to read and a file to save to, and checks
''' them before letting the caller go on. The two file buttons fill shared variables and move focus
''' along the usual order of open, save and then continue. Continue refuses empty or identical
''' paths, then reads the input file to find its first and last dated records, which it leaves in
''' shared date variables. The form returns OK only when all of these checks pass, while Cancel
''' clears both paths and returns Cancel.
''' </summary>
Public Class frmExtractGetFilenames

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Both paths are cleared so that a cancelled dialog leaves no stale selection for the
        ' caller to pick up.
        sExtractionListSavename = ""
        sExtractionListFilename = ""
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnGetFilename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetFilename.Click
        ' The name is cleared first, so a cancelled or failed pick leaves it empty, and Continue
        ' then refuses to proceed.
        sExtractionListFilename = ""
        Try
            Dim dlgOpenForm As New OpenFileDialog
            dlgOpenForm.Filter = "Exclusion Lists (*.txt)|*.txt|All Files (*.*)|*.*"
            dlgOpenForm.FilterIndex = 0
            dlgOpenForm.InitialDirectory = sLastDirectory1
            dlgOpenForm.ReadOnlyChecked = True
            dlgOpenForm.Title = "Find and select one Exclusion List file for extraction."
            dlgOpenForm.Multiselect = False
            If dlgOpenForm.ShowDialog() = DialogResult.OK Then
                sExtractionListFilename = dlgOpenForm.FileName
                dlgOpenForm.Dispose()
                dlgOpenForm = Nothing
                ' The folder of the chosen file is remembered, and both the open and save dialogs
                ' start there next time.
                sLastDirectory1 = System.IO.Path.GetDirectoryName(sExtractionListFilename)
                btnSave.Focus()
                Exit Sub
            Else
                sExtractionListFilename = ""
                dlgOpenForm.Dispose()
                dlgOpenForm = Nothing
                btnGetFilename.Focus()
            End If
        Catch excp As Exception
            InputFileError(sExtractionListFilename, excp.Message)
            sExtractionListFilename = ""
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        sExtractionListSavename = ""
        Try
            Dim dlgSaveForm As New SaveFileDialog
            dlgSaveForm.Filter = "Exclusion Lists (*.txt)|*.txt|All Files (*.*)|*.*"
            dlgSaveForm.FilterIndex = 0
            dlgSaveForm.InitialDirectory = sLastDirectory1
            dlgSaveForm.Title = "Select/Enter exclusion list save filename."
            If dlgSaveForm.ShowDialog() = DialogResult.OK Then
                sExtractionListSavename = dlgSaveForm.FileName
                dlgSaveForm.Dispose()
                dlgSaveForm = Nothing
                ' The save folder replaces the remembered one, so the next open dialog starts
                ' there too.
                sLastDirectory1 = System.IO.Path.GetDirectoryName(sExtractionListSavename)
                btnContinue.Focus()
                Exit Sub
            Else
                sExtractionListSavename = ""
                dlgSaveForm.Dispose()
                dlgSaveForm = Nothing
                btnSave.Focus()
            End If
        Catch excp As Exception
            OutputFileError(sExtractionListSavename, excp.Message)
            sExtractionListSavename = ""
            btnSave.Focus()
        End Try
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Dim fsFile As System.IO.FileStream
        Dim strmRead As System.IO.StreamReader
        Dim iRecCnt As Integer
        If sExtractionListFilename = "" Then
            MsgBox("No exclusion list file selected for extraction.", MsgBoxStyle.Information)
            btnGetFilename.Focus()
            Exit Sub
        End If
        If sExtractionListSavename = "" Then
            MsgBox("No save file selected.", MsgBoxStyle.Information)
            btnSave.Focus()
            Exit Sub
        End If
        '  These should not be the same file!
        If String.Equals(sExtractionListSavename, sExtractionListFilename, StringComparison.OrdinalIgnoreCase) Then
            ' Letter case is ignored, as in the file system's names, but other spellings of the same
            ' path are not caught.
            MsgBox("Exclusion list file and save file names are identical.  This is invalid.", MsgBoxStyle.Information)
            btnGetFilename.Focus()
            Exit Sub
        End If

        '  Test that the input file is valid in that its dated records are valid
        Dim bTestError As Boolean = False
        ' Both bounds are reset so that dates left from an earlier run cannot pass the no-dates
        ' check below.
        dtExtractDateBoundaryLow = Nothing
        dtExtractDateBoundaryHigh = Nothing
        Try
            fsFile = New System.IO.FileStream(sExtractionListFilename, IO.FileMode.Open, IO.FileAccess.Read)
            strmRead = New System.IO.StreamReader(fsFile)
            iRecCnt = 0
            Try
                Dim sLine As String
                Dim sExtractDate As String
                ' Peek returns -1 at end of file, so the loop reads every line once.
                Do While strmRead.Peek <> -1
                    sLine = strmRead.ReadLine
                    If Len(sLine) <> 0 Then
                        ' Only lines that start with a digit count as dated records, and all other
                        ' non-empty lines are skipped.
                        If IsNumeric(sLine.Substring(0, 1)) Then
                            If Len(sLine) < 10 Then
                                Throw New Exception("Exclusion list has an invalid date.  Specifically failed line length requirement of 10 characters minimum." & vbCrLf & vbCrLf & sLine)
                            End If
                            ' The first ten characters must form a date; for example "2004-03-15
                            ' rest" gives "2004-03-15", and CDate throws on anything unparsable,
                            ' which lands in the catch below.
                            sExtractDate = sLine.Substring(0, 10)
                            ' Low takes the first dated line and High the last, so they follow
                            ' file order and match the earliest and latest dates only if the file
                            ' is sorted.
                            If iRecCnt = 0 Then
                                dtExtractDateBoundaryLow = CDate(sExtractDate)
                                iRecCnt = 1
                            End If
                            dtExtractDateBoundaryHigh = CDate(sExtractDate)
                        End If
                    End If
                Loop
            Catch excp As Exception
                InputFileError(sExtractionListFilename, excp.Message)
                ' The bad file is forgotten, so Continue will not run again until a new file is
                ' chosen.
                sExtractionListFilename = ""
                bTestError = True
            Finally
                ' Closing the reader also closes the FileStream under it.
                strmRead.Close()
            End Try
        Catch excp As Exception
            ' This outer catch handles failures in opening the file, such as a missing file or
            ' denied access.
            bTestError = True
            InputFileError(sExtractionListFilename, excp.Message)
        End Try
        If bTestError = True Then
            btnGetFilename.Focus()
            Exit Sub
        End If
        '  Neither date boundary may be nill, else we are done.  The file must contain
        '  at least one date
        If dtExtractDateBoundaryLow = Nothing Or dtExtractDateBoundaryHigh = Nothing Then
            MsgBox("Exclusion list file has no dates.", MsgBoxStyle.Information)
            btnGetFilename.Focus()
            Exit Sub
        End If

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmExtractGetFilenames_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The tooltips follow the program-wide setting each time the form loads.
        If blnToolTipsAreActive = True Then
            Me.ToolTip1.Active = True
        Else
            Me.ToolTip1.Active = False
        End If
    End Sub

End Class
